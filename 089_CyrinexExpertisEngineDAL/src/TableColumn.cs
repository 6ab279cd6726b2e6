/*
 * Describes one column by name and CLR type, both fixed at construction; the primary-key and
 * comparable flags can be set only inside this library, as TableSchema.FromDataTable does.
 */
using System;

namespace Cyrinex.Expertis.Engine.DAL
{
    public class TableColumn
    {
        public TableColumn(string columnName, Type dataType)
        {
            ColumnName = columnName;
            DataType = dataType;
        }

        public string ColumnName { get; private set; }
        public Type DataType { get; private set; }
        public bool IsPrimaryKey { get; internal set; }
        public bool IsComparable { get; internal set; }
    }
}
