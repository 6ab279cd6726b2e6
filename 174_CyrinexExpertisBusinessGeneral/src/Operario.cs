/*
 * Business object for the operator master, plus tasks that find the operator linked to the
 * session's user. ObtenerOperarioUsuario filters operators whose IDUsuario equals the session's
 * UserID. The ID and description tasks each call it, so each one runs the query again.
 */
using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>Operators (tbMaestroOperario); an operator may stand for a user of the program (IDUsuario).</summary>
    public partial class Operario : BusinessHelper
    {
        private const string cnEntidad = "tbMaestroOperario";

        public Operario() : base(cnEntidad)
        {
        }

        [Serializable]
        public class DatosOperario
        {
            public string IDOperario;
            public string DescOperario;
        }

        /// <summary>The operator of the session's user; IDOperario and DescOperario stay null when the user has none.</summary>
        [Task]
        public static DatosOperario ObtenerOperarioUsuario(object data, ServiceProvider services)
        {
            DatosOperario op = new DatosOperario();
            // If several operators carry the same user, the first returned row is used.
            DataTable dt = new Operario().Filter(new GuidFilterItem("IDUsuario", AdminData.GetSessionInfo().UserID));
            if (dt != null && dt.Rows.Count > 0)
            {
                op.IDOperario = Convert.ToString(dt.Rows[0]["IDOperario"]);
                op.DescOperario = Convert.ToString(dt.Rows[0]["DescOperario"]);
            }
            return op;
        }

        [Task]
        public static string ObtenerIDOperarioUsuario(object data, ServiceProvider services)
        {
            // Returns null when the session user has no operator, because the fields are never set
            // in that case.
            return ObtenerOperarioUsuario(data, services).IDOperario;
        }

        [Task]
        public static string ObtenerDescOperarioUsuario(object data, ServiceProvider services)
        {
            return ObtenerOperarioUsuario(data, services).DescOperario;
        }
    }
}
