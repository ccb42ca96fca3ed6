/*
 * Reads the gross income (CIB) fields of one draft by its id, opening a fresh SQL connection for
 * each call. FindById is the only member that queries the database. At most one row becomes a
 * GrossIncome, and any failure is logged and rethrown as SIMDataException with the original as its
 * inner exception.
 */
using KitWindowManager.Models;
using System;
using KitWindowManager.Extensions;
using System.Data.SqlClient;

namespace KitWindowManager.Services
{
    public class GrossIncomeRepository : IRepository<GrossIncome, string>
    {
        string ConnectionString;
        ILogger Logger;
        public GrossIncomeRepository(string connectionString, ILogger logger)
        {
            ConnectionString = connectionString;
            Logger = logger;
        }

        public System.Collections.Generic.List<GrossIncome> FindAll() => throw new NotImplementedException();
        public void Save() => throw new NotImplementedException();
        public void Add(GrossIncome instance) => throw new NotImplementedException();

        /// <summary>
        /// Returns null when the draft has no CIB row.
        /// </summary>
        public GrossIncome FindById(string draftId)
        {
            try
            {
                GrossIncome gi = null;
                using (var connection = new SqlConnection(ConnectionString))
                {
                    string query = @"SELECT CCIBEXENTO, CCIBINSCON, CCIBNUMINS FROM CIB WHERE IDDT = @iddt";
                    connection.Open();
                    using (var cmd = new SqlCommand(query, connection))
                    {
                        cmd.Parameters.Add(new SqlParameter("@iddt", draftId));
                        using (var reader = cmd.ExecuteReader())
                        {
                            // Only the first matching row is read; any other CIB rows for the same
                            // draft are ignored.
                            if (reader.Read())
                            {
                                // Jurisdiction drops the first three characters of CCIBNUMINS, so
                                // "901123" gives "123" and "901" gives an empty string. A NULL or
                                // shorter value fails the length check and also gives an empty
                                // string.
                                gi = new GrossIncome()
                                {
                                    Condition = reader.SafeGetString("CCIBEXENTO"),
                                    AgreementRegistered = reader.SafeGetString("CCIBINSCON"),
                                    Jurisdiction = reader.SafeGetString("CCIBNUMINS")?.Length >= 3 ? reader.SafeGetString("CCIBNUMINS").Substring(3) : string.Empty
                                };
                            }
                        }
                    }
                }
                return gi;
            }
            catch (Exception exc)
            {
                // The same message is logged and carried by the wrapped exception, so callers
                // catch SIMDataException and not the SQL error itself.
                Logger.LogError(exc, "Buscando información de ingresos brutos");
                throw new SIMDataException("Buscando información de ingresos brutos", exc);
            }
        }
    }
}
