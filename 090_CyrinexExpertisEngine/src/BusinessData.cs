using System;
using System.Collections;
using System.Data;
using System.Runtime.Serialization;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Values of one record by column name, as the business rules receive and return them. Names are
    /// matched ignoring case; a name that is not there reads as null.
    /// </summary>
    [Serializable]
    public class BusinessData : Hashtable, IPropertyAccessor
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

        #region IPropertyAccessor

        bool IPropertyAccessor.Contains(string key)
        {
            return base.ContainsKey(key);
        }

        bool IPropertyAccessor.ContainsKey(string key)
        {
            return base.ContainsKey(key);
        }

        object IPropertyAccessor.this[string key]
        {
            get { return base[key]; }
            set { base[key] = value; }
        }

        void IPropertyAccessor.Add(string key, object value)
        {
            base.Add(key, value);
        }

        #endregion
    }
}
