using KitWindowManager.Extensions;
using KitWindowManager.Helpers;
using KitWindowManager.Models;
using KitWindowManager.Services;
using PdfSharp.Pdf;
using PdfSharp.Pdf.IO;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Text;
using Xunit;

namespace KitWindowManager.Tests
{
    public class TestLogger : ILogger
    {
        public List<string> Errors = new List<string>();
        public void LogError(Exception exception, string message, params object[] @params) => Errors.Add(message);
        public void LogError(string message, params object[] @params) => Errors.Add(message);
        public void LogDebug(string message, params object[] @params) { }
        public void LogWarning(string message, params object[] @params) { }
        public void LogInformation(string message, params object[] @params) { }
    }

    /// <summary>
    /// One ValidationManager for the run (its TCPService holds port 19697), built in a temporary
    /// working directory, where ArancelActionsService keeps ProfilesForValidation.bin.
    /// </summary>
    public class KitWindowManagerTests
    {
        private static readonly TestLogger Log = new TestLogger();
        private static readonly Lazy<ValidationManager> Manager = new Lazy<ValidationManager>(() =>
        {
            Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "kwm-tests")).FullName;
            File.Delete("ProfilesForValidation.bin");
            var manager = new ValidationManager(new ExecutionParameters(), Log);
            System.Threading.Thread.Sleep(500);
            return manager;
        });

        private static readonly Encoding Latin1 = Encoding.GetEncoding("ISO-8859-1");

        /// <summary>Plays the Kit's tariff module: one frame out, the framed answer back, or "" when the socket is closed unanswered.</summary>
        private static string Ask(string body, string header = null)
        {
            using (var client = new TcpClient("127.0.0.1", 19697))
            {
                var stream = client.GetStream();
                var bytes = Latin1.GetBytes((header ?? body.Length.ToString().PadLeft(4, '0')) + body);
                stream.Write(bytes, 0, bytes.Length);
                var reply = new MemoryStream();
                try { stream.CopyTo(reply); } catch (IOException) { return ""; }
                var text = Latin1.GetString(reply.ToArray());
                if (text.Length == 0) return text;
                Assert.Equal(text.Length - 4, int.Parse(text.Substring(0, 4)));
                return text.Substring(4);
            }
        }

        [Fact]
        public void TariffPromptsAreAnsweredFromTheChosenProfile()
        {
            var vm = Manager.Value;
            var ara = new ArancelActionsService(Log);
            // The Kit is not running, so the validation stops at once, but the profile stays chosen.
            vm.OnlyValidateArticles(new DraftExtras
            {
                TemplateInteractions = new List<AraAction>
                {
                    ara.Add("¿Confirma el destino?", true, ArancelActionType.Question),
                    ara.Add(new List<string> { "Uno", "Dos" }, 1)
                }
            });

            Assert.Equal("0001¦0006¦1¦", Ask("0001¦1¦0003¦¿Confirma el destino?¦Pregunta del arancel¦"));
            Assert.Equal("0001¦0001¦", Ask("0001¦3¦0003¦Opciones¦Uno¨Dos¦"));
            // A frame whose empty caption the split drops has four fields.
            Assert.Equal("0001¦0001¦", Ask("0001¦3¦0003¦¦Uno¨Dos¦"));
            Assert.Equal("0001¦0006¦1¦", Ask("0001¦1¦0003¦¿Confirma el destino?¦¦"));
            Assert.Equal("0001¦-666¦", Ask("0001¦3¦0003¦Opciones¦Uno¨Tres¦"));
            Assert.Equal("0001¦¦0¦", Ask("0001¦1¦0003¦¿Otra pregunta?¦Pregunta del arancel¦"));
            Assert.Equal("0001¦1¦", Ask("0001¦0¦0003¦Mensaje¦Mensaje al declarante¦"));
            Assert.Contains(vm.Responses.ArticleResponses["0003"], r => r.ArancelActionType == ArancelActionType.Message);
        }

        [Fact]
        public void MalformedFramesGetNoAnswerAndTheServiceGoesOn()
        {
            Manager.Value.OnlyValidateArticles(new DraftExtras());
            Assert.Equal("", Ask("0001¦1¦", "zz12"));
            Assert.Equal("", Ask("0001¦9¦0003¦Texto¦Caption¦"));
            Assert.Equal("0001¦-666¦", Ask("0001¦3¦0003¦Opciones¦Uno¨Dos¦"));
        }

        [Fact]
        public void ProfilesAreAddedListedFetchedAndDeleted()
        {
            var vm = Manager.Value;
            var ara = new ArancelActionsService(Log);
            vm.AddProfileName("Perfil B");
            vm.AddProfileName("Perfil A");
            Assert.Equal(new[] { "Perfil A", "Perfil B" }, vm.GetAllProfiles().ListOfProfiles.Select(p => p.ProfileName).Where(n => n.StartsWith("Perfil ")));

            // A profile saved under a name that exists replaces it.
            ara.SaveProfile(new DraftExtras { ProfileName = "Perfil A", TemplateInteractions = new List<AraAction> { ara.Add("Mensaje", true, ArancelActionType.Message) } });
            Assert.Single(vm.GetAllProfiles().ListOfProfiles, p => p.ProfileName == "Perfil A");
            Assert.Equal("MSG", vm.GetProfile("Perfil A").Responses.Single().ArancelActionType);

            var profiles = ara.GetAllProfiles();
            profiles.ListOfProfiles.RemoveAll(p => p.ProfileName == "Perfil A");
            ara.UpdateProfiles(profiles);
            Assert.Null(vm.GetProfile("Perfil A"));
            Assert.NotNull(vm.GetProfile("Perfil B"));
        }

        [Fact]
        public void SolvelixExportBecomesProfiles()
        {
            var filler = string.Concat(Enumerable.Range(1, 16).Select(i => "|f" + i));
            var rtk = string.Join("\r\n",
                "Solvelix export",
                "Importaciones",
                @"class CDynWindow|<>Pregunta del arancel|<>\x28Confirma\x29|",
                "4||CPressButton||1|",
                "class CItemSelectionWindow" + filler + "|<>Uno|<>Dos|a|b|c|",
                "4|CButton|CButton|-2|1|",
                "Exportaciones",
                "class CDynWindow|<>Mensaje al declarante|<>Aviso|",
                "3|CPressButton|6|");
            var profiles = new ArancelActionsService(Log).TransformProfilesToJson(Encoding.ASCII.GetBytes(rtk));

            Assert.Equal(new[] { "Importaciones", "Exportaciones" }, profiles.Select(p => p.ProfileName));
            var import = profiles[0].Responses;
            Assert.Equal("\"(Confirma)\"", import[0].Message);
            Assert.Equal(false, import[0].Response);
            Assert.Equal("[\"Uno\",\"Dos\"]", import[1].Message);
            Assert.Equal(1, import[1].Response);
            Assert.Equal(true, profiles[1].Responses.Single().Response);
        }

        [Fact]
        public void StringDecoders()
        {
            Assert.Equal("Peso", "<>Peso".CleanQuestion());
            Assert.Equal(@"A\B", @"<>A\\B".CleanResponse());
            Assert.Equal("Pregunta del arancel", @"<>Pregunta\x20del\x20arancel".CleanAraType());
            Assert.Equal("(AB)", @"<>\x28\X4142\x29".CleanQuestion());
            Assert.Throws<ApplicationException>(() => "Peso".CleanQuestion());
            Assert.Throws<ApplicationException>(() => ((string)null).CleanResponse());
        }

        [Fact]
        public void CombineKeepsThePagesInRange()
        {
            var dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "kwm-pdf-" + Guid.NewGuid())).FullName;
            string Make(string name, int width)
            {
                var path = Path.Combine(dir, name);
                using (var doc = new PdfDocument())
                {
                    for (int i = 0; i < 2; i++) doc.AddPage().Width = PdfSharp.Drawing.XUnit.FromPoint(width + i);
                    doc.Save(path);
                }
                return path;
            }
            // Pages 1-2 are the cover file's, 3-4 the subitems file's; 2 to 3 keeps one of each.
            var pdf = PDFHelper.Combine(2, 3, 2, new List<string> { Make("D_cover.pdf", 300), Make("D_sbts.pdf", 400) });
            using (var result = PdfReader.Open(new MemoryStream(pdf), PdfDocumentOpenMode.Import))
            {
                Assert.Equal(new[] { 301.0, 400.0 }, result.Pages.Cast<PdfPage>().Select(p => Math.Round(p.Width.Point)));
            }
            Directory.Delete(dir, true);
        }
    }
}
