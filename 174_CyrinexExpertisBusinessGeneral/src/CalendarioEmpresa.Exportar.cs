using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>The company calendar's year exported to the calendars of centres and operators (022 frmCalendarioEmpresa).</summary>
    public partial class CalendarioEmpresa
    {
        /// <summary>
        /// An export of the company calendar: the year (Año) and the centres or operators it goes to
        /// (DtDatos, one row each with its IDCentro or IDOperario); IDClave, when given, names the
        /// only one of them it goes to.
        /// </summary>
        [Serializable]
        public class DatosExportCalen
        {
            public short Año;
            public DataTable DtDatos;
            public string IDClave;
        }

        /// <summary>Each centre of the export gets the company's days of the year (tbCalendarioCentro).</summary>
        [Task]
        public static void ExportarCalendarioACentro(DatosExportCalen data, ServiceProvider services)
        {
            Exportar(data, new CalendarioCentro(), "IDCentro");
        }

        /// <summary>Each operator of the export gets the company's days of the year (tbCalendarioOperario).</summary>
        [Task]
        public static void ExportarCalendarioAOperario(DatosExportCalen data, ServiceProvider services)
        {
            Exportar(data, new CalendarioOperario(), "IDOperario");
        }

        private static void Exportar(DatosExportCalen data, BusinessHelper destino, string campoClave)
        {
            if (data == null || data.DtDatos == null) return;
            DataTable origen = new CalendarioEmpresa().Filter(CalendarioCentro.FiltroAño(data.Año));
            foreach (DataRow r in data.DtDatos.Rows)
            {
                object clave = r[campoClave];
                if (clave == null || clave is DBNull) continue;
                if (!string.IsNullOrEmpty(data.IDClave) && !string.Equals(Convert.ToString(clave), data.IDClave, StringComparison.OrdinalIgnoreCase)) continue;
                CalendarioCentro.CopiarAño(origen, destino, campoClave, clave, data.Año);
            }
        }
    }
}
