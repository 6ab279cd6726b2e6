/*
 * Contract for an action on one record of an entity, passed as a DataTable with the program id.
 */
using System;
using System.Data;

namespace Cyrinex.Expertis.Engine
{
    public interface IAction
    {
        void Execute(string entityName, Guid programID, DataTable record);
    }
}
