/*
 * Business object for the country master that adds one validation task after the base ones. The
 * task requires a code and a description and rejects a new row whose code already exists.
 */
using System;
using System.Data;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>Country master (tbMaestroPais).</summary>
    public class Pais : BusinessHelper
    {
        private const string cnEntidad = "tbMaestroPais";

        public Pais() : base(cnEntidad)
        {
        }

        protected override void RegisterValidateTasks(Process validateProcess)
        {
            base.RegisterValidateTasks(validateProcess);
            validateProcess.AddTask<DataRow>(ValidarDatosObligatorios);
        }

        [Task]
        public static void ValidarDatosObligatorios(DataRow data, ServiceProvider services)
        {
            // DBNull reads as an empty string through Convert.ToString, so a null code fails like
            // a blank one.
            if (Convert.ToString(data["IDPais"]).Trim().Length == 0)
                ApplicationService.GenerateError("El País es un dato obligatorio.");
            if (Convert.ToString(data["DescPais"]).Trim().Length == 0)
                ApplicationService.GenerateError("La Descripción es un dato obligatorio.");
            // Only Added rows are checked for duplicates; an edited row would otherwise match its
            // own key.
            if (data.RowState == DataRowState.Added)
            {
                DataTable dt = new Pais().SelOnPrimaryKey(data["IDPais"]);
                if (dt != null && dt.Rows.Count > 0)
                    ApplicationService.GenerateError("El País | ya existe.", Convert.ToString(data["IDPais"]));
            }
        }
    }
}
