using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The mail accounts (tbMaestroCorreos, entity Correos): each row is the account of a user
    /// (Usuario) or of an entity whose documents are mailed (Entidad).
    /// </summary>
    public partial class Correos : BusinessHelper
    {
        private const string cnEntidad = "tbMaestroCorreos";

        public Correos() : base(cnEntidad)
        {
        }

        /// <summary>Whose account is asked for: the entity whose records are mailed and the user who sends them.</summary>
        [Serializable]
        public class DataCorreos
        {
            public string Entidad;
            public Guid IDUsuario;

            public DataCorreos(string Entidad, Guid IDUsuario)
            {
                this.Entidad = Entidad;
                this.IDUsuario = IDUsuario;
            }
        }

        /// <summary>
        /// The account to send with: the user's own account, else the entity's; with neither an
        /// empty one (the user types the server's data then).
        /// </summary>
        [Task]
        public static SmtpServerInfo LoadSmtpServerInfo(DataCorreos data, ServiceProvider services)
        {
            Correos bo = new Correos();
            DataTable dt = bo.Filter(new GuidFilterItem("Usuario", data.IDUsuario));
            if (dt.Rows.Count == 0 && !string.IsNullOrEmpty(data.Entidad))
                dt = bo.Filter(new StringFilterItem("Entidad", data.Entidad));

            SmtpServerInfo info = new SmtpServerInfo();
            if (dt.Rows.Count > 0)
            {
                DataRow dr = dt.Rows[0];
                info.SmtpServerName = Convert.ToString(dr["SmtpServer"]);
                info.SmtpServerPort = dr.IsNull("PortServer") ? (int?)null : Convert.ToInt32(dr["PortServer"]);
                info.UseSSL = dr.IsNull("UseSSL") ? (bool?)null : Convert.ToBoolean(dr["UseSSL"]);
                info.UserMail = Convert.ToString(dr["Correo"]);
                info.UserName = Convert.ToString(dr["UserName"]);
                info.Asunto = Convert.ToString(dr["Asunto"]);
                info.Cuerpo = Convert.ToString(dr["Cuerpo"]);
            }
            return info;
        }
    }
}
