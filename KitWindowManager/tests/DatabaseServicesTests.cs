using KitWindowManager.Config;
using KitWindowManager.Models;
using KitWindowManager.Services;
using System;
using System.Data.SqlClient;
using System.Linq;
using Xunit;

namespace KitWindowManager.Tests
{
    /// <summary>
    /// The services that read the SIM database, against the SQL Server stand-in (stubs/TdsServer on
    /// MariaDB) that .ci/services starts; SIM_CONNECTION names it. Each test makes its rows (ids KW…).
    /// </summary>
    public class DatabaseServicesTests
    {
        private static readonly string Connection = Environment.GetEnvironmentVariable("SIM_CONNECTION")
            ?? "Data Source=127.0.0.1,1433;Initial Catalog=KitSQL;User ID=sa;Password=KitSQL.1;";
        private readonly AppConfig config = new AppConfig { ConnectionStringNet = Connection };
        private readonly TestLogger log = new TestLogger();

        private static void Sql(string sql)
        {
            using (var connection = new SqlConnection(Connection))
            {
                connection.Open();
                new SqlCommand(sql, connection).ExecuteNonQuery();
            }
        }

        public DatabaseServicesTests()
        {
            Sql("DELETE FROM DDT WHERE IDDT LIKE 'KW%'; DELETE FROM ART WHERE IDDT LIKE 'KW%'; DELETE FROM CIB WHERE IDDT LIKE 'KW%';"
                + "DELETE FROM BUL WHERE IDDT LIKE 'KW%'; DELETE FROM STA WHERE ISTA LIKE 'KW%'; DELETE FROM DOC WHERE CDOC LIKE 'KW%';"
                + "DELETE FROM PTR WHERE CPTRNAT = 'KW'; DELETE FROM IMP; DELETE FROM PRM WHERE CPRMPARAM = 'FecUltCx';"
                + "INSERT INTO PRM (CPRMPARAM, CPRMVAL) VALUES ('FecUltCx', '15/03/2024');"
                + "INSERT INTO STA (ISTA, CSTAINGBT, CSTADEPALM, DSTAEFF, DSTAFIN) VALUES ('KW01', 'S', 'S', '2024-01-01', '2025-01-01'), ('KW01', 'N', 'N', '2023-01-01', '2024-01-01')");
        }

        [Fact]
        public void DraftsService_ReadsTheDraftMetadata()
        {
            Sql("INSERT INTO DDT (IDDT, ISTA, CDDTAGR, CDDTBUR, CDDTSTUBUL, CDDTSTUSGG, IDSO, DDDTOFICIA) VALUES ('KW1', 'KW01', '20123', '001', 'C', 'P', 'M1', '2999-01-01'), ('KW2', 'KW01', '20123', '001', 'C', 'C', NULL, '2000-01-01');"
                + "INSERT INTO ART (IDDT, NART, NARTEXT, CARTETA, CARTSTUDEV) VALUES ('KW1', '0000', '0000', 'I', 'I'), ('KW1', '0001', '1', 'C', 'C'), ('KW1', '0003', '3', 'I', 'I'), ('KW1', '0002', '2', 'I', 'I'), ('KW2', '0001', '1', 'C', 'C');"
                + "INSERT INTO CIB (IDDT, CCIBSTUIB) VALUES ('KW1', 'P')");
            var drafts = new DraftsService(config, log);

            var draft = drafts.GetDraftMetadata("KW1");
            Assert.Equal(new object[] { "KW01", "20123", "001", "M1", 4, 0 }, new object[] { draft.Regime, draft.Agent, draft.CodAdu, draft.ManifestId, draft.ArticleCount, draft.SubItemsCount });
            Assert.Equal(new bool?[] { true, false, true, true, true }, new bool?[] { draft.ValidBulk, draft.ValidCover, draft.ValidIB, draft.DeclareIB, draft.HasInvalidArticles });
            Assert.Equal("2,3", draft.InvalidArticles);
            // Before today's date everything reads invalid.
            var old = drafts.GetDraftMetadata("KW2");
            Assert.Equal(new[] { false, false, true }, new[] { old.ValidBulk, old.ValidCover, old.HasInvalidArticles });
            Assert.Equal("", old.ManifestId);
            Assert.Null(drafts.GetDraftMetadata("KW9"));
        }

