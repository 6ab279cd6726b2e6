using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// Counters (tbMaestroContador): each gives document numbers. Its column Contador holds the next
    /// number to give; Texto is the prefix and Longitud the digits (zero padded) of a text number;
    /// Numerico counters give the bare number. tbEntidadContador says which counters an entity may
    /// use and which one is its default (Predeterminado).
    /// </summary>
    public partial class Contador : BusinessHelper
    {
        private const string cnEntidad = "tbMaestroContador";
        private const string cnEntidadContador = "tbEntidadContador";

        public Contador() : base(cnEntidad)
        {
        }

        #region Datos

        /// <summary>A row whose counter column (IDContador) and numbered field get the entity's default counter.</summary>
        [Serializable]
        public class DatosDefaultCounterValue
        {
            public DataRow row;
            public string EntityName;
            public string FieldName;
            /// <summary>Counter to use instead of the entity's default, when given.</summary>
            public string CounterID;

            public DatosDefaultCounterValue()
            {
            }

            public DatosDefaultCounterValue(DataRow row, string EntityName, string FieldName, string CounterID = null)
            {
                this.row = row;
                this.EntityName = EntityName;
                this.FieldName = FieldName;
                this.CounterID = CounterID;
            }
        }

        /// <summary>The entity's default counter and the number it would give now (not taken).</summary>
        [Serializable]
        public class DefaultCounter
        {
            public string CounterID;
            public string CounterValue;
        }

        /// <summary>A number taken from a counter whose row (DtCounter, already advanced) the caller saves.</summary>
        [Serializable]
        public class CounterTx
        {
            public string strCounterValue;
            public DataTable DtCounter;
        }

        /// <summary>
        /// A number to take for a row of TargetClass: the counter's next number, skipping those that
        /// TargetField already holds in the entity's table.
        /// </summary>
        [Serializable]
        public partial class DatosCounterValue
        {
            public string IDCounter;
            public BusinessHelper TargetClass;
            public string TargetField;
            public string DateField;
        }

        [Serializable]
        public class DatosFormatCounter
        {
            public bool Numerico;
            public string Contador;
            public int Longitud;
            public string Texto;

            public DatosFormatCounter(object Numerico, string Contador, object Longitud, string Texto)
            {
                this.Numerico = !(Numerico is DBNull) && Numerico != null && Convert.ToBoolean(Numerico);
                this.Contador = Contador;
                this.Longitud = (Longitud is DBNull || Longitud == null) ? 0 : Convert.ToInt32(Longitud);
                this.Texto = Texto;
            }
        }

        #endregion

        #region Formato y lectura

        [Task]
        public static string FormatCounter(DatosFormatCounter data, ServiceProvider services)
        {
            string numero = Convert.ToString(data.Contador ?? string.Empty).Trim();
            if (data.Numerico) return numero;
            if (data.Longitud > 0 && numero.Length < data.Longitud) numero = numero.PadLeft(data.Longitud, '0');
            return (data.Texto ?? string.Empty) + numero;
        }

        private static string FormatRow(DataRow counter, ServiceProvider services)
        {
            DatosFormatCounter f = new DatosFormatCounter(counter["Numerico"], Convert.ToString(NextNumber(counter)), counter["Longitud"], Convert.ToString(counter["Texto"]));
            return FormatCounter(f, services);
        }

        private static long NextNumber(DataRow counter)
        {
            object v = counter["Contador"];
            long n = (v is DBNull || v == null || Convert.ToString(v).Length == 0) ? 1 : Convert.ToInt64(v);
            return n < 1 ? 1 : n;
        }

        private static DataRow CounterRow(string IDContador)
        {
            if (string.IsNullOrEmpty(IDContador)) ApplicationService.GenerateError("No se ha indicado el contador.");
            DataTable dt = new Contador().SelOnPrimaryKey(IDContador);
            if (dt == null || dt.Rows.Count == 0) ApplicationService.GenerateError("El contador | no existe.", IDContador);
            return dt.Rows[0];
        }

        /// <summary>The counters of an entity (tbEntidadContador rows) with the number each would give now (ValorProvisional).</summary>
        [Task]
        public static DataTable CounterDt(string data, ServiceProvider services)
        {
            DataTable dt = new DataEngine().Filter(cnEntidadContador, new StringFilterItem("Entidad", data));
            if (!dt.Columns.Contains("ValorProvisional")) dt.Columns.Add("ValorProvisional", typeof(string));
            foreach (DataRow dr in dt.Rows)
            {
                DataTable c = new Contador().SelOnPrimaryKey(dr["IDContador"]);
                if (c != null && c.Rows.Count > 0) dr["ValorProvisional"] = FormatRow(c.Rows[0], services);
            }
            dt.AcceptChanges();
            return dt;
        }

        /// <summary>The entity's default counter (its tbEntidadContador row marked Predeterminado); no row when none.</summary>
        [Task]
        public static DataTable CounterDefault(string data, ServiceProvider services)
        {
            Filter f = new Filter();
            f.Add(new StringFilterItem("Entidad", data));
            f.Add(new BooleanFilterItem("Predeterminado", true));
            return new DataEngine().Filter(cnEntidadContador, f);
        }

        [Task]
        public static DefaultCounter GetDefaultCounterValue(string data, ServiceProvider services)
        {
            DefaultCounter dc = new DefaultCounter();
            DataTable dt = CounterDefault(data, services);
            if (dt != null && dt.Rows.Count > 0)
            {
                dc.CounterID = Convert.ToString(dt.Rows[0]["IDContador"]);
                DataTable c = new Contador().SelOnPrimaryKey(dc.CounterID);
                if (c != null && c.Rows.Count > 0) dc.CounterValue = FormatRow(c.Rows[0], services);
            }
            return dc;
        }

        /// <summary>
        /// Puts in the row the counter (the one given, else the entity's default) and, in the
        /// numbered field, the number it would give now, as a preview: the number is taken on saving.
        /// </summary>
        [Task]
        public static void LoadDefaultCounterValue(DatosDefaultCounterValue data, ServiceProvider services)
        {
            string id = data.CounterID;
            string valor = null;
            if (string.IsNullOrEmpty(id))
            {
                DefaultCounter dc = GetDefaultCounterValue(data.EntityName, services);
                id = dc.CounterID;
                valor = dc.CounterValue;
            }
            else
            {
                DataTable c = new Contador().SelOnPrimaryKey(id);
                if (c != null && c.Rows.Count > 0) valor = FormatRow(c.Rows[0], services);
            }
            if (string.IsNullOrEmpty(id)) return;
            if (data.row.Table.Columns.Contains("IDContador")) data.row["IDContador"] = id;
            if (!string.IsNullOrEmpty(data.FieldName) && data.row.Table.Columns.Contains(data.FieldName) && valor != null)
                data.row[data.FieldName] = valor;
        }

        #endregion

        #region Tomar números

        /// <summary>Takes the counter's next number: advances it and returns the row, unsaved, for the caller's transaction.</summary>
        [Task]
        public static CounterTx CounterValueTx(string data, ServiceProvider services)
        {
            DataRow counter = CounterRow(data);
            CounterTx tx = new CounterTx();
            tx.strCounterValue = FormatRow(counter, services);
            counter["Contador"] = NextNumber(counter) + 1;
            tx.DtCounter = counter.Table;
            return tx;
        }

        /// <summary>Takes the counter's next number and saves the counter.</summary>
        [Task]
        public static string CounterValueID(string data, ServiceProvider services)
        {
            CounterTx tx = CounterValueTx(data, services);
            BusinessHelper.UpdateTable(typeof(Contador).Name, tx.DtCounter);
            return tx.strCounterValue;
        }

        /// <summary>
        /// Takes numbers from the counter until one is not yet used in TargetField of the target
        /// entity (numbers typed by hand may already stand there) and saves the counter.
        /// </summary>
        [Task]
        public static string CounterValue(DatosCounterValue data, ServiceProvider services)
        {
            DataRow counter = CounterRow(data.IDCounter);
            string valor;
            while (true)
            {
                valor = FormatRow(counter, services);
                counter["Contador"] = NextNumber(counter) + 1;
                if (data.TargetClass == null || string.IsNullOrEmpty(data.TargetField)) break;
                DataTable used = data.TargetClass.Filter(new StringFilterItem(data.TargetField, valor));
                if (used == null || used.Rows.Count == 0) break;
            }
            BusinessHelper.UpdateTable(typeof(Contador).Name, counter.Table);
            return valor;
        }

        #endregion
    }
}
