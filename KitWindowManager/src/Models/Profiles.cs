/*
 * Profiles is persisted through BinarySource and holds named profiles, each with a list of
 * AraAction responses. Its list starts empty, so an instance loaded from a missing file has no
 * profiles.
 */
using System;
using System.Collections.Generic;

namespace KitWindowManager.Models
{
    [Serializable()]
    public class Profiles : BinarySource<Profiles>
    {
        #region Properties
        public List<Profile> ListOfProfiles { get; set; } = new List<Profile>();
        #endregion
    }

    [Serializable()]
    public class Profile
    {
        public string ProfileName { get; set; }
        public List<AraAction> Responses { get; set; }
    }

}
