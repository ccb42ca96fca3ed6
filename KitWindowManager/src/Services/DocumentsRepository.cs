/*
 * Reads documents from the DOC table, joined with PTR for their presentation-moment label, keeping
 * only documents whose validity range contains the date held in the FecUltCx parameter of PRM.
 * Only the two lookups work; Add, FindAll and Save throw NotSupportedException. Each call opens
 * and disposes its own connection, and errors are logged and rethrown as SIMDataException.
 */
using KitWindowManager.Extensions;
using KitWindowManager.Models;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;

namespace KitWindowManager.Services
{
    public class DocumentsRepository : IRepository<SIMDocument, String>
    {
        private string connectionString;
        public ILogger Logger { get; set; }

        public DocumentsRepository(string ConnectionString, ILogger log)
        {
            this.connectionString = ConnectionString;
            this.Logger = log;
        }

        public void Add(SIMDocument instance)
        {
            throw new NotSupportedException();
        }

        public List<SIMDocument> FindAll()
        {
            throw new NotSupportedException();
        }

        /// <summary>
        /// Returns the first matching row, or null when no document with that code is valid on the
        /// parameter date.
        /// </summary>
        public SIMDocument FindById(string bzId)
        {
            try
            {
                SIMDocument document = null;

                using (SqlConnection conn = new SqlConnection(this.connectionString))
                {
                    conn.Open();

                    // The parameter value is converted with SQL Server style 103, that is
                    // dd/mm/yyyy, and the range includes DDOCINI but excludes DDOCFIN, so a
                    // document is found on its start date but not on its end date. The join keeps
                    // only PTR rows of type DOCMOM.
                    using (SqlCommand comm = new SqlCommand(
                        @"" +
                        @"select CDOC, LDOCDESC, DDOCINI, DDOCFIN, CDOCMOM, LPTRNAT from DOC JOIN PTR on CDOCMOM = CPTRNAT AND CTPT = 'DOCMOM'"
                          + " Where CDOC = @bzId AND "
                          + "(select Convert(datetime, CPRMVAL, 103) FROM PRM WHERE CPRMPARAM = 'FecUltCx') >= DDOCINI AND "
                          + "(select Convert(datetime, CPRMVAL, 103) FROM PRM WHERE CPRMPARAM = 'FecUltCx') < DDOCFIN", conn))
                    {
                        // The code is passed as a SQL parameter rather than concatenated into the
                        // query text.
                        comm.Parameters.Add(new SqlParameter("@bzId", bzId));
                        comm.CommandType = CommandType.Text;

                        using (SqlDataReader rdr = comm.ExecuteReader())
                        {
                            if (rdr.Read())
                            {
                                document = new SIMDocument()
                                {
                                    BzId = rdr.SafeGetString("CDOC"),
                                    Description = rdr.SafeGetString("LDOCDESC"),
                                    StartUse = rdr.SafeGetDatetime("DDOCINI") ?? new DateTime(),
                                    EndUse = rdr.SafeGetDatetime("DDOCFIN") ?? new DateTime(),
                                    PresentationMoment = rdr.SafeGetString("LPTRNAT")
                                };
                            }
                        }
                    }
                }
                return document;
            }
            catch (Exception ex)
            {
                this.Logger.LogError(ex, $"Buscando documento '{bzId}'");
                throw new SIMDataException($"Buscando documento '{bzId}'", ex);
            }
        }

        public void Save()
        {
            throw new NotSupportedException();
        }

        /// <summary>
        /// Uses the same validity filter as FindById but matches the description exactly and
        /// returns every row, giving an empty list when none match.
        /// </summary>
        public List<SIMDocument> FindAllByDescription(string description)
        {
            try
            {
                var docs = new List<SIMDocument>();

                using (SqlConnection conn = new SqlConnection(this.connectionString))
                {
                    conn.Open();

                    using (SqlCommand comm = 
                        new SqlCommand(@"" +
                        @"select CDOC, LDOCDESC, DDOCINI, DDOCFIN, CDOCMOM, LPTRNAT from DOC JOIN PTR on CDOCMOM = CPTRNAT AND CTPT = 'DOCMOM'"
                          + " Where LDOCDESC = @description AND "
                          + "(select Convert(datetime, CPRMVAL, 103) FROM PRM WHERE CPRMPARAM = 'FecUltCx') >= DDOCINI AND "
                          + "(select Convert(datetime, CPRMVAL, 103) FROM PRM WHERE CPRMPARAM = 'FecUltCx') < DDOCFIN", conn))
                    {
                        comm.Parameters.Add(new SqlParameter("@description", description));
                        comm.CommandType = CommandType.Text;

                        using (SqlDataReader rdr = comm.ExecuteReader())
                        {
                            while (rdr.Read())
                            {
                                docs.Add(new SIMDocument()
                                {
                                    BzId = rdr.SafeGetString("CDOC"),
                                    Description = rdr.SafeGetString("LDOCDESC"),
                                    StartUse = rdr.SafeGetDatetime("DDOCINI") ?? new DateTime(),
                                    EndUse = rdr.SafeGetDatetime("DDOCFIN") ?? new DateTime(),
                                    PresentationMoment = rdr.SafeGetString("LPTRNAT")
                                });
                            }
                        }
                    }
                }
                return docs;
            }
            catch (Exception ex)
            {
                this.Logger.LogError(ex, $"Buscando documento '{description}'");
                throw new SIMDataException($"Buscando documento '{description}'", ex);
            }
        }
    }
}
