/*
 * Reads the storage-type setting of one regime from STA, limited to the row in force on the date
 * that the ToUseCondition extension writes into the WHERE clause. Each call opens its own
 * connection. A regime with no row in force yields null. Any failure is logged and rethrown as
 * SIMDataException naming the regime.
 */
using KitWindowManager.Extensions;
using KitWindowManager.Models;
using System;
using System.Data.SqlClient;

namespace KitWindowManager.Services
{
    public class RegimeConfigsRepository : IRepository<RegimeConfig, string>
    {
        private string ConnectionString { get; }
        public ILogger Logger { get; }

        public RegimeConfigsRepository(string connectionString, ILogger logger)
        {
            ConnectionString = connectionString;
            Logger = logger;
        }

        public System.Collections.Generic.List<RegimeConfig> FindAll() => throw new NotImplementedException();
        public void Save() => throw new NotImplementedException();
        public void Add(RegimeConfig instance) => throw new NotImplementedException();

        /// <summary>
        /// Returns null when the regime has no STA row whose effective range covers the date.
        /// </summary>
        public RegimeConfig FindById(string regime)
        {
            try
            {
                RegimeConfig rs = null;
                using (var connection = new SqlConnection(ConnectionString))
                {
                    // Only the regime row in force on the date built by ToUseCondition is taken;
                    // the first row read wins.
                    string query = @"select ISTA, CSTADEPALM FROM STA WHERE ISTA = @regime AND " + "DSTAEFF <=".ToUseCondition() + " AND " + "DSTAFIN >".ToUseCondition();
                    connection.Open();
                    using (var cmd = new SqlCommand(query, connection))
                    {
                        // The regime code is bound as a parameter; only the date conditions from
                        // ToUseCondition are built into the SQL text.
                        cmd.Parameters.Add(new SqlParameter("@regime", regime));
                        using (var reader = cmd.ExecuteReader())
                        {
                            if (reader.Read())
                            {
                                // A NULL CSTADEPALM becomes an empty string, so callers cannot
                                // tell a missing setting from an empty one. ISTA is read without
                                // that check.
                                rs = new RegimeConfig
                                {
                                    Regime = reader.SafeGetString("ISTA"),
                                    StorageTypeConfig = reader.IsDBNull("CSTADEPALM") ? String.Empty : reader.SafeGetString("CSTADEPALM")

                                };
                            }
                        }
                    }
                }
                return rs;
            }
            catch (Exception exc)
            {
                // The regime code is put into the message so the logged error shows which lookup
                // failed.
                Logger.LogError(exc, "Buscando configuración para el régimen '" + regime + "'");
                throw new SIMDataException("Buscando configuración para el régimen '" + regime + "'", exc);
            }
        }
    }
}
