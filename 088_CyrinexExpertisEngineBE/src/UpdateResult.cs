using System;
using System.Collections.Generic;
using System.Linq;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using System.Data;
using Cyrinex.Expertis.Engine.DataObjects;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;

namespace Cyrinex.Expertis.Engine.BE
{
    public enum UpdateProcessParamType
    {
        Package,
        DataTable,
        DataRow
    }

    #region Private classes

    /// <summary>
    /// Per-update state shared across business objects; ParentRows maps a Guid to its parent row.
    /// </summary>
    internal class UpdateContext
    {
        public Dictionary<string, BusinessHelper> BusinessObjects { get; private set; }
        public ServiceProvider Services { get; private set; }
        public Dictionary<Guid, DataRow> ParentRows = new Dictionary<Guid, DataRow>();
        public Dictionary<DataRow, DataRow> ChildRows;
        internal UpdateContext(Dictionary<string, BusinessHelper> businessObjects, ServiceProvider services)
        {
            this.BusinessObjects = businessObjects;
            this.Services = services;
        }
    }

    #endregion

    /// <summary>
    /// Ordered list of entity/table pairs; one entity may hold several tables, and the indexer
    /// groups them by entity name ignoring case.
    /// </summary>
    public class UpdatePackage : List<UpdatePackageItem>
    {

        public UpdatePackage() { }
        public UpdatePackage(string entityName, DataTable data) { Add(entityName, data); }
        public UpdatePackage(DataTable data) { Add(data.TableName, data); }
        private Dictionary<string, DataTable> m_deletedData;
        /// <summary>
        /// Created on first access, so it is never null.
        /// </summary>
        public Dictionary<string, DataTable> DeletedData
        {
            get
            {
                if (m_deletedData == null)
                    m_deletedData = new Dictionary<string, DataTable>();
                return m_deletedData;
            }
        }

        private Dictionary<DataRow, DataRow> m_childParentRows;
        /// <summary>
        /// Contiene las relaciones del ChildRow -> ParentRow cuando se actualizará el datatable como un pakage (i.e. una actualización sin FlowControls)
        /// </summary>
        public Dictionary<DataRow, DataRow> ChildParentRows
        {
            get
            {
                if (m_childParentRows == null)
                    m_childParentRows = new Dictionary<DataRow, DataRow>();
                return m_childParentRows;
            }
        }
        
        /// <summary>
        /// Agrega un <see cref="System.Data.DataTable"/> al paquete de actualización. 
        /// El nombre de entidad se obtendrá a través de <see cref="System.Data.DataTable.TableName"/>
        /// </summary>
        public void Add(DataTable data)
        {
            Add(data.TableName, data);
        }


        /// <summary>
        /// Agrega un <see cref="System.Data.DataTable"/> al paquete de actualización. El nombre de entidad se especifica en el primer parámetro. 
        /// </summary>
        /// <param name="entityName">Nombre de la entidad <paramref name="data"/></param>
        public void Add(string entityName, DataTable data)
        {
            this.Add(new UpdatePackageItem(entityName, data));
        }

        /// <summary>
        /// Obtiene el o los <see cref="T:DataTable"/> asociados a la entidad que se pasa por parámetro
        /// </summary>
        public UpdatePackageGroup this[String key]
        {
            get { return new UpdatePackageGroup(key, this); }
        }

        
        public void Remove(DataTable item)
        {
            // Matches by reference; a table not in the package makes First() throw
            // InvalidOperationException.
            base.Remove(this.Where(kv => kv.Data == item).First());
        }

        public void Remove(UpdatePackageGroup item)
        {
            // The group re-queries the package on every enumeration, so removing while enumerating
            // it is safe here.
            foreach (var t in item)
                Remove(t);
        }

        public void Remove(string entiyName)
        {
            Remove(this[entiyName]);
        }
    }

    /// <summary>
    /// Value type: copies share the same DataTable reference but not the fields.
    /// </summary>
    public struct UpdatePackageItem
    {

