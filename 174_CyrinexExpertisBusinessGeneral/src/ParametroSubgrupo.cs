using System;
using System.Data;
using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// Subgroups of a parameter group (tbParametroSubgrupo: IDSubgrupoParametro, IDGrupoParametro,
    /// DescSubgrupoParametro), kept in the group screen's grid; a parameter names one of its
    /// group's subgroups in IDSubgrupoParametro.
    /// </summary>
    public class ParametroSubgrupo : BusinessHelper
    {
        private const string cnEntidad = "tbParametroSubgrupo";

        public ParametroSubgrupo() : base(cnEntidad)
        {
        }
    }
}
