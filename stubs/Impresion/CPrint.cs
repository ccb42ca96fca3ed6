// Stand-in for Impresion.CPrint, the Kit's COM print module (a Windows component that is not here).
// The forms that take a file name write a PDF there with the pages asked for: the cover and item
// pages, then the subitem pages after them, as blank pages (the Kit's report layout is not here).
// The forms without a file name print on the Windows default printer, which does not exist here:
// they answer an error. Answers are the module's JSON: Result, errorMessage, Source.
using System;
using PdfSharp.Pdf;

namespace Impresion
{
    public class CPrint
    {
        private const string Source = "Impresion.CPrint";
        private string connectionString;
        private short desde, hasta, caratulaHojas, copias;

        public short SetHojaDesde { set { desde = value; } }
        public short SetHojaHasta { set { hasta = value; } }
        public short SetCaratulaHojas { set { caratulaHojas = value; } }
        public short SetCopias { set { copias = value; } }

        public bool Init(ref string ConectionString)
        {
            connectionString = ConectionString;
            return true;
        }

        public new bool Finalize()
        {
            connectionString = null;
            return true;
        }

        /// <summary>Cover and item pages: 1 to SetCaratulaHojas, or up to SetHojaHasta when there is no cover count.</summary>
        public string PrintPDFCaratula(ref string path) => Write(path, caratulaHojas > 0 ? caratulaHojas : hasta);

        /// <summary>Subitem pages: those after the cover pages, up to SetHojaHasta.</summary>
        public string PrintPDFSubItems(ref string path) => Write(path, hasta - caratulaHojas);

        public string PrintPDFCaratula() => Answer("ERR", "No hay impresora predeterminada");

        public string PrintPDFSubItems() => Answer("ERR", "No hay impresora predeterminada");

        private string Write(string path, int pages)
        {
            if (connectionString == null) return Answer("ERR", "Init no fue llamado");
            try
            {
                using (var document = new PdfDocument())
                {
                    for (int i = 0; i < Math.Max(pages, 1); i++) document.AddPage();
                    document.Save(path);
                }
                return Answer("OK", "");
            }
            catch (Exception e)
            {
                return Answer("ERR", e.Message);
            }
        }

        private static string Answer(string result, string error) =>
            "{\"Result\":\"" + result + "\",\"errorMessage\":\"" + error.Replace("\\", "\\\\").Replace("\"", "\\\"") + "\",\"Source\":\"" + Source + "\"}";
    }
}
