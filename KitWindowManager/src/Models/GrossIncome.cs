/*
 * Reads tax enrolment flags from a one-letter Condition. "E" means excepted and "S" means
 * enrolled, and a null Condition makes both false.
 */
namespace KitWindowManager.Models
{
    public class GrossIncome
    {
        public string Condition { get; set; }
        public string AgreementRegistered { get; set; }
        public string Jurisdiction { get; set; }
        public bool IsExcepted { get { return "E".Equals(Condition); } }
        public bool IsIVAEnrolled { get { return "S".Equals(Condition); } }
    }
}
