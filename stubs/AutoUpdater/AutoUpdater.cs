// Stand-in for the AutoUpdater.NET package, which NuGet does not serve here. It keeps only the
// members WelbeTo calls: Start fetches the update file at the address, reads the version, download
// address and mandatory flag of its <item>, compares the version with the running program's and
// hands the result to CheckForUpdateEvent (Nothing when the file can't be fetched or read).
// DownloadUpdate saves the file named by the update to the temporary folder; no installer is run.
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Reflection;
using System.Threading.Tasks;
using System.Xml.Linq;

namespace AutoUpdaterDotNET
{
    public class Mandatory
    {
        public bool Value { get; set; }
    }

    public class UpdateInfoEventArgs : EventArgs
    {
        public bool IsUpdateAvailable { get; set; }
        public string DownloadURL { get; set; }
        public Version CurrentVersion { get; set; }
        public Version InstalledVersion { get; set; }
        public Mandatory Mandatory { get; set; } = new Mandatory();
    }

    public static class AutoUpdater
    {
        public delegate void CheckForUpdateEventHandler(UpdateInfoEventArgs args);

        public static event CheckForUpdateEventHandler CheckForUpdateEvent;

        /// <summary>When true, Start returns only after the handlers have run.</summary>
        public static bool Synchronous { get; set; }

        public static bool RunUpdateAsAdmin { get; set; } = true;

        /// <summary>Milliseconds to wait for the update file.</summary>
        public static int Timeout { get; set; } = 30000;

        public static void Start(string appCast)
        {
            if (Synchronous)
                Check(appCast);
            else
                Task.Run(() => Check(appCast));
        }

        private static void Check(string appCast)
        {
            UpdateInfoEventArgs args;
            try
            {
                args = Read(appCast);
            }
            catch (Exception)
            {
                args = null;
            }
            CheckForUpdateEvent?.Invoke(args);
        }

        private static UpdateInfoEventArgs Read(string appCast)
        {
            var request = WebRequest.Create(appCast);
            request.Timeout = Timeout;
            string text;
            using (var response = request.GetResponse())
            using (var reader = new StreamReader(response.GetResponseStream()))
                text = reader.ReadToEnd();

            var item = XDocument.Parse(text).Descendants("item").First();
            var installed = (Assembly.GetEntryAssembly() ?? Assembly.GetCallingAssembly()).GetName().Version;
            var current = new Version(((string)item.Element("version")).Trim());
            var mandatory = (string)item.Element("mandatory");
            return new UpdateInfoEventArgs
            {
                CurrentVersion = current,
                InstalledVersion = installed,
                DownloadURL = ((string)item.Element("url"))?.Trim(),
                IsUpdateAvailable = current > installed,
                Mandatory = new Mandatory { Value = mandatory != null && bool.Parse(mandatory.Trim()) }
            };
        }

        /// <summary>Saves the update's file to the temporary folder; returns false when it fails.</summary>
        public static bool DownloadUpdate(UpdateInfoEventArgs args)
        {
            try
            {
                var name = Path.GetFileName(new Uri(args.DownloadURL).LocalPath);
                using (var client = new WebClient())
                    client.DownloadFile(args.DownloadURL, Path.Combine(Path.GetTempPath(), name));
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }
    }
}
