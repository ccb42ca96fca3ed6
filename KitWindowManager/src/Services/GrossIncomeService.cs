/*
 * Looks up tax data for a draft through GrossIncomeRepository and passes its result back
 * unchanged. Failures are logged with the draft id and rethrown as SIMServiceException.
 */
using KitWindowManager.Config;
using KitWindowManager.Models;
using System;
using System.Data.SqlClient;

namespace KitWindowManager.Services
{
    public class GrossIncomeService
    {
        ILogger logger;
        GrossIncomeRepository _repo;

        public GrossIncomeService(AppConfig config, ILogger logger)
        {
            // The repository gets the same connection string and logger that this service
            // receives.
            _repo = new GrossIncomeRepository(config.ConnectionStringNet, logger);
            this.logger = logger;
        }
        public GrossIncome FindGrossIncomeFor(string draftId)
        {
            try
            {
                return this._repo.FindById(draftId);
            }
            catch (Exception exc)
            {
                logger.LogError(exc, "Buscando datos de Ingresos Brutos para '" + draftId + "'.");
                throw new SIMServiceException("Buscando datos de Ingresos Brutos para '" + draftId + "'.", exc);
            }
        }
    }
}
