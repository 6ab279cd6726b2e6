using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Runtime.Serialization;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Values of one record by column name, as the business rules receive and return them. Names are
    /// matched ignoring case; a name that is not there reads as null. The screens handle it as a
    /// Dictionary(Of String, Object); the engine walks it as the DictionaryEntry items of a
    /// dictionary and reaches it by keys typed as object.
    /// </summary>
    [Serializable]
    public class BusinessData : Dictionary<string, object>, IPropertyAccessor
    {
        public BusinessData() : base(StringComparer.InvariantCultureIgnoreCase)
        {
        }

        /// <summary>
        /// Takes every column of the row; a deleted row gives its original values.
        /// </summary>
        public BusinessData(DataRow row) : this()
        {
            if (row != null)
            {
                DataRowVersion version = row.RowState == DataRowState.Deleted ? DataRowVersion.Original : DataRowVersion.Default;
                foreach (DataColumn col in row.Table.Columns)
                {
                    this[col.ColumnName] = row[col, version];
                }
            }
        }

        public BusinessData(DataRowView rowView) : this(rowView == null ? null : rowView.Row)
        {
        }

        protected BusinessData(SerializationInfo info, StreamingContext context) : base(info, context)
        {
        }

        /// <summary>
        /// The value of the name, or null when the record has no such name.
        /// </summary>
        public new object this[string key]
        {
            get
            {
                object value;
                return TryGetValue(key, out value) ? value : null;
            }
            set
            {
                base[key] = value;
            }
        }

        public bool Contains(string key)
        {
            return ContainsKey(key);
        }

        public bool ContainsKey(object key)
        {
            string name = key as string;
            return name != null && base.ContainsKey(name);
        }

        public object this[object key]
        {
            get { return this[(string)key]; }
            set { this[(string)key] = value; }
        }

        /// <summary>
        /// Walks the values as DictionaryEntry items (name and value).
        /// </summary>
        public new IDictionaryEnumerator GetEnumerator()
        {
            return ((IDictionary)this).GetEnumerator();
        }
    }
}
