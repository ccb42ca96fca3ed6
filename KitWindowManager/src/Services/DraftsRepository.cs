/*
 * Reads draft declarations from SQL Server by their IDDT key. FindMetaData condenses a DDT row,
 * its related article, sub-item and tax rows, and a system parameter into DraftMetadata flags.
 * GetRowAsDictionary returns the raw DDT columns. Each method opens its own connection and
 * disposes it before returning. Any failure is logged and rethrown as SIMDataException, so callers
 * see one exception type with the original as its inner exception.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.SqlClient;
using System.Windows;
using KitWindowManager.Models;
using KitWindowManager.Extensions;

namespace KitWindowManager.Services
{
    public class DraftsRepository : IRepository<DraftMetadata, string>
    {
        /// <summary>
        /// Supplied by the caller and used unchanged for every connection this repository opens.
        /// </summary>
        private string ConnectionString { get; }
        public ILogger Logger { get; }

        public DraftsRepository(string connectionString, ILogger logger)
        {
            ConnectionString = connectionString;
            Logger = logger;
        }

        public List<DraftMetadata> FindAll() => throw new NotImplementedException();
        public void Save() => throw new NotImplementedException();
        public void Add(DraftMetadata instance) => throw new NotImplementedException();
        public DraftMetadata FindById(string id) => throw new NotImplementedException();

        /// <summary>
        /// Returns a list, not a single item, because the query filters on IDDT only. An unknown
        /// IDDT gives an empty list, and DraftsService treats more than one row as an error.
        /// </summary>
        public List<DraftMetadata> FindMetaData(string iddt)
        {
            try
            {
                var list = new List<DraftMetadata>();
                using (var connection = new SqlConnection(ConnectionString))
                {
                    connection.Open();
                    // When the official date DDDTOFICIA is before today, the bulk, cover and tax
                    // statuses are forced to 'I', and every article counts as invalid. DECLARE_IB
                    // takes the STA flag whose validity range holds the date in PRM parameter
                    // 'FecUltCx', parsed with style 103 (dd/mm/yyyy). INVALID_ARTS_LIST joins the
                    // NARTEXT values of invalid articles other than '0000' into one
                    // comma-separated string. FOR XML PATH builds ",a,b", and STUFF removes the
                    // first character, giving "a,b".
                    using (var cmd = new SqlCommand("SELECT IDDT, ISTA, CDDTAGR, CDDTBUR, "
                        + "CASE WHEN DDT.DDDTOFICIA<CAST(GETDATE() AS Date) THEN 'I' ELSE CDDTSTUBUL END AS CDDTSTUBUL, "
                        + "CASE WHEN DDT.DDDTOFICIA<CAST(GETDATE() AS Date) THEN 'I' ELSE CDDTSTUSGG END AS CDDTSTUSGG, IDSO, "
                        + "(SELECT count(*) FROM ART WHERE ART.IDDT = DDT.IDDT) ART_COUNT, "
                        + "(SELECT count(*) FROM SBT WHERE SBT.IDDT = DDT.IDDT) SBT_COUNT, "
                        + "(SELECT CSTAINGBT FROM STA WHERE " + "DSTAEFF <= (Select Convert(datetime, CPRMVAL, 103) FROM PRM WHERE CPRMPARAM = 'FecUltCx') "
                        + "AND DSTAFIN > (Select Convert(datetime, CPRMVAL, 103) FROM PRM WHERE CPRMPARAM = 'FecUltCx') "
                        + "AND ISTA = DDT.ISTA ) DECLARE_IB, "
                        + "(SELECT CASE WHEN DDT.DDDTOFICIA<CAST(GETDATE() AS Date) THEN 'I' ELSE CCIBSTUIB END AS CCIBSTUIB FROM CIB WHERE CIB.IDDT=DDT.IDDT) IB_STATUS, "
                        + "(SELECT count(*) FROM ART WHERE ART.IDDT = DDT.IDDT AND ((CARTETA='I' AND CARTSTUDEV='I') or DDT.DDDTOFICIA<CAST(GETDATE() AS Date))) INVALID_ARTS, "
                        + "STUFF((SELECT ',' + NARTEXT FROM ART WHERE ART.IDDT = DDT.IDDT AND ((CARTETA='I' AND CARTSTUDEV='I') or DDT.DDDTOFICIA<CAST(GETDATE() AS Date)) AND NART<>'0000' ORDER BY NARTEXT FOR XML PATH('')),1,1,'') INVALID_ARTS_LIST "
                        + "FROM DDT "
                        + "WHERE IDDT=@iddt", connection))
                    {
                        cmd.CommandType = System.Data.CommandType.Text;
                        // The value goes in as a parameter, so it never becomes part of the SQL
                        // text.
                        cmd.Parameters.Add(new SqlParameter("@iddt", iddt));
                        using (var reader = cmd.ExecuteReader())
                        {
                            while (reader.Read())
                            {
                                // Each flag is true only for one exact status letter: "S" for
                                // DeclareIB, "C" for bulk and cover, "P" for the tax status. NULL
                                // columns become "" and therefore false. HasInvalidArticles is
                                // true only when INVALID_ARTS reads as an int above 0. For
                                // example, a count of 2 gives true, and 0 or a null read gives
                                // false.
                                list.Add(new DraftMetadata
                                {
                                    Agent = reader.SafeGetString("CDDTAGR"),
                                    ArticleCount = reader.IsDBNull("ART_COUNT") ? 0 : reader.SafeGetInteger("ART_COUNT").Value,
                                    CodAdu = reader.SafeGetString("CDDTBUR"),
                                    DeclareIB = ("S".Equals(reader.IsDBNull("DECLARE_IB") ? "" : reader.SafeGetString("DECLARE_IB"))),
                                    Iddt = reader.SafeGetString("IDDT"),
                                    Regime = reader.SafeGetString("ISTA"),
                                    SubItemsCount = reader.IsDBNull("SBT_COUNT") ? 0 : reader.SafeGetInteger("SBT_COUNT").Value,
                                    ValidBulk = "C".Equals(reader.IsDBNull("CDDTSTUBUL") ? "" : reader.SafeGetString("CDDTSTUBUL")),
                                    ValidIB = "P".Equals(reader.IsDBNull("IB_STATUS") ? "" : reader.SafeGetString("IB_STATUS")),
                                    ValidCover = "C".Equals(reader.IsDBNull("CDDTSTUSGG") ? "" : reader.SafeGetString("CDDTSTUSGG")),
                                    HasInvalidArticles = reader.SafeGetInteger("INVALID_ARTS") is int invArtsCount && (invArtsCount) > 0,
                                    InvalidArticles = reader.IsDBNull("INVALID_ARTS_LIST") ? "" : reader.SafeGetString("INVALID_ARTS_LIST"),
                                    ManifestId = reader.IsDBNull("IDSO") ? "" : reader.SafeGetString("IDSO"),

                                });
                            }
                        }
                    }
                }
                return list;
            }
            catch (Exception exc)
            {
                // The same text goes to the log and to the wrapping exception.
                Logger.LogError(exc, "Buscando metadata");
                throw new SIMDataException("Buscando metadata", exc);
            }
        }

        /// <summary>
        /// Returns every DDT column for one IDDT, keyed by column name, or null when no row
        /// matches. NULL columns appear as DBNull.Value, because GetValue returns that for database
        /// nulls.
        /// </summary>
        public Dictionary<string, object> GetRowAsDictionary(string iddt)
        {
            try
            {
                Dictionary<string, object> row = null;
                using (var connection = new SqlConnection(ConnectionString))
                {
                    connection.Open();
                    using (var cmd = new SqlCommand("SELECT * FROM DDT WHERE IDDT=@iddt", connection))
                    {
                        cmd.CommandType = System.Data.CommandType.Text;
                        cmd.Parameters.Add(new SqlParameter("@iddt", iddt));
                        using (var reader = cmd.ExecuteReader())
                        {
                            // Only the first row is read. Further matches are ignored.
                            if (reader.Read())
                            {
                                // Each column index is turned into a key with GetName and a value
                                // with GetValue. For example, a table with columns IDDT and ISTA
                                // gives two entries.
                                row = Enumerable.Range(0, reader.FieldCount)
                                    .ToDictionary(reader.GetName, reader.GetValue);
                            }
                            return row;
                        }
                    }
                }
            }
            catch (Exception exc)
            {
                Logger.LogError(exc, "Buscando los datos de '" + iddt + "'");
                throw new SIMDataException("Buscando los datos de '" + iddt + "'", exc);
            }
        }


    }
}
