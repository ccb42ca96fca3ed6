// Replacement of the GZipKit COM zip component (CLSID 6BB57A46-A199-11D3-9833-000021C76EA2), which
// can't be had here: it zips and unzips with System.IO.Compression. The AxHost stand-in beside it
// creates it as the ocx of AxGZIPKITLib.AxGZipKit.
using System;
using System.Collections.Generic;
using System.IO;
using System.IO.Compression;
using System.Runtime.InteropServices;
using GZIPKITLib;

namespace GZipKit
{
    [Guid("6BB57A46-A199-11D3-9833-000021C76EA2")]
    public class GZipKitControl : GZIPKITLib.GZipKit
    {
        /// <summary>
        /// The files queued for Zip, or the entries UnZip extracted, named with backslashes as
        /// on Windows.
        /// </summary>
        private readonly List<string> files = new List<string>();

        public event _DGZipKitEvents_ProgressEventHandler Progress;

        public string ZipFile { get; set; }
        public string Comment { get; set; }
        public short LevelCompress { get; set; }
        public bool OverWrite { get; set; }
        public short UnOption { get; set; }
        public bool UnWithoutPath { get; set; }

        public void ClearFiles() { files.Clear(); }
        public int CountFiles() { return files.Count; }
        public string get_Files(int pIndex) { return files[pIndex]; }
        public void set_Files(int pIndex, string param0) { files[pIndex] = param0; }
        public void AddFiles(string pStr) { files.Add(pStr); }

        /// <summary>
        /// Writes the queued files into ZipFile under their file names; false when one can't be
        /// read or the archive can't be written.
        /// </summary>
        public bool Zip()
        {
            try
            {
                using (ZipArchive archive = System.IO.Compression.ZipFile.Open(ZipFile, ZipArchiveMode.Create))
                {
                    for (int i = 0; i < files.Count; i++)
                    {
                        string name = Path.GetFileName(files[i]);
                        archive.CreateEntryFromFile(files[i], name, LevelCompress == 0 ? CompressionLevel.NoCompression : CompressionLevel.Optimal);
                        Progress?.Invoke(100.0 * (i + 1) / files.Count, ref name);
                    }
                }
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>
        /// Extracts every file of ZipFile into the current directory, flat when UnWithoutPath is
        /// set, and lists the entries in Files; false when the archive can't be read or a file
        /// can't be written (an existing one without OverWrite).
        /// </summary>
        public bool UnZip()
        {
            try
            {
                using (ZipArchive archive = System.IO.Compression.ZipFile.OpenRead(ZipFile))
                {
                    int done = 0;
                    foreach (ZipArchiveEntry entry in archive.Entries)
                    {
                        string name = entry.FullName.Replace('/', '\\');
                        done++;
                        if (entry.Name.Length == 0)
                            continue;
                        string target = UnWithoutPath ? entry.Name : entry.FullName;
                        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(target)));
                        entry.ExtractToFile(target, OverWrite);
                        files.Add(name);
                        Progress?.Invoke(100.0 * done / archive.Entries.Count, ref name);
                    }
                }
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }

        public void AboutBox()
        {
            throw new NotImplementedException();
        }
    }
}
