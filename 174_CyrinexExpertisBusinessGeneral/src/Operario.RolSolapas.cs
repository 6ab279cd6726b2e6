using System;
using System.Collections.Generic;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    public partial class Operario
    {
        /// <summary>
        /// The employee file's tabs the session user's roles show (tbRHRolSolapaOperario: one row a
        /// role, IDGrupo, and a yes/no column named after each tab), the rows of the user's groups
        /// (xGroupUser). No row: the file keeps its tabs as designed (054 MntoFichaTrabajador.ConfigTab).
        /// </summary>
        [Task]
        public static DataTable PestañasRol(object data, ServiceProvider services)
        {
            DataTable grupos = AdminData.GetData("xGroupUser", new GuidFilterItem("IDUsuario", AdminData.GetSessionInfo().UserID), "IDGrupo", null, false, true);
            List<object> ids = new List<object>();
            foreach (DataRow dr in grupos.Rows) ids.Add(dr["IDGrupo"]);
            if (ids.Count == 0) return AdminData.GetData("tbRHRolSolapaOperario", new NoRowsFilterItem(), null, null, false, false);
            return AdminData.GetData("tbRHRolSolapaOperario", new InListFilterItem("IDGrupo", ids.ToArray(), FilterType.Guid), null, null, false, false);
        }
    }
}
