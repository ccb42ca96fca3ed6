using System.ComponentModel;
using System.IO;
using System.IO.Compression;
using System.Windows.Forms;
using Xunit;

namespace AxGZIPKITLib.Tests
{
    public class AxGZipKitTests
    {
        [Fact]
        public void UnZipsABackupFlatIntoTheCurrentFolderAsRecoverBackupCallsIt()
        {
            string path = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) + Path.DirectorySeparatorChar;
            Directory.CreateDirectory(path);
            using (ZipArchive zip = ZipFile.Open(path + "backup.zip", ZipArchiveMode.Create))
            {
                using (StreamWriter w = new StreamWriter(zip.CreateEntry("2024/A1.xml").Open())) w.Write("<a/>");
                using (StreamWriter w = new StreamWriter(zip.CreateEntry("B2.xml").Open())) w.Write("<b/>");
            }
            File.WriteAllText(path + "A1.xml", "old");
            string cwd = Directory.GetCurrentDirectory();
            using (Form main = new Form())
            {
                AxGZipKit gzip = new AxGZipKit();
                ((ISupportInitialize)gzip).BeginInit();
                main.Controls.Add(gzip);
                ((ISupportInitialize)gzip).EndInit();
                main.Show();

                gzip.ZipFile = path + "backup.zip";
                gzip.ClearFiles();
                gzip.UnOption = 0;
                gzip.UnWithoutPath = true;
                gzip.OverWrite = true;
                Directory.SetCurrentDirectory(path);
                try
                {
                    Assert.True(gzip.UnZip());
                }
                finally
                {
                    Directory.SetCurrentDirectory(cwd);
                }
                Assert.Equal(2, gzip.CountFiles());
                Assert.Equal(new[] { "2024\\A1.xml", "B2.xml" }, new[] { gzip.get_Files(0), gzip.get_Files(1) });
            }
            Assert.Equal("<a/>", File.ReadAllText(path + "A1.xml"));
            Assert.Equal("<b/>", File.ReadAllText(path + "B2.xml"));
            Directory.Delete(path, true);
        }
    }
}
