using System;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Campo de la búsqueda avanzada de una entidad: una columna de los datos de búsqueda con su
    /// configuración de usuario (orden como criterio de filtro, operador y orden como resultado).
    /// Un orden 0 significa que el campo no es criterio (FilterOrder) o no es resultado (ResultOrder).
    /// </summary>
    [Serializable]
    public class AdvancedSearchField
    {
        public AdvancedSearchField()
        {
        }

        /// <param name="columnName">Nombre de la columna</param>
        /// <param name="fieldCaption">Título; si es null se usa el nombre de la columna</param>
        /// <param name="isPk">Si la columna es parte de la clave primaria de la entidad</param>
        /// <param name="dataTypeName">Nombre completo del tipo de datos de la columna</param>
        /// <param name="entityRel">Entidad relacionada si la columna es clave foránea</param>
        public AdvancedSearchField(string columnName, string fieldCaption, bool isPk, string dataTypeName, string entityRel)
        {
            ColumnName = columnName;
            FieldCaption = fieldCaption ?? columnName;
            IsPk = isPk;
            DataTypeName = dataTypeName;
            EntityRel = entityRel;
            IsForeignPk = !string.IsNullOrEmpty(entityRel);
            FilterOperator = ASearchFilterOperator.None;
        }

        public Guid ID { get; set; }
        public string ColumnName { get; set; }
        public string FieldCaption { get; set; }
        public string DataTypeName { get; set; }
        public bool IsPk { get; set; }
        public bool Visible { get; set; }
        public int Order { get; set; }
        public int FilterOrder { get; set; }
        public ASearchFilterOperator FilterOperator { get; set; }
        public int ResultOrder { get; set; }
        public bool IsForeignPk { get; set; }
        public string EntityRel { get; set; }
        public string ColumnNameRel { get; set; }
    }
}
