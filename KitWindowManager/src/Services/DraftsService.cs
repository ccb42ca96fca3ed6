/*
 * Wraps DraftsRepository to return the metadata of exactly one draft, or null when none exists.
 * Every failure, including an ambiguous match, is logged and rethrown as SIMDataException.
 */
using KitWindowManager.Config;
using KitWindowManager.Models;
using System;
using System.Data.SqlClient;

namespace KitWindowManager.Services
{
    public class DraftsService
    {
        DraftsRepository drafts;
        ILogger logger;
        private string ConnectionString;
        public DraftsService(AppConfig config, ILogger logger)
        {
            ConnectionString = config.ConnectionStringNet;
            drafts = new DraftsRepository(ConnectionString, logger);
            this.logger = logger;
        }

        public DraftMetadata GetDraftMetadata(string iddt)
        {
            try
            {
                var metadatas = drafts.FindMetaData(iddt);
                if (metadatas == null || metadatas.Count == 0) { return null; }
                // This exception is raised inside the try, so the catch below logs it and wraps it
                // like any other failure.
                if (metadatas.Count > 1) { throw new ArgumentOutOfRangeException("Error: Existe más de un resultado posible."); }
                var metadata = metadatas[0];
                return metadata;
            }
            catch (Exception exc)
            {
                // A SIMDataException from the repository has already been logged there, so here it
                // is logged a second time and wrapped again.
                logger.LogError(exc, "Obteniendo metadatos del provisorio");
                throw new SIMDataException("Obteniendo metadatos del provisorio", exc);
            }
        }
    }
}
