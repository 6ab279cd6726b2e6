using System;
using System.Collections.Generic;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    public partial class DatosSistema
    {
        /// <summary>
        /// The program's users (xUser: IDUsuario, CUsuario) who work in the session's data
        /// database: those whose own database it is and those given it (xUserDb), narrowed by the
        /// filter given (an empty filter asks for all of them), by user name. The screens link
        /// an operator or a salesperson to one of them.
        /// </summary>
        [Task]
        public static DataTable DevuelveUsuariosBD(Filter data, ServiceProvider services)
        {
            Guid db = AdminData.GetSessionInfo().DataBase.DataBaseID;
            List<object> ids = new List<object>();
            DataTable dtDb = AdminData.GetData("xUserDb", new GuidFilterItem("IDBaseDatos", db), "IdUsuario", null, false, true);
            foreach (DataRow dr in dtDb.Rows) ids.Add(dr["IdUsuario"]);

            Filter deLaBaseDatos = new Filter(FilterUnionOperator.Or);
            deLaBaseDatos.Add(new GuidFilterItem("IDBaseDatos", db));
            if (ids.Count > 0) deLaBaseDatos.Add(new InListFilterItem("IDUsuario", ids.ToArray(), FilterType.Guid));

            Filter f = new Filter();
            f.Add(deLaBaseDatos);
            if (data != null && data.Count > 0) f.Add(data);
            return AdminData.GetData("xUser", f, "IDUsuario, CUsuario", "CUsuario", false, true);
        }
    }
}
