/*
 * Settings for one print request: Iddt and CuitImpo, page bounds, a cover-page count, a partial
 * pair of bounds, the type, PDF name, print flag, reference, and the default and target printers.
 */
namespace KitWindowManager.Models
{
    public class PrinterProperties
    {
        public string Iddt { get; set; }
        public string CuitImpo { get; set; }
        public int DesdePages { get; set; }
        public int HastaPages { get; set; }
        public int CoverPages { get; set; }
        public int PartialDesde { get; set; }
        public int PartialHasta { get; set; }
        public string Tipo { get; set; }
        public string PDFName { get; set; }
        public bool HasPrint { get; set; }
        public string Reference { get; set; }
        public string DefaultPrinter { get; set; }
        public string PrinterToPrint { get; set; }
    }
}