        [Fact]
        public void BulksService_ReadsTheRegimeInForceAndTheBulkLines()
        {
            Sql("INSERT INTO BUL (IDDT, NBULLIG, CBULEXT, CBULNATEMB, QBULDECLAR, QBULUMMBRT, QBULCANCUM, DBULFECCUM) VALUES ('KW1', '2', 'B', '01', 5, 7.5, 2, '2024-03-01'), ('KW1', '1', 'A', '02', NULL, NULL, NULL, NULL)");
            var bulks = new BulksService(config, log);

            Assert.True(bulks.RegimeHasOutputStorage("KW01"));
            Assert.Throws<SIMServiceException>(() => bulks.RegimeHasOutputStorage("KW99"));
            var lines = bulks.GetBulksLinesFor("KW1");
            Assert.Equal(new[] { "1", "2" }, lines.Select(l => l.LineNumber));
            Assert.Equal(new object[] { "KW1", "01", 5, 7.5m, 2, new DateTime(2024, 3, 1) }, new object[] { lines[1].DraftId, lines[1].PackagingBzId, lines[1].DeclaredQuantity, lines[1].MeassureUnitQuantity, lines[1].FulfilledQuantity, lines[1].FulfilledLastDate });
            Assert.Null(lines[0].DeclaredQuantity);
        }

        [Fact]
        public void DocumentsService_FindsTheDocumentInForce()
        {
            Sql("INSERT INTO PTR (CTPT, CPTRNAT, LPTRNAT) VALUES ('DOCMOM', 'KW', 'Antes');"
                + "INSERT INTO DOC (CDOC, LDOCDESC, CDOCMOM, DDOCINI, DDOCFIN) VALUES ('KW1', 'Factura', 'KW', '2024-01-01', '2025-01-01'), ('KW2', 'Remito', 'KW', '2023-01-01', '2024-03-15'), ('KW3', 'Doble', 'KW', '2024-01-01', '2025-01-01'), ('KW4', 'Doble', 'KW', '2024-01-01', '2025-01-01')");
            var documents = new DocumentsService(config, log);

            var doc = documents.FindDocumentById("KW1");
            Assert.Equal(new object[] { "KW1", "Factura", "Antes", new DateTime(2024, 1, 1) }, new object[] { doc.BzId, doc.Description, doc.PresentationMoment, doc.StartUse });
            Assert.Equal("KW1", documents.FindDocumentByDescription("Factura").BzId);
            Assert.Null(documents.FindDocumentById("KW2"));
            Assert.Throws<SIMServiceException>(() => documents.FindDocumentByDescription("Doble"));
        }

        [Fact]
        public void GrossIncomeService_ReadsTheDraftsRegistration()
        {
            Sql("INSERT INTO CIB (IDDT, CCIBEXENTO, CCIBINSCON, CCIBNUMINS) VALUES ('KW1', 'E', 'S', '90112345')");
            var grossIncome = new GrossIncomeService(config, log);

            var gi = grossIncome.FindGrossIncomeFor("KW1");
            Assert.Equal(new object[] { "E", "S", "12345", true }, new object[] { gi.Condition, gi.AgreementRegistered, gi.Jurisdiction, gi.IsExcepted });
            Assert.Null(grossIncome.FindGrossIncomeFor("KW9"));
        }

        [Fact]
        public void ReportPrintingService_CountsPagesAndCoverPages()
        {
            var prints = new ReportPrintingService(config, log);
            Assert.Equal((0, 0), prints.GetReportTotals());
            Sql("INSERT INTO IMP (NRO_HOJA, TIPO) VALUES (1, 0), (2, 0), (3, 0), (4, 1), (6, 1)");
            Assert.Equal((6, 3), prints.GetReportTotals());
        }
    }
}
