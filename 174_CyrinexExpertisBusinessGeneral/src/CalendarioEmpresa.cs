using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The company's calendar (tbCalendarioEmpresa): one row a day (Fecha) with the kind of day
    /// (TipoDia: 0 a working day) and its shift. Lead times are counted on it in working days.
    /// </summary>
    public partial class CalendarioEmpresa : BusinessHelper
    {
        private const string cnEntidad = "tbCalendarioEmpresa";

        public CalendarioEmpresa() : base(cnEntidad)
        {
        }

        /// <summary>A date and a lead time in days to move it by on the calendar.</summary>
        [Serializable]
        public class DatosOperFechaCalen
        {
            public DateTime Fecha;
            public double Plazo;

            public DatosOperFechaCalen()
            {
            }

            public DatosOperFechaCalen(DateTime Fecha, double Plazo)
            {
                this.Fecha = Fecha;
                this.Plazo = Plazo;
            }
        }

        /// <summary>
        /// Fecha moved forward by Plazo working days: the date itself is not counted and a
        /// fractional lead time rounds up (1.5 takes two working days). A lead time of 0 or less
        /// gives the date; when the calendar has no further working day, the last day of the
        /// calendar at or after the date is given.
        /// </summary>
        [Task]
        public static DateTime SumarFechaCalendario(DatosOperFechaCalen data, ServiceProvider services)
        {
            return Mover(data, 1);
        }

        /// <summary>Fecha moved back by Plazo working days, as SumarFechaCalendario does forward.</summary>
        [Task]
        public static DateTime RestarFechaCalendario(DatosOperFechaCalen data, ServiceProvider services)
        {
            return Mover(data, -1);
        }

        private static DateTime Mover(DatosOperFechaCalen data, int sentido)
        {
            DateTime fecha = data.Fecha.Date;
            if (data.Plazo <= 0) return data.Fecha;
            int dias = (int)Math.Ceiling(data.Plazo);

            Filter f = new Filter();
            f.Add(new NumberFilterItem("TipoDia", 0));
            if (sentido > 0)
                f.Add(new DateFilterItem("Fecha", FilterOperator.GreaterThan, fecha));
            else
                f.Add(new DateFilterItem("Fecha", FilterOperator.LessThan, fecha));
            DataTable dt = new CalendarioEmpresa().Filter(f, sentido > 0 ? "Fecha" : "Fecha DESC");
            if (dt.Rows.Count == 0) return data.Fecha;
            int indice = Math.Min(dias, dt.Rows.Count) - 1;
            return Convert.ToDateTime(dt.Rows[indice]["Fecha"]);
        }
    }
}
