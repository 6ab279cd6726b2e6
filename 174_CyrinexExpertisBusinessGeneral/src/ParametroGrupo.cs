using System;
using System.Data;
using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// Groups of the application parameters (tbParametroGrupo: IDGrupoParametro, DescGrupoParametro,
    /// Abreviatura). A parameter names its group in IDGrupoParametro; the parameters screen lists
    /// them in its group column and the parameters query shows one tab per group.
    /// </summary>
    public class ParametroGrupo : BusinessHelper
    {
        private const string cnEntidad = "tbParametroGrupo";

        public ParametroGrupo() : base(cnEntidad)
        {
        }
    }
}