        /// <param name="entityName">Nombre de la entidad a la que pertence <paramref name="data"/></param>
        public UpdatePackageItem(string entityName, DataTable data)
        {
            // An empty entity name would never match any group lookup, so it is rejected up front.
            if (string.IsNullOrEmpty(entityName)) throw new ArgumentException("El nombre de entidad para el DataTable no puede ser vacio o nulo en el constructor del tipo UpdatePackageItem", "entityName");
            EntityName = entityName;
            Data = data;
        }

        public string EntityName;
        public DataTable Data;
    }

    /// <summary>
    /// Read-only view of one entity's tables; most mutating IList members throw
    /// NotImplementedException, while Add writes through to the package.
    /// </summary>
    public class UpdatePackageGroup : IList<DataTable>
    {
        private UpdatePackage m_pakage;


        internal UpdatePackageGroup(string entityName, UpdatePackage package) {
            this.EntityName = entityName;
            m_pakage = package;
        }

        public string EntityName { get; private set; }

        /// <summary>
        /// Retorna el primer DataTable asociado a la EntityName.
        /// Returns the DataTable with Entity
        /// </summary>
        public DataTable First()
        {
            if (this.List.Count > 0) return this[0];
            return null;
        }

        /// <summary>
        /// Rebuilt on every access, so indexes and Count always reflect the current package, at the
        /// cost of a full scan each time.
        /// </summary>
        private List<DataTable> List
        {
            get
            {
                return (from kv in m_pakage
                        where String.Equals(kv.EntityName, EntityName, StringComparison.InvariantCultureIgnoreCase)
                        select kv.Data).ToList();
            }
        }

        #region IList<T> Members

        public int IndexOf(DataTable item)
        {
            throw new NotImplementedException();
        }

        public void Insert(int index, DataTable item)
        {
            throw new NotImplementedException();
        }

        public void RemoveAt(int index)
        {
            throw new NotImplementedException();
        }

        public DataTable this[int index]
        {
            get
            {
                return List[index];
            }
            set
            {
                throw new NotImplementedException();
            }
        }

        #endregion

        #region ICollection<T> Members

        public void Add(DataTable item)
        {
            // Adds to the underlying package under this group's entity name, so it shows up in
            // this group.
            m_pakage.Add(this.EntityName,item);
        }

        public void Clear()
        {
            throw new NotImplementedException();
        }

        public bool Contains(DataTable item)
        {
            return List.Contains(item);
        }

        public void CopyTo(DataTable[] array, int arrayIndex)
        {
            throw new NotImplementedException();
        }

        public int Count
        {
            get { return List.Count; }
        }

        public bool IsReadOnly
        {
            get { throw new NotImplementedException(); }
        }

        public bool Remove(DataTable item)
        {
            throw new NotImplementedException();
        }

        #endregion

        #region IEnumerable<T> Members

        public IEnumerator<DataTable> GetEnumerator()
        {
            return List.GetEnumerator();
        }

        #endregion

        #region IEnumerable Members

        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator()
        {
            return List.GetEnumerator();
        }

        #endregion
    }

    public class UpdateProcessContext
    {
        public UpdateProcessContext() { }
        public bool Updated;
    }

    static internal class Utils
    {
        /// <summary>
        /// Método optimizado para obtener el largo de un string de forma que no cause un exception al hacer el conteo, y
        /// que haga la validación del string nulo de una manera compacta
        /// </summary>
        /// <param name="input">String del cual se quiere obtener el largo.</param>
        /// <returns> Retorna 0 si el valor es nulo, sino retorna el largo del string.</returns>
        public static int Len(this string input)
        {
            // Null and empty both give 0.
            if (string.IsNullOrEmpty(input))
                return 0;
            else
                return input.Length;
        }

        /// <summary>
        /// Lets callers enumerate a possibly null sequence without a null check.
        /// </summary>
        public static IEnumerable<T> EmptyIfNull<T>(this IEnumerable<T> source)
        {
            return source ?? Enumerable.Empty<T>();
        }
    }
}
