/*
 * Reads page totals for the print report from the IMP table. Both queries run over one connection,
 * and any failure is logged and rethrown as SIMDataException.
 */
using KitWindowManager.Config;
using KitWindowManager.Extensions;
using KitWindowManager.Models;
using System;
using System.Data.SqlClient;

namespace KitWindowManager.Services
{
    public class ReportPrintingService
    {
        private ILogger logger;
        private string ConnectionString;

        public ReportPrintingService(AppConfig config, ILogger logger)
        {
            ConnectionString = config.ConnectionStringNet;
            this.logger = logger;
        }

        /// <summary>
        /// totalPages is the highest NRO_HOJA in IMP. coverPages is the number of pages before the
        /// first TIPO=1 page. For example, if the first TIPO=1 sheet is 4, coverPages is 3. An
        /// empty table, or no TIPO=1 rows, makes the aggregate NULL, and the result is 0.
        /// </summary>
        public (int totalPages, int coverPages) GetReportTotals()
        {
            try
            {
                
                using (var connection = new SqlConnection(ConnectionString))
                {
                    connection.Open();
                    var totalPages = 0;
                    using (var cmd = new SqlCommand("SELECT MAX(NRO_HOJA) TotalPages FROM IMP", connection))
                    {
                        using (var reader = cmd.ExecuteReader())
                        {
                            // An aggregate query with no GROUP BY returns exactly one row, so this
                            // loop runs once.
                            while (reader.Read())
                            {
                                totalPages = reader.IsDBNull("TotalPages") ? 0 : reader.SafeGetInteger("TotalPages").Value;
                            }
                        }
                    }
                    var coverPages = 0;
                    using (var cmd = new SqlCommand("SELECT MIN(NRO_HOJA)-1 CoverPages FROM IMP WHERE TIPO=1", connection))
                    {
                        using (var reader = cmd.ExecuteReader())
                        {
                            while (reader.Read())
                            {
                                coverPages = reader.IsDBNull("CoverPages") ? 0 : reader.SafeGetInteger("CoverPages").Value;
                            }
                        }
                    }
                    return (totalPages, coverPages);
                }
            }
            catch (Exception exc)
            {
                logger.LogError(exc, "Buscando totales del reporte.");
                throw new SIMDataException("Buscando totales del reporte.", exc);
            }
        }
    }
}
