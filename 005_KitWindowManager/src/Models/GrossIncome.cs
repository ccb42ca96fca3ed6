namespace KitWindowManager.Models
{
    /// <summary>
    /// Gross income registration for a draft.
    /// </summary>
    public class GrossIncome
    {
        public string Condition { get; set; }

        public string AgreementRegistered { get; set; }

        public string Jurisdiction { get; set; }

    }
}
