using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Configuración de la búsqueda avanzada de una entidad: sus campos por nombre de columna (sin
    /// distinguir mayúsculas) en el orden de las columnas de los datos de búsqueda.
    /// </summary>
    [Serializable]
    public class AdvancedSearchInfo
    {
        private readonly Dictionary<string, AdvancedSearchField> m_Fields =
            new Dictionary<string, AdvancedSearchField>(StringComparer.InvariantCultureIgnoreCase);

        /// <summary>
        /// Crea la configuración con un campo por cada columna de <paramref name="data"/> (si se
        /// da); las columnas nombradas en <paramref name="pkColumns"/> quedan marcadas como clave.
        /// </summary>
        public AdvancedSearchInfo(Guid entityID, string entityName, DataTable data, string[] pkColumns, bool advSearchAutoRefresh)
        {
            EntityID = entityID;
            EntityName = entityName;
            AdvSearchAutoRefresh = advSearchAutoRefresh;

            if (data != null)
            {
                foreach (DataColumn column in data.Columns)
                {
                    bool isPk = pkColumns != null && pkColumns.Contains(column.ColumnName, StringComparer.InvariantCultureIgnoreCase);
                    Add(column.ColumnName, new AdvancedSearchField(column.ColumnName, column.ColumnName, isPk, column.DataType.FullName, null));
                }
            }
        }

        public Guid EntityID { get; set; }
        public string EntityName { get; set; }
        public string DescriptionField { get; set; }
        public bool AdvSearchAutoRefresh { get; set; }

        public AdvancedSearchField this[string columnName]
        {
            get
            {
                AdvancedSearchField field;
                m_Fields.TryGetValue(columnName, out field);
                return field;
            }
            set { m_Fields[columnName] = value; }
        }

        public IEnumerable<AdvancedSearchField> Values
        {
            get { return m_Fields.Values; }
        }

        public int Count
        {
            get { return m_Fields.Count; }
        }

        public bool ContainsKey(string columnName)
        {
            return m_Fields.ContainsKey(columnName);
        }

        public void Add(string columnName, AdvancedSearchField field)
        {
            m_Fields.Add(columnName, field);
        }

        /// <summary>Campos que son criterio de filtro, por su orden de filtro.</summary>
        public AdvancedSearchField[] GetFilterFields()
        {
            return m_Fields.Values.Where(f => f.FilterOrder > 0).OrderBy(f => f.FilterOrder).ToArray();
        }

        /// <summary>Campos que forman el resultado, por su orden de resultado.</summary>
        public AdvancedSearchField[] GetResultFields()
        {
            return m_Fields.Values.Where(f => f.ResultOrder > 0).OrderBy(f => f.ResultOrder).ToArray();
        }

        /// <summary>Campos de la clave primaria de la entidad.</summary>
        public AdvancedSearchField[] GetPkFields()
        {
            return m_Fields.Values.Where(f => f.IsPk).ToArray();
        }
    }
}
