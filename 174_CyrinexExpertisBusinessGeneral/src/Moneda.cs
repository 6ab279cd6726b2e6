/*
 * Maintains the currency master through BusinessHelper and turns its rows into MonedaInfo objects.
 * Internal currencies A and B are located by the codes Parametro reads from MONINTA and MONINTB
 * and loaded by primary key in LeerMoneda. AplicarCambio then overwrites CambioA and CambioB in
 * the row with the rates sp_DivisaCambio returns for a real date. ObtenerMonedas lays both
 * internal currencies side by side in one row. Missing data is handled two ways: LeerMoneda
 * reports it through GenerateError, while ObtenerMoneda returns null.
 */
using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// Currency master (tbMaestroMoneda). The company works with two currencies: A, the internal
    /// one (parameter MONINTA) and B, the second one (parameter MONINTB). Dated rates come from
    /// sp_DivisaCambio, like MonedaEntityInfo.
    /// </summary>
    public partial class Moneda : BusinessHelper
    {
        private const string cnEntidad = "tbMaestroMoneda";

        public Moneda() : base(cnEntidad)
        {
        }

        /// <summary>
        /// Request for ObtenerMoneda; leaving Fecha at its default value asks for the stored rates
        /// rather than a dated lookup.
        /// </summary>
        [Serializable]
        public class DatosObtenerMoneda
        {
            public string IDMoneda;
            public DateTime Fecha;

            public DatosObtenerMoneda()
            {
            }

            public DatosObtenerMoneda(string IDMoneda, DateTime Fecha)
            {
                this.IDMoneda = IDMoneda;
                this.Fecha = Fecha;
            }
        }

        /// <summary>
        /// The base tasks are registered first, so the mandatory-data check runs after them in the
        /// same validation process.
        /// </summary>
        protected override void RegisterValidateTasks(Process validateProcess)
        {
            base.RegisterValidateTasks(validateProcess);
            validateProcess.AddTask<DataRow>(ValidarDatosObligatorios);
        }

        /// <summary>
        /// Convert.ToString turns DBNull into an empty string, so a null code or description fails
        /// the same way as blank text such as "  ".
        /// </summary>
        [Task]
        public static void ValidarDatosObligatorios(DataRow data, ServiceProvider services)
        {
            if (Convert.ToString(data["IDMoneda"]).Trim().Length == 0)
                ApplicationService.GenerateError("La Moneda es un dato obligatorio.");
            if (Convert.ToString(data["DescMoneda"]).Trim().Length == 0)
                ApplicationService.GenerateError("La Descripción es un dato obligatorio.");
            // The duplicate lookup runs only for Added rows, because a modified row would find
            // itself by its own key.
            if (data.RowState == DataRowState.Added)
            {
                DataTable dt = new Moneda().SelOnPrimaryKey(data["IDMoneda"]);
                if (dt != null && dt.Rows.Count > 0)
                    ApplicationService.GenerateError("La Moneda | ya existe.", Convert.ToString(data["IDMoneda"]));
            }
        }

        /// <summary>Internal currency A, with the rates of the given date (no date: the stored rates).</summary>
        [Task]
        public static MonedaInfo MonedaA(DateTime fecha, ServiceProvider services)
        {
            return LeerMoneda(new Parametro().MonedaInternaA(), fecha);
        }

        /// <summary>Internal currency B, with the rates of the given date (no date: the stored rates).</summary>
        [Task]
        public static MonedaInfo MonedaB(DateTime fecha, ServiceProvider services)
        {
            return LeerMoneda(new Parametro().MonedaInternaB(), fecha);
        }

        /// <summary>The given currency with its rates at the given date; null when it does not exist.</summary>
        [Task]
        public static MonedaInfo ObtenerMoneda(DatosObtenerMoneda data, ServiceProvider services)
        {
            // Unlike LeerMoneda, a null request, an empty code or an unknown currency gives null
            // instead of an error.
            if (data == null || string.IsNullOrEmpty(data.IDMoneda)) return null;
            DataTable dt = new Moneda().SelOnPrimaryKey(data.IDMoneda);
            if (dt == null || dt.Rows.Count == 0) return null;
            // AplicarCambio edits the fetched row in place before MonedaInfo reads it; with Fecha
            // left at default, the row keeps the rates stored in tbMaestroMoneda.
            return new MonedaInfo(AplicarCambio(dt.Rows[0], data.Fecha));
        }

        [Task]
        public static DataTable ObtenerMonedaA(object data, ServiceProvider services)
        {
            return new Moneda().SelOnPrimaryKey(new Parametro().MonedaInternaA());
        }

        [Task]
        public static DataTable ObtenerMonedaB(object data, ServiceProvider services)
        {
            return new Moneda().SelOnPrimaryKey(new Parametro().MonedaInternaB());
        }

        /// <summary>
        /// One row describing both internal currencies: IDMonedaA/B, MonedaA/B (description),
        /// AbreviaturaA/B, NDecimalesImpA/B, NDecimalesPrecA/B, CambioA/B.
        /// </summary>
        [Task]
        public static DataTable ObtenerMonedas(string data, ServiceProvider services)
        {
            // Each column name is a base name plus the suffix, so the loop builds twelve columns:
            // IDMonedaA to CambioA, then IDMonedaB to CambioB.
            DataTable result = new DataTable("Monedas");
            foreach (string s in new[] { "A", "B" })
            {
                result.Columns.Add("IDMoneda" + s, typeof(string));
                result.Columns.Add("Moneda" + s, typeof(string));
                result.Columns.Add("Abreviatura" + s, typeof(string));
                result.Columns.Add("NDecimalesImp" + s, typeof(int));
                result.Columns.Add("NDecimalesPrec" + s, typeof(int));
                result.Columns.Add("Cambio" + s, typeof(double));
            }
            // DateTime.MinValue skips sp_DivisaCambio, so the row shows the stored rates and not
            // those of any date.
            MonedaInfo a = MonedaA(DateTime.MinValue, services);
            MonedaInfo b = MonedaB(DateTime.MinValue, services);
            DataRow dr = result.NewRow();
            Volcar(dr, "A", a);
            Volcar(dr, "B", b);
            result.Rows.Add(dr);
            return result;
        }

        private static void Volcar(DataRow dr, string s, MonedaInfo m)
        {
            if (m == null) return;
            dr["IDMoneda" + s] = m.ID;
            dr["Moneda" + s] = m.Texto;
            dr["Abreviatura" + s] = m.Abreviatura;
            dr["NDecimalesImp" + s] = m.NDecimalesImporte;
            dr["NDecimalesPrec" + s] = m.NDecimalesPrecio;
            // Suffix A takes the currency's CambioA and any other suffix takes its CambioB, so the
            // row holds currency A's rate to A and currency B's rate to B.
            dr["Cambio" + s] = s == "A" ? m.CambioA : m.CambioB;
        }

        /// <summary>
        /// Shared with MonedaCache; an unset parameter code or an unknown currency is reported
        /// through GenerateError before the first row is read.
        /// </summary>
        internal static MonedaInfo LeerMoneda(string idMoneda, DateTime fecha)
        {
            if (string.IsNullOrEmpty(idMoneda))
                ApplicationService.GenerateError("No se ha configurado la moneda interna en los parámetros.");
            DataTable dt = new Moneda().SelOnPrimaryKey(idMoneda);
            if (dt == null || dt.Rows.Count == 0)
                ApplicationService.GenerateError("La moneda | no existe.", idMoneda);
            return new MonedaInfo(AplicarCambio(dt.Rows[0], fecha));
        }

        /// <summary>Puts the rates in force on the date (sp_DivisaCambio) into the row, when there are any.</summary>
        internal static DataRow AplicarCambio(DataRow row, DateTime fecha)
        {
            // default(DateTime) equals DateTime.MinValue, so both tests check one sentinel: only a
            // real date queries sp_DivisaCambio.
            if (fecha != DateTime.MinValue && fecha != default(DateTime))
            {
                // The procedure receives the currency code and the date; a result that is not a
                // DataTable becomes null through the as cast, and the stored rates stay.
                DataTable dtCambio = AdminData.Execute("sp_DivisaCambio", false, row["IDMoneda"], fecha) as DataTable;
                if (dtCambio != null && dtCambio.Rows.Count > 0)
                {
                    // Only the first returned row is used, and its values go into the caller's
                    // row, not into the database.
                    row["CambioA"] = dtCambio.Rows[0]["CambioA"];
                    row["CambioB"] = dtCambio.Rows[0]["CambioB"];
                    // FechaCambio is written only when the row's table has that column; rows
                    // without it are left as they are.
                    if (row.Table.Columns.Contains("FechaCambio")) row["FechaCambio"] = dtCambio.Rows[0]["Fecha"];
                }
            }
            return row;
        }
    }
}
