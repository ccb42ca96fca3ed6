/*
 * Pairs one item number with the list of AraAction answers recorded for it. The setter stores each
 * assigned Item only after NormalizeItemNumber has been applied.
 */
using KitWindowManager.Extensions;

namespace KitWindowManager.Models
{
    public class ArancelInteraction
    {
        private string item;

        public string Item
        {
            get
            {
                return item;
            }
            set
            {
                item = value.NormalizeItemNumber();
            }
        }

        public System.Collections.Generic.List<AraAction> Responses
        {
            get;
            set;
        }
    }
}
