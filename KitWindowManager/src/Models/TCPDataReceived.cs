/*
 * Fields of one incoming TCP message, all as strings: protocol, item number, question, caption and
 * AraAction.
 */
namespace KitWindowManager.Models
{
    public class TCPDataReceived
    {
        public string ProtocolReceived { get; set; }
        public string ItemNumber { get; set; }
        public string Question { get; set; }
        public string Caption { get; set; }
        public string AraAction { get; set; }
    }
}
