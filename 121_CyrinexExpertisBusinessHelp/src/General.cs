using System.Collections;
using System.Collections.Generic;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System.Data.SqlClient;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
namespace Cyrinex.Expertis.Business.Help
{
    /// <summary>
    /// Shared helper that hands system data objects to the manager service to be saved.
    /// </summary>
    internal static class General
    {
        /// <summary>
        /// Every object in the list is passed to the service in a single call, in list order.
        /// </summary>
        public static void SetData(IList<IDataObject> data)
        {
            ManagerService oService = new ManagerService();
            oService.SetSystemData(data);
        }

        /// <summary>
        /// The table's changed rows are written to the system database, the table's name naming
        /// the system table.
        /// </summary>
        public static void SetData(System.Data.DataTable data)
        {
            AdminData.SetSystemDbAsCurrentConnection();
            AdminData.SetData(data, false);
        }
    }
}
