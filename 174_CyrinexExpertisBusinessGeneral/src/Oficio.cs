using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>Trades of the operators (tbMaestroOperario.IDOficio), the labour lines' trade (tbMaestroOficio).</summary>
    public partial class Oficio : BusinessHelper
    {
        private const string cnEntidad = "tbMaestroOficio";

        public Oficio() : base(cnEntidad)
        {
        }
    }
}
