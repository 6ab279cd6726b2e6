using System;

namespace Cyrinex.Expertis.Engine.DataObjects
{
    /// <summary>
    /// Maps a property of a data object to a column of its table. The DAL reads ColumnName to build the
    /// select list and the update statements; IsPrimaryKey columns form the key of updates and deletes;
    /// IsComparable columns are compared with their original value to detect concurrent changes.
    /// </summary>
    [AttributeUsage(AttributeTargets.Property, AllowMultiple = false, Inherited = true)]
    public sealed class ColumnAttribute : Attribute
    {
        public ColumnAttribute(string columnName)
        {
            this.ColumnName = columnName;
            this.IsComparable = true;
        }

        public string ColumnName { get; private set; }

        public bool IsPrimaryKey { get; set; }

        public bool IsComparable { get; set; }
    }
}
