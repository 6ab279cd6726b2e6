using System;
using System.Data;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    public partial class DatosSistema
    {
        /// <summary>
        /// The program's entities (xEntity: Entidad, its table and class), in name order: the
        /// entities a parameter of type entity may name.
        /// </summary>
        [Task]
        public static DataTable GetEntitys(object data, ServiceProvider services)
        {
            return AdminData.GetData("SELECT Entidad, Tabla, Clase FROM xEntity ORDER BY Entidad", false, true);
        }
    }
}
