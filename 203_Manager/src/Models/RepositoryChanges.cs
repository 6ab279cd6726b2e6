using Cyrinex.Expertis.Engine.BE;

namespace Manager.Models
{
    /// <summary>
    /// Saving the console's work: every change kept in the ModelRepository (new, changed and
    /// deleted system data objects) goes to the system database in one call of the engine's
    /// ManagerService, which orders them, applies its rules and commits them in one transaction;
    /// after it the repository takes them as saved.
    /// </summary>
    internal static class RepositoryChanges
    {
        public static bool Pending
        {
            get { return ModelRepository.IsAnyChangePending(); }
        }

        public static void Save()
        {
            ManagerService service = new ManagerService();
            service.SetSystemData(ModelRepository.GetChanges());
            ModelRepository.AcceptChanges();
        }
    }
}
