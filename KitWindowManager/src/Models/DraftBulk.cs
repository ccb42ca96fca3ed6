using System;

namespace KitWindowManager.Models
{
    public class DraftBulk
    {
        /// <summary>
        /// ID DEL BORRADOR  [ID_BORRADOR] [IDDT]
        /// </summary>
        public string DraftId { get; set; }
        /// <summary>
        /// [NBULLIG]
        /// </summary>
        public string LineNumber { get; set; }
        /// <summary>
        /// [CBULNATEMB]
        /// </summary>
        public string PackagingBzId { get; set; }
        /// <summary>
        /// PACKAGING TYPE [CBULEXT]
        /// </summary>
        public string PackagingType { get; set; }
        /// <summary>
        /// [LBULNUMCLS]
        /// </summary>
        public string NumberOfPackages { get; set; }
        /// <summary>
        /// [QBULDSO]
        /// </summary>
        public int? AmountDSO { get; set; }
        /// <summary>
        /// [QBULUMMBRT]
        /// </summary>
        public decimal? MeassureUnitQuantity { get; set; }
        /// <summary>
        /// [CBULUNTMSR]
        /// </summary>
        public string MeassureUnitBzId { get; set; }
        /// <summary>
        /// [QBULDECLAR]
        /// </summary>
        public int? DeclaredQuantity { get; set; }
        /// <summary>
        /// [QBULDSP]
        /// </summary>
        public int? AvailableQuantity { get; set; }
        /// <summary>
        /// [QBULCANCUM]
        /// </summary>
        public int? FulfilledQuantity { get; set; }
        /// <summary>
        /// [QBULPESCUM]
        /// </summary>
        public decimal? FulfilledWeight { get; set; }
        /// <summary>
        /// [DBULFECCUM]
        /// </summary>
        public DateTime? FulfilledLastDate { get; set; }
    }
}
