/*
 * Pairs a regime with its storage setting. Only the exact, case-sensitive value "S" turns
 * IsOutputStorageType on.
 */
namespace KitWindowManager.Models
{
    public class RegimeConfig
    {
        public string Regime { get; set; }
        public string StorageTypeConfig { get; set; }
        /// <summary>
        /// Puerta Letra
        /// </summary>
        public bool IsOutputStorageType { get { return "S".Equals(StorageTypeConfig); } }
    }
}
