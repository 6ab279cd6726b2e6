using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// Hourly prices of a category for an hour type (tbHoraCategoria): each row holds the cost price
    /// (PrecioHoraA) and the sale price (PrecioVentaA) from its FechaDesde on, until a later row of
    /// the same category and hour type replaces it.
    /// </summary>
    public partial class HoraCategoria : BusinessHelper
    {
        private const string cnEntidad = "tbHoraCategoria";

        public HoraCategoria() : base(cnEntidad)
        {
        }

        [Serializable]
        public class DatosPrecioHoraCat
        {
            public string IDCategoria;
            public string IDHora;
            public DateTime Fecha;
        }

        /// <summary>
        /// The price rows of the category and hour type in force at Fecha (today when no date is
        /// given): those from FechaDesde on or before it, the newest first.
        /// </summary>
        [Task]
        public static DataTable ObtenerPrecioHoraCategoriaFecha(DatosPrecioHoraCat data, ServiceProvider services)
        {
            DateTime fecha = data.Fecha == DateTime.MinValue ? DateTime.Today : data.Fecha;
            Filter f = new Filter();
            f.Add(new StringFilterItem("IDCategoria", data.IDCategoria));
            f.Add(new StringFilterItem("IDHora", data.IDHora));
            f.Add(new DateFilterItem("FechaDesde", FilterOperator.LessThanOrEqual, fecha.Date));
            return new HoraCategoria().Filter(f, "FechaDesde DESC");
        }

        /// <summary>
        /// Prices the labour of a row by its IDCategoria and IDHora at its date (Fecha, else
        /// today): the hourly rates the row carries (TasaPresupModA, TasaPrevModA, TasaRealModA) take
        /// the price in force and PrecioVentaA its sale price. A row without category or hour type,
        /// or with no price in force, keeps its values.
        /// </summary>
        [Task]
        public static void ObtenerPrecioHoraCategoria(IPropertyAccessor data, ServiceProvider services)
        {
            string idCategoria = data.ContainsKey("IDCategoria") ? Convert.ToString(data["IDCategoria"]) : string.Empty;
            string idHora = data.ContainsKey("IDHora") ? Convert.ToString(data["IDHora"]) : string.Empty;
            if (idCategoria.Length == 0 || idHora.Length == 0) return;

            DatosPrecioHoraCat datos = new DatosPrecioHoraCat();
            datos.IDCategoria = idCategoria;
            datos.IDHora = idHora;
            if (data.ContainsKey("Fecha") && data["Fecha"] != null && data["Fecha"] != DBNull.Value)
                datos.Fecha = Convert.ToDateTime(data["Fecha"]);

            DataTable dt = ObtenerPrecioHoraCategoriaFecha(datos, services);
            if (dt == null || dt.Rows.Count == 0) return;

            DataRow precio = dt.Rows[0];
            double precioHora = precio["PrecioHoraA"] == DBNull.Value ? 0 : Convert.ToDouble(precio["PrecioHoraA"]);
            foreach (string campo in new string[] { "TasaPresupModA", "TasaPrevModA", "TasaRealModA" })
            {
                if (data.ContainsKey(campo)) data[campo] = precioHora;
            }
            if (data.ContainsKey("PrecioVentaA") && precio["PrecioVentaA"] != DBNull.Value)
                data["PrecioVentaA"] = Convert.ToDouble(precio["PrecioVentaA"]);
        }
    }
}
