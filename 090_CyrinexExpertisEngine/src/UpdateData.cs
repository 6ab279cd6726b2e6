using System;
using System.Data;
using System.Collections.Generic;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Clase que representa los datos para un UpdateData.
    /// </summary>
    [Serializable()]
    public class UpdateData
    {
        /// <summary>
        /// Nombre del UpdataData, con el que se refencian los datos actualizados.
        /// </summary>
        public string Name;
        /// <summary>
        /// Nombre de la entidad que se va a actualizar.
        /// </summary>
        public string EntityName;
        /// <summary>
        /// Indica las actualizaciones deben realizarse dentro de un contexto transaccional.
        /// </summary>
        public bool CreateTransaction;
        /// <summary>
        /// Datos que se actualizarán.
        /// </summary>
        public DataTable Data;
        

        private List<UpdatedData> m_updateDataInfo;
        /// <summary>
        /// Si los datos han de estar relacionados con otros se informan aquí.
        /// </summary>
        public List<UpdatedData> UpdateDataInfo
        {
            // The list is created on first access and is never null. Reading it alone on an empty
            // request creates an empty list.
            get
            {
                if (m_updateDataInfo == null)
                {
                    m_updateDataInfo = new List<UpdatedData>();
                }
                return m_updateDataInfo;
            }

        }
    }

    /// <summary>
    /// Clase usada para pasar los SP de actualizacion genericos.
    /// </summary>
    [Serializable()]
    public class UpdatedData
    {

        /// <summary>
        /// Nombre de la entidad hija
        /// </summary>
        public string Name { get; set; }
        /// <summary>
        /// Nombre de la entidad child, en el momento de realizar la actualización
        /// </summary>
        public string EntityName { get; set; }
        /// <summary>
        /// Indica el orden de actualizacion, valor 0 es la más superior.
        /// </summary>
        public int UpdateOrder;

        /// <summary>
        /// Indica el id que se usara para validar la procedencia en los diferentes nodos
        /// indicados en The Data.
        /// </summary>
        public int ID;
        /// <summary>
        /// Indica el id del nodo padre, en el caso de que no existe el nodo padre será -1.
        /// </summary>
        public int ParentDataID;
        /// <summary>
    ///Indica los campos del padre que habra que heredar a la vista de tipo STATIC
    /// </summary>
        public string[] LinkFields;
        /// <summary>
    ///Indica los campos de los padres que heredaremos para poder actualizar la vista
    /// </summary>
        public string[] ParentLinkFields;
        /// <summary>
        /// Dataset con los datos a actualizar
        /// </summary>
        public DataTable Data { get; set; }


        /// <summary>
        /// Constructor vacio
        /// </summary>
        public UpdatedData()
        {
        }

        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="name"></param>
        /// <param name="entityName"></param>
        /// <param name="primaryDataFields"></param>
        /// <param name="secondaryDataFields"></param>
        /// <param name="data"></param>
        public UpdatedData(string name, string entityName, string[] primaryDataFields, string[] secondaryDataFields, ref DataTable data)
        {
            Name = name;
            EntityName = entityName;
            ParentLinkFields = primaryDataFields;
            LinkFields = secondaryDataFields;
            Data = data;
        }

    }

    /// <summary>
    /// Clase que representa los datos relacionlacionados con otros Updated.
    /// </summary>
    [Serializable()]
    public class RelatedData
    {
        /// <summary>
        /// Campos de la entidad primaria que relacionan con la secundaria.
        /// </summary>
        public string[] PrimaryDataFields;
        /// <summary>
        /// Campos de la entidad secundaria que relacionan con la primaria
        /// </summary>
        public string[] SecondaryDataFields;
        /// <summary>
        /// Indica si se debe actualizar el dato como parent o child.
        /// </summary>
        public RelationMode RelationMode;
        /// <summary>
        /// Nombre del RetrieveData, con el que se refencian los datos devueltos.
        /// </summary>
        public string Name { get; set; }

        /// <summary>
        /// Si se obtienen los datos de una Vista, su nombre.
        /// </summary>
        public string ViewName { get; set; }
        /// <summary>
        /// Si se obtienen los datos de una Entidad, su nombre.
        /// </summary>
        public string EntityName { get; set; }

        /// <summary>
        /// Si se aplica algún tipo de redicción en la Entidad, los valores de redicción.
        /// </summary>
        public EntityRestriction Restriction { get; set; }

        /// <summary>
        /// Filtro que se aplica en el RetrieveData sobre la Vista o Entidad.
        /// </summary>
        public IFilter FilterCriteria;
     

        /// <summary>
        /// constructor por defecto.
        /// </summary>
        public RelatedData()
        {
        }

        /// <summary>
        /// Constructor que informa el construimos.
        /// </summary>
        /// <param name="relation"></param>
        public RelatedData(RelationMode relation)
        {
            this.RelationMode = relation;
        }

        /// <summary>
        /// Copnstricutor que se emplea para gestioanr los datas relacionaos para reatrive.
        /// </summary>
        /// <param name="name"></param>
        /// <param name="viewName"></param>
        /// <param name="entityName"></param>
        /// <param name="primaryDataFields"></param>
        /// <param name="secondaryDataFields"></param>
        public RelatedData(string name, string viewName, string entityName, string[] primaryDataFields, string[] secondaryDataFields)
        {
            Name = name;
            ViewName = viewName;
            EntityName = entityName;
            PrimaryDataFields = primaryDataFields;
            SecondaryDataFields = secondaryDataFields;
            // This constructor always sets the relation mode to ChildMode and clears the filter.
            RelationMode = Cyrinex.Expertis.Engine.RelationMode.ChildMode;
            FilterCriteria = null;
        }


        /// <summary>
        /// Valida la información del Related, los campos liga no los validamos porque podemos jugar con *, que 
        /// indicara al RetrieveData que obtenga todos los registros.
        /// </summary>
        /// <returns></returns>
        public bool Validate()
        {
            return !string.IsNullOrEmpty(ViewName) || !string.IsNullOrEmpty(EntityName);
        }



    }

    /// <summary>
    /// Comparador que permite ordenar de forma ascendente los updateds.
    /// </summary>
    public class UpdatedDataAscComparer : IComparer<UpdatedData>
    {

        /// <summary>
        /// Returns a negative value when x comes first. Order 0 is the top level, so parents sort
        /// before their children.
        /// </summary>
        public int Compare(UpdatedData x, UpdatedData y)
        {
            return (x.UpdateOrder - y.UpdateOrder);
        }
    }

    /// <summary>
    /// Comparador que permite ordenar de forma descendente los updateds.
    /// </summary>
    public class UpdatedDataDescComparer : IComparer<UpdatedData>
    {

        /// <summary>
        /// This is the reverse of the ascending comparer: deeper levels sort first. For example,
        /// orders 2, 1 and 0 sort in that sequence.
        /// </summary>
        public int Compare(UpdatedData x, UpdatedData y)
        {
            return (y.UpdateOrder - x.UpdateOrder);
        }
    }
}
