namespace KitWindowManager.Models
{
    /// <summary>
    /// Storage type setting of a regime; "" when the column is NULL.
    /// </summary>
    public class RegimeConfig
    {
        public string Regime { get; set; }

        public string StorageTypeConfig { get; set; }

    }
}
