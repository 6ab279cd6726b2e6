using System.Data;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The company's preferences on GAIA Net Exchange (tbGAIAPreferencias, entity GAIAPreferencias,
    /// one row): the certificate, and the mail that announces a document sent through the platform
    /// (its sender, subject, body, reminders and mail server), which 029's GAIA screens register with
    /// the platform and put in each document's manifest.
    /// </summary>
    public class GAIAPreferencias : BusinessHelper
    {
        public GAIAPreferencias() : base("tbGAIAPreferencias")
        {
        }

        protected override void RegisterUpdateTasks(Process updateProcess)
        {
            base.RegisterUpdateTasks(updateProcess);
            updateProcess.AddTask<DataRow>(AsignarIdentificador);
        }

        /// <summary>The preferences saved the first time take the next number as their key.</summary>
        [Task]
        public static void AsignarIdentificador(DataRow data, ServiceProvider services)
        {
            if (data.RowState == DataRowState.Added && data.IsNull("IDPreferencia"))
                data["IDPreferencia"] = AdminData.GetAutoNumeric();
        }
    }
}
