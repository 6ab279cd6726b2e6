using System;
using System.Collections.Generic;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Clase que representa los datos para un RetrieveData.
    /// </summary>
    [Serializable()]
    public class RetrieveData
    {
        /// <summary>
        /// Nombre del RetrieveData, con el que se refencian los datos devueltos.
        /// </summary>
        public string Name;
        /// <summary>
        /// Si se obtienen los datos de una Vista, su nombre.
        /// </summary>
        public string ViewName;
        /// <summary>
        /// Si se obtienen los datos de una Entidad, su nombre.
        /// </summary>
        public string EntityName;
        /// <summary>
        /// Si se aplica algún tipo de redicción en la Entidad, los valores de redicción.
        /// </summary>
        public EntityRestriction Restriction;
        /// <summary>
        /// Filtro que se aplica en el RetrieveData sobre la Vista o Entidad.
        /// </summary>
        public IFilter FilterCriteria;
        /// <summary>
        /// Campos que definen la navegación sobre la Vista o Entidad.
        /// </summary>
        public string[] NavigationFields;
        /// <summary>
        /// Campos fisicos a modificar por el usario (o por el filtro de búsqueda en caso de que nos encetremos en un programa
        /// de tipo ToolBar)
        /// </summary>
        public string FindTextField;
        /// <summary>
        /// Indica si se han de refrescar los datos que tenemos en caché, o podemos no realizar esta acción
        /// </summary>
        public RequeryMode RequeryRecords;
        
        private List<RelatedData> m_retrieveRelatedInfo;
        /// <summary>
        /// Si los datos han de estar relacionados con otros se informan aquí.
        /// </summary>
        public List<RelatedData> RetrieveRelatedInfo
        {
            // The list is created on first access, so this property never returns null and callers
            // can add items without a null check.
            get
            {
                if (m_retrieveRelatedInfo == null)
                {
                    m_retrieveRelatedInfo = new List<RelatedData>();
                }
                return m_retrieveRelatedInfo;
            }

        }
    }
   
}
