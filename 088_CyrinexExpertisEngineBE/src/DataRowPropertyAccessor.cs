/*
 * Exposes a DataRow through IPropertyAccessor, so callers can read and write the row's columns by
 * name and also keep extra values that have no column, which go in the inherited dictionary.
 * Column names are always checked on the row first. Only names that are not columns fall back to
 * the dictionary, whose keys compare case-insensitively in the invariant culture.
 */
using System;
using System.Collections.Generic;
using System.Data;

namespace Cyrinex.Expertis.Engine.BE
{
    public class DataRowPropertyAccessor : Dictionary<string, object>, IPropertyAccessor
    {
         DataRow m_row;

         public DataRowPropertyAccessor(DataRow row)
             : base(StringComparer.InvariantCultureIgnoreCase)
         {
             m_row = row;
         }

         #region IPropertyAccessor Miembros

         void IPropertyAccessor.Add(string key, object value)
         {
             this.Add(key, value);
         }

         /// <summary>
         /// Unlike IPropertyAccessor.ContainsKey below, this checks only the extra dictionary
         /// values and not the row's columns.
         /// </summary>
         bool IPropertyAccessor.Contains(string key)
         {
             return this.ContainsKey(key);
         }

         #endregion

         #region IPropertyAccessor Miembros

         /// <summary>
         /// Reports true for any column of the row's table, even when the dictionary holds nothing
         /// under that name.
         /// </summary>
         bool IPropertyAccessor.ContainsKey(string key)
         {
             if (m_row.Table.Columns.Contains(key))
                 return true;
             else
                return this.ContainsKey(key);
         }

         #endregion

         #region IPropertyAccessor Miembros

         /// <summary>
         /// A column name always wins, so a dictionary entry with the same name as a column is
         /// never read or written through this indexer. A key that is neither a column nor a stored
         /// value reads as null instead of throwing, and writing such a key adds it to the
         /// dictionary.
         /// </summary>
         object IPropertyAccessor.this[string key]
         {
             get
             {
                 if (m_row.Table.Columns.Contains(key))
                     return m_row[key];
                 else if (this.ContainsKey(key))
                     return base[key];
                 else
                     return null;
             }
             set
             {
                 if (m_row.Table.Columns.Contains(key))
                     m_row[key] = value;
                 else
                     base[key] = value;
             }
         }

         #endregion
     }
}
