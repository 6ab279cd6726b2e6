/*
 * Describes a table as an ordered list of columns. FromDataTable builds it from a DataTable,
 * copying each column in order and marking it as a primary key when it appears in the DataTable's
 * PrimaryKey and as comparable according to Global.IsComparableType.
 */
using System.Collections.Generic;
using System.Data;
using System.Linq;

namespace Cyrinex.Expertis.Engine.DAL
{
    public class TableSchema
    {
        public readonly List<TableColumn> Columns;
        public readonly string TableName;
        private TableColumn[] _primaryKey;

        internal TableSchema(string tableName)
        {
            Columns = new List<TableColumn>();
            TableName = tableName;
        }

        public TableColumn[] PrimaryKey
        {
            get
            {
                // The key is computed on first read and cached, so columns added or flagged
                // afterwards do not change it; a table with no key columns gives an empty array.
                if (_primaryKey == null)
                {
                    _primaryKey = Columns.Where(c => c.IsPrimaryKey).ToArray();
                }
                return _primaryKey;
            }
        }

        public static TableSchema FromDataTable(DataTable dataTable)
        {
            TableSchema schema = new TableSchema(dataTable.TableName);
            for (int i = 0; i < dataTable.Columns.Count; i++)
            {
                DataColumn dataColumn = dataTable.Columns[i];
                TableColumn column = new TableColumn(dataColumn.ColumnName, dataColumn.DataType);
                schema.Columns.Add(column);
                column.IsPrimaryKey = dataTable.PrimaryKey.Contains(dataColumn);
                column.IsComparable = Global.IsComparableType(dataColumn);
            }
            return schema;
        }
    }
}
