using System;
using System.Collections.Generic;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// A production centre's working calendar (tbCalendarioCentro): one row per centre and date with
    /// the kind of day (TipoDia) and its shift (IDTipoTurno); keyed by IDCentro and Fecha. The centre
    /// calendar screen (158 frmCalendarioCentro) keeps it and copies a centre's year to other centres.
    /// </summary>
    public class CalendarioCentro : BusinessHelper
    {
        private const string cnEntidad = "tbCalendarioCentro";

        public CalendarioCentro() : base(cnEntidad)
        {
        }

        /// <summary>
        /// The copy of a centre's calendar: the centre copied (IDCentroOrigen), the year, and the
        /// centres it goes to: those from IDCentroDesde to IDCentroHasta and of the section IDSeccion
        /// (an empty bound or section does not limit them).
        /// </summary>
        [Serializable]
        public class DatosCopiarCalenCentro
        {
            public string IDCentroOrigen;
            public string IDCentroDesde;
            public string IDCentroHasta;
            public string IDSeccion;
            public short Año;
        }

        /// <summary>
        /// Copies the origin centre's days of the year to every centre chosen (the origin itself
        /// left out): each of them ends with the same days, kinds of day and shifts for that year.
        /// </summary>
        [Task]
        public static void CopiarCalendariosCentros(DatosCopiarCalenCentro data, ServiceProvider services)
        {
            Filter fOrigen = FiltroAño(data.Año);
            fOrigen.Add(new StringFilterItem("IDCentro", data.IDCentroOrigen));
            DataTable origen = new CalendarioCentro().Filter(fOrigen);

            Filter fCentros = new Filter();
            if (!string.IsNullOrEmpty(data.IDCentroDesde))
                fCentros.Add(new StringFilterItem("IDCentro", FilterOperator.GreaterThanOrEqual, data.IDCentroDesde));
            if (!string.IsNullOrEmpty(data.IDCentroHasta))
                fCentros.Add(new StringFilterItem("IDCentro", FilterOperator.LessThanOrEqual, data.IDCentroHasta));
            if (!string.IsNullOrEmpty(data.IDSeccion))
                fCentros.Add(new StringFilterItem("IDSeccion", data.IDSeccion));
            fCentros.Add(new StringFilterItem("IDCentro", FilterOperator.NotEqual, data.IDCentroOrigen));
            DataTable centros = new DataEngine().Filter("tbMaestroCentro", fCentros, "IDCentro");

            foreach (DataRow centro in centros.Rows)
                CopiarAño(origen, new CalendarioCentro(), "IDCentro", centro["IDCentro"], data.Año);
        }

        /// <summary>The days of a year (Fecha from 1 January to 31 December).</summary>
        internal static Filter FiltroAño(int año)
        {
            Filter f = new Filter();
            f.Add(new DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, new DateTime(año, 1, 1)));
            f.Add(new DateFilterItem("Fecha", FilterOperator.LessThan, new DateTime(año + 1, 1, 1)));
            return f;
        }

        /// <summary>
        /// Makes the calendar of one key (a centre or an operator) hold, for the year, the days of
        /// the origin calendar: days it has are changed, days it lacks are added and its days that
        /// the origin has not are removed. The values copied are the columns both calendars have but
        /// for the key, the date and the audit columns.
        /// </summary>
        internal static void CopiarAño(DataTable origen, BusinessHelper destino, string campoClave, object clave, int año)
        {
            Filter f = FiltroAño(año);
            f.Add(new StringFilterItem(campoClave, Convert.ToString(clave)));
            DataTable actual = destino.Filter(f);

            Dictionary<DateTime, DataRow> porFecha = new Dictionary<DateTime, DataRow>();
            foreach (DataRow r in actual.Rows)
                porFecha[Convert.ToDateTime(r["Fecha"]).Date] = r;

            List<string> campos = new List<string>();
            foreach (DataColumn c in origen.Columns)
            {
                string n = c.ColumnName;
                if (string.Equals(n, "Fecha", StringComparison.OrdinalIgnoreCase) || n.EndsWith("Audi", StringComparison.OrdinalIgnoreCase)) continue;
                if (string.Equals(n, "IDCentro", StringComparison.OrdinalIgnoreCase) || string.Equals(n, "IDOperario", StringComparison.OrdinalIgnoreCase)) continue;
                if (actual.Columns.Contains(n)) campos.Add(n);
            }

            HashSet<DateTime> fechas = new HashSet<DateTime>();
            foreach (DataRow o in origen.Rows)
            {
                DateTime fecha = Convert.ToDateTime(o["Fecha"]).Date;
                fechas.Add(fecha);
                DataRow d;
                if (!porFecha.TryGetValue(fecha, out d))
                {
                    d = actual.NewRow();
                    d[campoClave] = clave;
                    d["Fecha"] = fecha;
                    actual.Rows.Add(d);
                }
                foreach (string n in campos)
                    if (!Equals(d[n], o[n])) d[n] = o[n];
            }

            DataTable sobran = actual.Clone();
            foreach (KeyValuePair<DateTime, DataRow> p in porFecha)
                if (!fechas.Contains(p.Key)) sobran.ImportRow(p.Value);

            destino.Update(actual);
            if (sobran.Rows.Count > 0)
            {
                sobran.AcceptChanges();
                destino.Delete(sobran);
            }
        }
    }
}
