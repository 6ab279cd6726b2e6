using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// Tasks shared by the business processes: transactions, saving and deleting rows and
    /// documents inside update/delete processes, and margin calculations.
    /// </summary>
    public partial class Comunes
    {
        #region Transacciones

        [Task]
        public static void BeginTransaction(object data, ServiceProvider services)
        {
            AdminData.BeginTx();
        }

        /// <summary>Commits; data = True forces the commit of the outermost transaction.</summary>
        [Task]
        public static void CommitTransaction(bool data, ServiceProvider services)
        {
            AdminData.CommitTx(data);
        }

        [Task]
        public static void RollbackTransaction(bool data, ServiceProvider services)
        {
            AdminData.RollBackTx(data);
        }

        /// <summary>Schema that owns the database objects, for SQL that calls its functions.</summary>
        [Task]
        public static string GetEsquemaBD(object data, ServiceProvider services)
        {
            DataTable dt = AdminData.GetData("SELECT SCHEMA_NAME() AS Esquema", false);
            return (dt != null && dt.Rows.Count > 0) ? Convert.ToString(dt.Rows[0][0]) : string.Empty;
        }

        #endregion

        #region Grabación

        /// <summary>Saves the row through the engine.</summary>
        [Task]
        public static void UpdateEntityRow(DataRow data, ServiceProvider services)
        {
            if (data == null || data.RowState == DataRowState.Unchanged || data.RowState == DataRowState.Detached) return;
            // A copy of the row is saved (saving accepts its changes), so the row keeps its state and
            // original values for the tasks after the save; BusinessHelper.Update accepts it at the end.
            DataTable copy = data.Table.Clone();
            copy.ImportRow(data);
            BusinessHelper.UpdateTable(copy);
            foreach (DataColumn column in copy.Columns)
            {
                if (!column.ReadOnly && string.IsNullOrEmpty(column.Expression) && !Equals(data[column.ColumnName], copy.Rows[0][column]))
                    data[column.ColumnName] = copy.Rows[0][column];
            }
        }

        [Task]
        public static void UpdateEntityDataTable(DataTable data, ServiceProvider services)
        {
            BusinessHelper.UpdateTable(data);
        }

        /// <summary>Saves every table of a document.</summary>
        [Task]
        public static void UpdateDocument(Document data, ServiceProvider services)
        {
            data.SetData();
        }

        /// <summary>Leaves the row (or every table of a document) with no pending changes, once saved.</summary>
        [Task]
        public static void MarcarComoActualizado(object data, ServiceProvider services)
        {
            // Tells BusinessHelper.Update that the process saved the data itself, so the package
            // is not saved again by default (a package-mode process may pass any object here).
            UpdateProcessContext context = null;
            if (services != null && services.TryGetValue<UpdateProcessContext>(out context)) context.Updated = true;
            if (data is DataRow)
            {
                // Inside an update the engine accepts the row when the process ends, so the tasks
                // after this one still see what changed.
                DataRow row = (DataRow)data;
                if (context == null && row.RowState != DataRowState.Detached) row.AcceptChanges();
            }
            else if (data is Document)
            {
                Document doc = (Document)data;
                foreach (string key in doc.Keys)
                {
                    if (doc[key] != null) doc[key].AcceptChanges();
                }
            }
            else if (data is DataTable)
            {
                ((DataTable)data).AcceptChanges();
            }
        }

        /// <summary>Deletes the row from its table in the database.</summary>
        [Task]
        public static void DeleteEntityRow(DataRow data, ServiceProvider services)
        {
            AdminData.DeleteData(data.Table.TableName, data);
        }

        /// <summary>Takes a deleted row out of its table, so nothing saves it again.</summary>
        [Task]
        public static void MarcarComoEliminado(DataRow data, ServiceProvider services)
        {
            // Inside a delete process it tells BusinessHelper.Delete that the process deleted the row
            // itself, so the row is not deleted again; the row stays readable for the tasks after it.
            DeleteProcessContext context = null;
            if (services != null && services.TryGetValue<DeleteProcessContext>(out context))
            {
                context.Deleted = true;
                return;
            }
            if (data.RowState == DataRowState.Detached) return;
            if (data.RowState != DataRowState.Deleted) data.Delete();
            data.AcceptChanges();
        }

        #endregion

        #region Márgenes

        /// <summary>Sale and cost amounts whose margin is wanted.</summary>
        [Serializable]
        public class DatosCalculoMargen
        {
            public double Venta;
            public double Coste;

            public DatosCalculoMargen()
            {
            }

            public DatosCalculoMargen(double Venta, double Coste)
            {
                this.Venta = Venta;
                this.Coste = Coste;
            }
        }

        /// <summary>
        /// Margin in percent: on the sale price when the parameter MargenBruto is set
        /// ((Venta - Coste) / Venta), else on the cost ((Venta - Coste) / Coste). 0 when the base is 0.
        /// </summary>
        [Task]
        public static double CalcularMargen(DatosCalculoMargen data, ServiceProvider services)
        {
            bool bruto = services.GetService<ParametroGeneral>().MargenBruto;
            double baseImporte = bruto ? data.Venta : data.Coste;
            if (baseImporte == 0) return 0;
            return (data.Venta - data.Coste) / baseImporte * 100;
        }

        [Serializable]
        public class DatosValidarMargen
        {
            public double Margen;
            public double Coste;

            public DatosValidarMargen()
            {
            }

            public DatosValidarMargen(double Margen, double Coste)
            {
                this.Margen = Margen;
                this.Coste = Coste;
            }
        }

        /// <summary>A margin on the sale price must stay below 100%; no margin may be lower than -100%.</summary>
        [Task]
        public static void ValidarMargen(DatosValidarMargen data, ServiceProvider services)
        {
            bool bruto = services.GetService<ParametroGeneral>().MargenBruto;
            if (bruto && data.Margen >= 100)
                ApplicationService.GenerateError("El margen debe ser menor que el 100%.");
            if (data.Margen < -100)
                ApplicationService.GenerateError("El margen no puede ser menor que el -100%.");
        }

        /// <summary>Cost and margin from which the sale amount is worked out (Venta); Cancel when it cannot be.</summary>
        [Serializable]
        public class datosAplicarMargen
        {
            public double Coste;
            public double Margen;
            public double Venta;
            public bool Cancel;

            public datosAplicarMargen()
            {
            }

            public datosAplicarMargen(double Coste, double Margen)
            {
                this.Coste = Coste;
                this.Margen = Margen;
            }
        }

        /// <summary>The sale amount that gives the margin: Coste / (1 - M/100) on the sale price, Coste * (1 + M/100) on cost.</summary>
        [Task]
        public static void AplicarMargen(datosAplicarMargen data, ServiceProvider services)
        {
            bool bruto = services.GetService<ParametroGeneral>().MargenBruto;
            if (bruto)
            {
                if (data.Margen >= 100)
                {
                    data.Cancel = true;
                    return;
                }
                data.Venta = data.Coste / (1 - data.Margen / 100);
            }
            else
            {
                data.Venta = data.Coste * (1 + data.Margen / 100);
            }
            data.Cancel = false;
        }

        #endregion
    }
}
