using System;
using System.Collections.Generic;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    public partial class DatosSistema
    {
        /// <summary>
        /// The tables of the program's entities (xEntity), once each, in name order (column Tabla):
        /// the tables the data import (181) may fill.
        /// </summary>
        [Task]
        public static DataTable GetTablas(object data, ServiceProvider services)
        {
            return AdminData.GetData("SELECT DISTINCT Tabla FROM xEntity WHERE Tabla IS NOT NULL ORDER BY Tabla", false, true);
        }

        /// <summary>
        /// The entities' tables that hang from the table given (column Tabla): those, other than
        /// itself, that hold every field of its primary key (an invoice's lines hold IDFactura).
        /// A table without a key, or an empty name, has none.
        /// </summary>
        [Task]
        public static DataTable GetTablasHijas(string data, ServiceProvider services)
        {
            DataTable dt = new DataTable();
            dt.Columns.Add("Tabla", typeof(string));
            if (string.IsNullOrEmpty(data)) return dt;
            DataColumn[] claves = AdminData.GetData(data, (IFilter)null, null, null, true).PrimaryKey;
            if (claves.Length == 0) return dt;

            // How many of the key's fields each table holds, by its name in lower case.
            Filter f = new Filter(FilterUnionOperator.Or);
            foreach (DataColumn c in claves) f.Add(new StringFilterItem("COLUMN_NAME", c.ColumnName.ToLowerInvariant()));  // matched in any case: the catalogue may keep the names folded
            DataTable columnas = AdminData.GetData("INFORMATION_SCHEMA.COLUMNS", f, "TABLE_NAME, COLUMN_NAME");
            Dictionary<string, HashSet<string>> porTabla = new Dictionary<string, HashSet<string>>();
            foreach (DataRow r in columnas.Rows)
            {
                string t = Convert.ToString(r["TABLE_NAME"]).ToLowerInvariant();
                if (!porTabla.ContainsKey(t)) porTabla[t] = new HashSet<string>();
                porTabla[t].Add(Convert.ToString(r["COLUMN_NAME"]).ToLowerInvariant());
            }

            foreach (DataRow r in GetTablas(null, services).Rows)
            {
                string tabla = Convert.ToString(r["Tabla"]);
                if (string.Equals(tabla, data, StringComparison.OrdinalIgnoreCase)) continue;
                HashSet<string> campos;
                if (porTabla.TryGetValue(tabla.ToLowerInvariant(), out campos) && campos.Count == claves.Length)
                    dt.Rows.Add(tabla);
            }
            return dt;
        }
    }
}
