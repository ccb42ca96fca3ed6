/*
 * Reads regime configuration and bulk lines from the database; both go through repositories built
 * with the same connection string, and any failure is logged and rethrown as SIMServiceException.
 */
using KitWindowManager.Config;
using KitWindowManager.Models;
using System;
using System.Collections.Generic;

namespace KitWindowManager.Services
{
    public class BulksService
    {
        private ILogger logger;
        private RegimeConfigsRepository regimeConfigs;
        private BulksRepository bulks;

        public BulksService(AppConfig config, ILogger logger)
        {
            var ConnectionString = config.ConnectionStringNet;
            this.regimeConfigs = new RegimeConfigsRepository(ConnectionString, logger);
            this.bulks = new BulksRepository(ConnectionString, logger);
            this.logger = logger;
        }

        /// <summary>
        /// A regime with no configuration row counts as an error, not as false: the
        /// ArgumentNullException thrown inside the try is caught and rethrown as
        /// SIMServiceException like any other failure.
        /// </summary>
        public bool RegimeHasOutputStorage(string regime)
        {
            try
            {
                RegimeConfig regimeConfig = this.regimeConfigs.FindById(regime);

                if (regimeConfig == null)
                {
                    throw new ArgumentNullException("Régimen", $"No hay configuración informada para '{regime}'");
                }

                return regimeConfig.IsOutputStorageType;
            }
            catch (Exception ex)
            {
                this.logger.LogError(ex, $"Determinando si la destinación '{regime}' tiene depósito de almacenamiento de salida");
                throw new SIMServiceException($"Determinando si la destinación '{regime}' tiene depósito de almacenamiento de salida", ex);
            }
        }

        /// <summary>
        /// Returns whatever the repository yields for the draft.
        /// </summary>
        public List<DraftBulk> GetBulksLinesFor(string draftId)
        {
            try
            {
                return this.bulks.FindAll(draftId);
            }
            catch (Exception ex)
            {
                this.logger.LogError(ex, $"Obteniendo las lineas de bultos para '{draftId}'");
                throw new SIMServiceException($"Obteniendo las lineas de bultos para '{draftId}'", ex);
            }
        }
    }
}
