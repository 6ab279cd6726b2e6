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
        /// The default hour type of a category: the hour type of its price row marked Predeterminada
        /// that is in force today (the newest FechaDesde not after today); empty when the category
        /// has none, so the caller keeps the hour type it has.
        /// </summary>
        [Task]
        public static string GetHoraPredeterminada(string IDCategoria, ServiceProvider services)
        {
            if (string.IsNullOrEmpty(IDCategoria)) return string.Empty;
            Filter f = new Filter();
            f.Add(new StringFilterItem("IDCategoria", IDCategoria));
            f.Add(new BooleanFilterItem("Predeterminada", true));
            f.Add(new DateFilterItem("FechaDesde", FilterOperator.LessThanOrEqual, DateTime.Today));
            DataTable dt = new HoraCategoria().Filter(f, "FechaDesde DESC");
            if (dt == null || dt.Rows.Count == 0) return string.Empty;
            return Convert.ToString(dt.Rows[0]["IDHora"]);
        }
    }
}
