using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The dated rates of a currency (tbHistoricoMoneda: IDMoneda, Fecha, CambioA, CambioB, and the
    /// Año and Mes of the date), which sp_DivisaCambio reads for a date; kept in 108's
    /// frmHistoricoMoneda and written by the import of the ECB's rates.
    /// </summary>
    public class HistoricoMoneda : BusinessHelper
    {
        private const string cnEntidad = "tbHistoricoMoneda";

        public HistoricoMoneda() : base(cnEntidad)
        {
        }
    }
}
