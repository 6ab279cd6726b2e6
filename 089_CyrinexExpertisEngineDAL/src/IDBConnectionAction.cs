using System.Data.Common;

namespace Cyrinex.Expertis.Engine.DAL
{
    /// <summary>
    /// Specifies how actions are executed on a database.
    /// </summary>
    public interface IDBConnectionAction
    {
        // Executes the action on the specified connection with the provided TokenInfo session
        void ExecuteAction(DbConnection connection, TokenInfo info);
    }
}
