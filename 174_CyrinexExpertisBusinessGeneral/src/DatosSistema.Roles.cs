using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    public partial class DatosSistema
    {
        /// <summary>
        /// The system's roles (the user groups of xGroup: IDGrupo, DescGrupo), by name. The
        /// employee file's tab permissions (054 CIPermisosSolapasOp) give each role its tabs.
        /// </summary>
        [Task]
        public static DataTable GetRolesSistema(object data, ServiceProvider services)
        {
            return AdminData.GetData("xGroup", (IFilter)null, "IDGrupo, DescGrupo", "DescGrupo", false, true);
        }
    }
}
