/*
 * A reply sent back over TCP: an acknowledgement flag, any answer object and an AraAction string.
 */
namespace KitWindowManager.Models
{
    public class TCPDataSend
    {
        public bool Acknowledged { get; set; }
        public object Answer { get; set; }
        public string AraAction { get; set; }
    }
}
