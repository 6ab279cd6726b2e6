using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The shift types (tbTipoTurno: a description and the colour a calendar paints its days with);
    /// their time spans are TipoTurnoLinea's rows. The company and centre calendar screens (022, 158)
    /// read them as the shifts a day can take.
    /// </summary>
    public class TipoTurno : BusinessHelper
    {
        private const string cnEntidad = "tbTipoTurno";

        public TipoTurno() : base(cnEntidad)
        {
        }
    }
}
