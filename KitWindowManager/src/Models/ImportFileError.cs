/*
 * Describes one error found in an import file: its item, source and description. Item is
 * normalized on every set, and ToString prints 000 for a missing item.
 */
using KitWindowManager.Extensions;

namespace KitWindowManager.Models
{
    public class ImportFileError
    {
        private string item;

        public string Item
        {
            get { return item; }
            set { item = SIMModelNormalization.NormalizeItemNumber(value); }
        }

        public string Source { get; set; }

        public string Description { get; set; }

        public override string ToString()
        {
            return $"[{item ?? "000"}] [{Source ?? "no source"}]: {Description}";
        }
    }
}
