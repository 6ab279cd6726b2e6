using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The time spans of a shift type (tbTipoTurnoLinea): each line runs from Inicio to Fin (times
    /// of the day) and lasts Duracion hours; a shift whose last line ends past midnight crosses the
    /// day.
    /// </summary>
    public class TipoTurnoLinea : BusinessHelper
    {
        private const string cnEntidad = "tbTipoTurnoLinea";

        public TipoTurnoLinea() : base(cnEntidad)
        {
        }
    }
}
