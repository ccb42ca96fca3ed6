/*
 * Gives Json.NET settings for compact output that leaves out null-valued members; a new object is
 * built on every call.
 */
using Newtonsoft.Json;
using System.Xml;
using System.Xml.Serialization;

namespace KitWindowManager.Models
{
    public class AppJSON
    {
        public static Newtonsoft.Json.JsonSerializerSettings SerializationOptions()
        {
            return new Newtonsoft.Json.JsonSerializerSettings() { Formatting = Newtonsoft.Json.Formatting.None, NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore };
        }
    }
}
