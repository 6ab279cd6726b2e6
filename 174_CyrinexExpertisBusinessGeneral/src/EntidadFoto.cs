using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The record a photo belongs to: the entity's name (Entidad, e.g. "Recurso", "Centro",
    /// "TipoArticulo") and the record's key written as text (Clave).
    /// </summary>
    [Serializable]
    public class EntidadFotoInfo
    {
        public string Entidad;
        public string Clave;

        public EntidadFotoInfo()
        {
        }

        public EntidadFotoInfo(string Entidad, string Clave)
        {
            this.Entidad = Entidad;
            this.Clave = Clave;
        }
    }

    /// <summary>
    /// Photos of the records of any entity (tbEntidadFoto): each row holds one image (Foto) of the
    /// record named by Entidad and Clave; Predeterminado marks the one shown for the record.
    /// Rows are keyed by a Guid (IDEntidadFoto) given when a new row is saved without one.
    /// </summary>
    public class EntidadFoto : BusinessHelper
    {
        private const string cnEntidad = "tbEntidadFoto";

        public EntidadFoto() : base(cnEntidad)
        {
        }

        protected override void RegisterUpdateTasks(Process updateProcess)
        {
            base.RegisterUpdateTasks(updateProcess);
            updateProcess.AddTask<DataRow>(AsignarIdentificador);
        }

        [Task]
        public static void AsignarIdentificador(DataRow data, ServiceProvider services)
        {
            if (data.RowState == DataRowState.Added && (data["IDEntidadFoto"] == DBNull.Value || data["IDEntidadFoto"] == null))
                data["IDEntidadFoto"] = Guid.NewGuid();
        }

        /// <summary>
        /// The photos of a record, the default one first; an empty table when it has none.
        /// </summary>
        [Task]
        public static DataTable ObtenerFotosEntidad(EntidadFotoInfo data, ServiceProvider services)
        {
            Filter f = new Filter();
            f.Add(new StringFilterItem("Entidad", FilterOperator.Equal, data.Entidad));
            f.Add(new StringFilterItem("Clave", FilterOperator.Equal, data.Clave));
            return new EntidadFoto().Filter(f, "Predeterminado DESC, FechaCreacionAudi");
        }
    }
}
