/*
 * Builds one PDF from several files. From each file in turn it copies only the pages whose number
 * falls in an inclusive range, and it returns the result as bytes. Files ending in _sbts.pdf count
 * their pages after a cover offset.
 */
using PdfSharp.Pdf;
using PdfSharp.Pdf.IO;
using System;
using System.Collections.Generic;
using System.IO;

namespace KitWindowManager.Helpers
{
    public class PDFHelper
    {
        public static byte[] Combine(int desde, int hasta, int coverPages, List<string> files)
        {
            try
            {
                using (PdfDocument outPdf = new PdfDocument())
                {
                    foreach (string file in files)
                    {
                        using (PdfDocument inputPdfDocument = PdfReader.Open(file, PdfDocumentOpenMode.Import))
                        {
                            // Example: with desde 3, hasta 5 and coverPages 2, a four-page
                            // _sbts.pdf gets numbers 3 to 6 and gives its pages 1 to 3; any other
                            // file gives its pages 3 to 5.
                            int coverDELTA = file.EndsWith("_sbts.pdf") ? coverPages : 0;
                            CopyPages(desde, hasta, coverDELTA, inputPdfDocument, outPdf);
                            inputPdfDocument.Close();
                            inputPdfDocument.Dispose();
                        }
                    }
                    using (MemoryStream ms = new MemoryStream())
                    {
                        // Passing false leaves the memory stream open so ToArray can still read
                        // it.
                        outPdf.Save(ms, false);
                        return ms.ToArray();
                    }
                }
            }
            catch (Exception e)
            {
                // Any failure, such as an unreadable input file, is rethrown as IOException with
                // the cause kept.
                throw new IOException("Error al combinar archivos PDF", e);
            }
        }
        
        public static void CopyPages(int desde, int hasta, int coverPages, PdfDocument from, PdfDocument to)
        {
            for (int i = 0; i < from.PageCount; i++)
            {
                int numeroDePaginas = i + 1 + coverPages;
                if (numeroDePaginas >= desde && numeroDePaginas <= hasta)
                {
                    PdfPage pdfPage = from.Pages[i];
                    to.AddPage(pdfPage);
                }
            }
        }
    }
}
