/*
 * Wraps DocumentsRepository lookups, building it from the configured connection string, and logs
 * and rethrows every failure as SIMServiceException.
 */
using KitWindowManager.Config;
using KitWindowManager.Models;
using System;

namespace KitWindowManager.Services
{
    public class DocumentsService
    {
        private ILogger logger;
        private DocumentsRepository _repo;

        public DocumentsService(AppConfig config, ILogger logger)
        {
            var ConnectionString = config.ConnectionStringNet;
            this._repo = new DocumentsRepository(ConnectionString, logger);
            this.logger = logger;
        }

        /// <summary>
        /// A description that matches more than one valid document is an error: the
        /// InconsistentDataException is caught by the same handler and surfaces as
        /// SIMServiceException. No match returns null.
        /// </summary>
        public SIMDocument FindDocumentByDescription(string description)
        {
            try
            {
                var documents = _repo.FindAllByDescription(description);

                if (documents.Count > 1)
                {
                    throw new InconsistentDataException("Resultado ambiguo. Existe más de un registro en la tabla DOC para ese documento.");
                }

                if (documents.Count == 0)
                {
                    return null;
                }

                return documents[0];
            }
            catch (Exception ex)
            {
                this.logger.LogError(ex, $"Problema buscando el documento '{description}'.");
                throw new SIMServiceException($"Problema buscando el documento '{description}'.", ex);
            }
        }

        /// <summary>
        /// Passes through the repository's result, which is null when no valid document has that
        /// code.
        /// </summary>
        public SIMDocument FindDocumentById(string bzId)
        {
            try
            {
                return _repo.FindById(bzId);
            }
            catch (Exception ex)
            {
                this.logger.LogError(ex, $"Problema buscando el documento '{bzId}'.");
                throw new SIMServiceException($"Problema buscando el documento '{bzId}'.", ex);
            }
        }
    }
}
