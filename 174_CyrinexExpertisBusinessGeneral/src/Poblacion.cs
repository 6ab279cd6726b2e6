using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// Towns by postal code (tbMaestroPoblacion: CodPostal, DescPoblacion, Provincia, IDPais): the
    /// screens search them by code or by name, and an address takes its town, province and country
    /// from its postal code.
    /// </summary>
    public class Poblacion : BusinessHelper
    {
        private const string cnEntidad = "tbMaestroPoblacion";

        public Poblacion() : base(cnEntidad)
        {
        }

        /// <summary>
        /// Fills the town (Poblacion), province (Provincia) and country (IDPais) of the record
        /// from the first town with its postal code (CodPostal), for those of the three that the
        /// record has. An empty or unknown postal code changes nothing.
        /// </summary>
        [Task]
        public static void TratarCodigoPostal(IPropertyAccessor data, ServiceProvider services)
        {
            if (!data.ContainsKey("CodPostal")) return;
            string codPostal = Convert.ToString(data["CodPostal"]);
            if (codPostal.Trim().Length == 0) return;
            DataTable dt = new Poblacion().Filter(new StringFilterItem("CodPostal", codPostal));
            if (dt == null || dt.Rows.Count == 0) return;
            DataRow dr = dt.Rows[0];
            if (data.ContainsKey("Poblacion")) data["Poblacion"] = dr["DescPoblacion"];
            if (data.ContainsKey("Provincia")) data["Provincia"] = dr["Provincia"];
            if (data.ContainsKey("IDPais") && !(dr["IDPais"] is DBNull)) data["IDPais"] = dr["IDPais"];
        }
    }
}
