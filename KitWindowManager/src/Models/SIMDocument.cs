/*
 * A reference-table entry that also carries a presentation moment string.
 */
namespace KitWindowManager.Models
{
    public class SIMDocument : SIMReferenceTable
    {
        public string PresentationMoment { get; set; }
    }
}
