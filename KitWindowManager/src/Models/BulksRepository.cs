/*
 * Reads the BUL rows of one draft from SQL Server and maps each row to a DraftBulk, using the
 * connection string and logger given at construction. Each query opens and disposes its own
 * connection, so no open state is kept between calls.
 */
using KitWindowManager.Extensions;
using KitWindowManager.Services;
using System;
using System.Collections.Generic;
using System.Data.SqlClient;

namespace KitWindowManager.Models
{
    public class BulksRepository : IRepository<DraftBulk, string>
    {
        /// <summary>
        /// Kept only as a string; a new SqlConnection is built from it for each query.
        /// </summary>
        string ConnectionString { get; }

        public ILogger Logger { get; }

        public BulksRepository(string connectionString, ILogger logger)
        {
            ConnectionString = connectionString;
            Logger = logger;
        }

        public void Add(DraftBulk instance)
        {
            throw new NotImplementedException();
        }

        public List<DraftBulk> FindAll()
        {
            throw new NotImplementedException();
        }

        public DraftBulk FindById(string id)
        {
            throw new NotImplementedException();
        }

        public void Save()
        {
            throw new NotImplementedException();
        }

        /// <summary>
        /// Returns rows ordered by NBULLIG, then CBULEXT, then CBULNATEMB, or an empty list when
        /// the draft has none. Any failure is logged and then rethrown as SIMDataException.
        /// </summary>
        public List<DraftBulk> FindAll(string draftId)
        {
            try
            {
                var list = new List<DraftBulk>();
                using (SqlConnection conn = new SqlConnection(ConnectionString))
                {
                    string query = "select * FROM BUL WHERE IDDT = @iddt ORDER BY NBULLIG, CBULEXT, CBULNATEMB";
                    conn.Open();
                    using (SqlCommand command = new SqlCommand(query, conn))
                    {
                        // The id is passed as a parameter rather than spliced into the query text.
                        command.Parameters.Add(new SqlParameter("@iddt", draftId));
                        using (SqlDataReader reader = command.ExecuteReader())
                        {
                            while (reader.Read())
                            {
                                // DraftId is taken from the argument rather than read from the
                                // row. Every other column is read through the reader's SafeGet
                                // helper that matches the property's type.
                                list.Add(new DraftBulk
                                {
                                    DraftId = draftId,
                                    LineNumber = reader.SafeGetString("NBULLIG"),
                                    PackagingBzId = reader.SafeGetString("CBULNATEMB"),
                                    PackagingType = reader.SafeGetString("CBULEXT"),
                                    NumberOfPackages = reader.SafeGetString("LBULNUMCLS"),
                                    AmountDSO = reader.SafeGetInteger("QBULDSO"),
                                    MeassureUnitQuantity = reader.SafeGetDecimal("QBULUMMBRT"),
                                    MeassureUnitBzId = reader.SafeGetString("CBULUNTMSR"),
                                    DeclaredQuantity = reader.SafeGetInteger("QBULDECLAR"),
                                    AvailableQuantity = reader.SafeGetInteger("QBULDSP"),
                                    FulfilledQuantity = reader.SafeGetInteger("QBULCANCUM"),
                                    FulfilledWeight = reader.SafeGetDecimal("QBULPESCUM"),
                                    FulfilledLastDate = reader.SafeGetDatetime("DBULFECCUM")
                                });
                            }
                        }
                    }
                }
                return list;
            }
            catch (Exception e)
            {
                Logger.LogError(e, "Buscando lineas de bultos");
                throw new SIMDataException("Buscando lineas de bultos", e);
            }
        }
    }
}
