using System;
using System.Data;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>Data of the system database that the business rules and the screens list.</summary>
    public partial class DatosSistema
    {
        /// <summary>
        /// The names of the program's enumerations (xEnumerate.NombEnum, once each, in name order):
        /// the values a question of type enumeration may name.
        /// </summary>
        [Task]
        public static DataTable GetEnumerados(object data, ServiceProvider services)
        {
            return AdminData.GetData("SELECT DISTINCT NombEnum FROM xEnumerate ORDER BY NombEnum", false, true);
        }
    }
}
