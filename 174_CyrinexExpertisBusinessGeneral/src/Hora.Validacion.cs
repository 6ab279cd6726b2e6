using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Business.General
{
    public partial class Hora
    {
        /// <summary>
        /// The row of an hour type (its description for the labour lines that name it); an hour type
        /// that does not exist is an error.
        /// </summary>
        [Task]
        public static DataTable ValidaHora(string IDHora, ServiceProvider services)
        {
            DataTable dt = new Hora().SelOnPrimaryKey(IDHora);
            if (dt == null || dt.Rows.Count == 0)
                ApplicationService.GenerateError("La Hora | no existe.", Global.Quoted(IDHora));
            return dt;
        }
    }
}
