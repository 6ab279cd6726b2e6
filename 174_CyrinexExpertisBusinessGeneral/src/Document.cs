using System;
using System.Collections.Generic;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// A business document: a header table and the tables of its children, each kept under a key
    /// (the entity name, or the document type's name for the header). Subclasses load the tables
    /// (AddHeader, Add, MergeData) and SetData saves them, header first.
    /// </summary>
    [Serializable]
    public class Document
    {
        private readonly List<string> m_keys = new List<string>();
        private readonly Dictionary<string, DataTable> m_tables = new Dictionary<string, DataTable>(StringComparer.OrdinalIgnoreCase);
        private string m_headerKey;

        public DataTable this[string key]
        {
            get
            {
                DataTable dt;
                m_tables.TryGetValue(key, out dt);
                return dt;
            }
        }

        public IList<string> Keys
        {
            get { return m_keys.AsReadOnly(); }
        }

        public DataTable HeaderTable
        {
            get { return m_headerKey == null ? null : this[m_headerKey]; }
        }

        /// <summary>The header's row; null while the header table holds no row.</summary>
        public DataRow HeaderRow
        {
            get
            {
                DataTable dt = HeaderTable;
                return (dt != null && dt.Rows.Count > 0) ? dt.Rows[0] : null;
            }
        }

        public void AddHeader(string key, DataTable data)
        {
            m_headerKey = key;
            Add(key, data);
        }

        /// <summary>Stores a table under a key, replacing the one kept there before.</summary>
        public void Add(string key, DataTable data)
        {
            if (!m_tables.ContainsKey(key)) m_keys.Add(key);
            m_tables[key] = data;
        }

        public bool Contains(string key)
        {
            return m_tables.ContainsKey(key);
        }

        /// <summary>
        /// Reads the rows of an entity that belong to the header (secondaryFields(i) equal to the
        /// header's primaryFields(i)) and lays over them the changes that the package holds for that
        /// entity: a modified row replaces the stored one with its key, an added row is taken in
        /// (with a new autonumeric first key column when asked). The package's entries for the entity
        /// are removed once merged.
        /// </summary>
        protected DataTable MergeData(UpdatePackage updtCtx, string businessEntity, string[] primaryFields, string[] secondaryFields, bool autonumeric = false)
        {
            BusinessHelper helper = BusinessHelper.CreateBusinessObject(businessEntity);
            DataTable dtResul;
            DataRow header = HeaderRow;
            if (header != null)
            {
                Filter f = new Filter();
                for (int i = 0; i < primaryFields.Length; i++)
                {
                    object v = header[primaryFields[i]];
                    if (v is DBNull) f.Add(new IsNullFilterItem(secondaryFields[i], true));
                    else f.Add(new FilterItem(secondaryFields[i], FilterOperator.Equal, v));
                }
                dtResul = helper.Filter(f);
            }
            else
            {
                dtResul = helper.AddNew();
            }
            if (updtCtx == null) return dtResul;

            string entity = helper.GetType().Name;
            for (int i = updtCtx.Count - 1; i >= 0; i--)
            {
                UpdatePackageItem item = updtCtx[i];
                if (!string.Equals(item.EntityName, entity, StringComparison.OrdinalIgnoreCase)) continue;
                DataTable pkTable = helper.PrimaryKeyTable();
                string[] pk = new string[pkTable.Columns.Count];
                for (int idx = 0; idx < pk.Length; idx++) pk[idx] = pkTable.Columns[idx].ColumnName;
                DataView dv = new DataView(dtResul, null, string.Join(", ", pk), DataViewRowState.CurrentRows);
                foreach (DataRow row in item.Data.Rows)
                {
                    if (row.RowState == DataRowState.Modified)
                    {
                        object[] curId = new object[pk.Length];
                        for (int idx = 0; idx < pk.Length; idx++) curId[idx] = row[pk[idx]];
                        int indexRow = dv.Find(curId);
                        if (indexRow >= 0)
                        {
                            dtResul.Rows.Remove(dv[indexRow].Row);
                            dtResul.ImportRow(row);
                        }
                    }
                    else if (row.RowState == DataRowState.Added)
                    {
                        if (autonumeric && pk.Length > 0 && (row[pk[0]] is DBNull || Convert.ToString(row[pk[0]]).Length == 0))
                            row[pk[0]] = AdminData.GetAutoNumeric();
                        dtResul.ImportRow(row);
                    }
                }
                updtCtx.RemoveAt(i);
            }
            return dtResul;
        }

        /// <summary>Saves every table of the document through the engine, the header first.</summary>
        public virtual void SetData()
        {
            foreach (string key in m_keys)
            {
                DataTable dt = m_tables[key];
                if (dt == null || dt.GetChanges() == null) continue;
                if (string.IsNullOrEmpty(dt.TableName) || (key == m_headerKey && dt.TableName == key))
                    BusinessHelper.UpdateTable(key, dt);
                else
                    BusinessHelper.UpdateTable(dt);
            }
        }
    }

    /// <summary>
    /// Service of a process that keeps each document read by its key, so the tasks of one run work
    /// on one copy. The document type is built with its (ParamArray PrimaryKey) constructor.
    /// </summary>
    public class DocumentInfoCache<T> where T : Document
    {
        private readonly Dictionary<object, T> m_documents = new Dictionary<object, T>();

        public T GetDocument(params object[] PrimaryKey)
        {
            object key = PrimaryKey.Length == 1 ? PrimaryKey[0] : string.Join("|", Array.ConvertAll(PrimaryKey, o => Convert.ToString(o)));
            T doc;
            if (!m_documents.TryGetValue(key, out doc))
            {
                doc = (T)Activator.CreateInstance(typeof(T), new object[] { PrimaryKey });
                m_documents[key] = doc;
            }
            return doc;
        }

        public void AddDocument(object key, T document)
        {
            m_documents[key] = document;
        }

        public bool ContainsKey(object key)
        {
            return m_documents.ContainsKey(key);
        }

        public ICollection<object> Keys
        {
            get { return m_documents.Keys; }
        }
    }

    /// <summary>A row of a document together with its document, for tasks that need the header.</summary>
    [Serializable]
    public class DataDocRow
    {
        public Document Doc;
        public DataRow Row;

        public DataDocRow()
        {
        }

        public DataDocRow(Document Doc, DataRow Row)
        {
            this.Doc = Doc;
            this.Row = Row;
        }
    }
}
