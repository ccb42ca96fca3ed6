/*
 * A reference-table row: a BzId code, its description and the dates that bound its use.
 */
using System;

namespace KitWindowManager.Models
{
    public class SIMReferenceTable
    {
        public string BzId { get; set; }
        public string Description { get; set; }
        public DateTime StartUse { get; set; }
        public DateTime EndUse { get; set; }
    }
}
