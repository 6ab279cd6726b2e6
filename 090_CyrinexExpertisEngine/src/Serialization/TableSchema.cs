using System;
using System.Data.Common;
using System.Data;

namespace Cyrinex.Expertis.Engine.Serialization
{
	/// <summary>
	/// Class that represents a table column
	/// </summary>
	/// <remarks>
	/// Used to transfer tables between different AppDomains
	/// </remarks>
	[Serializable]
	public class Column
	{
		/// <summary>Column name</summary>
		public string ColumnName;
		/// <summary>Column data type</summary>
		public Type DataType;
		/// <summary>Nullable</summary>
		public bool Nullable;
	}
	/// <summary>
	/// Class that represents a table schema
	/// </summary>
	/// <remarks>
	/// Used to transfer tables between different AppDomains
	/// </remarks>
	[Serializable]
	public class TableSchema
	{
		/// <summary>Table name</summary>
		public string TableName;
		/// <summary>Has RowState column?</summary>
		public bool HasRowState;
		/// <summary>Table columns</summary>
		public Column[] Columns;

		/// <summary>
		/// Return a table schema from a DataTable schema
		/// </summary>
		/// <param name="table">Table</param>
		/// <returns>Return a table schema from a DataTable schema</returns>
		public static TableSchema FromDataTable(DataTable table)
		{
			// One entry per DataTable column, in column order; HasRowState is left false here.
			var cols = new Column[table.Columns.Count];
			for (var iCol = 0; iCol < cols.Length; iCol++)
			{
				var col = table.Columns[iCol];
				// AllowDBNull becomes Nullable, so a column that rejects DBNull is marked
				// non-nullable in the schema.
				cols[iCol] = new Column { ColumnName = col.ColumnName, DataType = col.DataType, Nullable = col.AllowDBNull };
			}
			return new TableSchema { TableName = table.TableName, Columns = cols };
		}
		/// <summary>
		/// Get table schema from data reader
		/// </summary>
		/// <param name="dataReader">Data reader</param>
		/// <param name="tableName">Table name</param>
		/// <returns>Return a table schema from a DataReader schema</returns>
		public static TableSchema FromDataReader(DbDataReader dataReader, string tableName)
		{
			var schemaTable = dataReader.GetSchemaTable();
			// The array is sized by VisibleFieldCount but filled per schema-table row, so both
			// counts must agree or the loop runs past the array.
			var cols = new Column[dataReader.VisibleFieldCount];
			for (var iRow = 0; iRow <= schemaTable.Rows.Count - 1; iRow++)
			{
				var row = schemaTable.Rows[iRow];
				var name = row[SchemaTableColumn.ColumnName].ToString();
				// The schema table stores the CLR type, so this cast needs no conversion; the
				// AllowDBNull cast below expects a bool, not DBNull.
				var type = (Type)row[SchemaTableColumn.DataType];
				var allowNull = (bool)row[SchemaTableColumn.AllowDBNull];
				cols[iRow] = new Column {ColumnName = name, DataType = type, Nullable = allowNull};
			}
			// The table name comes from the caller because a data reader carries none.
			return new TableSchema { TableName = tableName, Columns = cols };
		}
	}
}
