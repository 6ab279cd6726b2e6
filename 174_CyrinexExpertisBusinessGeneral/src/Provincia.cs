using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// Provinces of a country (tbMaestroProvincia: IDPais, IDProvincia, DescProvincia), kept in
    /// 114's MntoPoblacionProvincia below their country; the towns (Poblacion) hang from them.
    /// </summary>
    public class Provincia : BusinessHelper
    {
        private const string cnEntidad = "tbMaestroProvincia";

        public Provincia() : base(cnEntidad)
        {
        }
    }
}
