using System.Data;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The folders where the files downloaded from GAIA Net Exchange go, by kind of file
    /// (tbGAIADirectorios, entity GAIADirectorios: 029's GrdDirectoriesGAIA keeps them, its GAIA
    /// query and clsDescargarQ43 download into them).
    /// </summary>
    public class GAIADirectorios : BusinessHelper
    {
        public GAIADirectorios() : base("tbGAIADirectorios")
        {
        }

        protected override void RegisterUpdateTasks(Process updateProcess)
        {
            base.RegisterUpdateTasks(updateProcess);
            updateProcess.AddTask<DataRow>(AsignarIdentificador);
        }

        /// <summary>A new folder (its key is not shown) takes the next number as its key.</summary>
        [Task]
        public static void AsignarIdentificador(DataRow data, ServiceProvider services)
        {
            if (data.RowState == DataRowState.Added && data.IsNull("IDDirectorio"))
                data["IDDirectorio"] = AdminData.GetAutoNumeric();
        }
    }
}
