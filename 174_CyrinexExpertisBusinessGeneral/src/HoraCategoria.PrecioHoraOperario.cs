using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Business.General
{
    public partial class HoraCategoria
    {
        /// <summary>
        /// An operator's hour of a category and hour type at a date (the maintenance work reports).
        /// </summary>
        [Serializable]
        public class DatosPrecioHoraCatOper
        {
            public string IDCategoria;
            public string IDHora;
            public DateTime Fecha;
            public string IDOperario;

            public DatosPrecioHoraCatOper()
            {
            }

            public DatosPrecioHoraCatOper(string idCategoria, string idHora, DateTime fecha, string idOperario)
            {
                IDCategoria = idCategoria;
                IDHora = idHora;
                Fecha = fecha;
                IDOperario = idOperario;
            }
        }

        /// <summary>
        /// The cost of the operator's hour: the price of the hour type in force for the category at
        /// the date (the operator works at the price of his category); 0 when there is none.
        /// </summary>
        [Task]
        public static double ObtenerPrecioHoraCategoriaOperario(DatosPrecioHoraCatOper data, ServiceProvider services)
        {
            if (string.IsNullOrEmpty(data.IDCategoria) || string.IsNullOrEmpty(data.IDHora)) return 0;
            DatosPrecioHoraCat datos = new DatosPrecioHoraCat();
            datos.IDCategoria = data.IDCategoria;
            datos.IDHora = data.IDHora;
            datos.Fecha = data.Fecha;
            DataTable dt = ObtenerPrecioHoraCategoriaFecha(datos, services);
            if (dt == null || dt.Rows.Count == 0 || dt.Rows[0]["PrecioHoraA"] == DBNull.Value) return 0;
            return Convert.ToDouble(dt.Rows[0]["PrecioHoraA"]);
        }

        /// <summary>The work reports' name for the operator's hour price.</summary>
        [Task]
        public static double ObtenerPrecioHora(DatosPrecioHoraCatOper data, ServiceProvider services)
        {
            return ObtenerPrecioHoraCategoriaOperario(data, services);
        }
    }
}
