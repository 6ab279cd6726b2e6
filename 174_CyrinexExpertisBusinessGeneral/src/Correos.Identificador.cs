using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    public partial class Correos
    {
        protected override void RegisterUpdateTasks(Process updateProcess)
        {
            base.RegisterUpdateTasks(updateProcess);
            updateProcess.AddTask<DataRow>(AsignarIdentificador);
        }

        /// <summary>A new account (029's mail accounts screen, where the key is not shown) takes the next number as its key.</summary>
        [Task]
        public static void AsignarIdentificador(DataRow data, ServiceProvider services)
        {
            if (data.RowState == DataRowState.Added && data.IsNull("IDCorreo"))
                data["IDCorreo"] = AdminData.GetAutoNumeric();
        }
    }
}
