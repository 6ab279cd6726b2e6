/*
 * Declares four process types, generic over TEntity, whose RegisterTasks adds nothing, so Run
 * hands back the input unchanged. Three take a DataRow through Process<DataRow>; the fourth takes
 * any object.
 */
using System.Data;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    public class DeleteProcess<TEntity> : Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process<System.Data.DataRow>
    {
        public override void RegisterTasks()
        {
        }
    }
    
    public class UpdateProcess<TEntity> : Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process
    {
        public override void RegisterTasks()
        {
        }
    }

    public class ValidateProcess<TEntity> : Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process<System.Data.DataRow>
    {
        public override void RegisterTasks()
        {
        }
    }

    public class AddnewProcess<TEntity> : Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process<System.Data.DataRow>
    {
        public override void RegisterTasks()
        {
        }
    }

}
