using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>Hour types of the labour (normal, extra, night...), the rows a category's hourly prices (HoraCategoria) are given for (tbMaestroHora).</summary>
    public partial class Hora : BusinessHelper
    {
        private const string cnEntidad = "tbMaestroHora";

        public Hora() : base(cnEntidad)
        {
        }
    }
}
