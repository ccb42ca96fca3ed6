/*
 * A plain record of one processing error: code, context, control id and value.
 */
namespace KitWindowManager.Models
{
    public class ProcessingError
    {
        public string Code { get; set; }
        public string Context { get; set; }
        public string ControlId { get; set; }
        public string Value { get; set; }
    }
}
