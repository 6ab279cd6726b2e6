using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// An operator's working calendar (tbCalendarioOperario): one row per operator and date, with
    /// the kind of day (TipoDia) and the shift worked that day (IDTipoTurno); keyed by IDOperario
    /// and Fecha. Attendance reads the shift of each day from it.
    /// </summary>
    public class CalendarioOperario : BusinessHelper
    {
        private const string cnEntidad = "tbCalendarioOperario";

        public CalendarioOperario() : base(cnEntidad)
        {
        }
    }
}
