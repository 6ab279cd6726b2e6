/*
 * Builds text SqlCommands for insert, update (optionally upsert) and delete from an UpdateInfo.
 * Column lists are assembled here, while values and WHERE clauses are rendered through
 * SqlFilterComposer, so most values are inlined as SQL literals. A value that FormatValue cannot
 * render as a literal, which is a byte array, is bound as a parameter on the same command instead.
 * In upsert mode the update and the fallback insert share one command, so they share its parameter
 * collection.
 */
using Cyrinex.Expertis.Engine.DAL;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Text;

namespace Cyrinex.Expertis.Engine.SqlDAL
{
    internal static class SqlUpdateUtil
    {
        private static string fieldSeparator = ", ";

		public static SqlCommand GetEmptySqlCommand()
		{
			SqlCommand res = new SqlCommand();
			// A timeout of 0 lets the command run without a time limit.
			res.CommandTimeout = 0;
			res.CommandType = CommandType.Text;
			return res;
		}

		public static SqlCommand CreateInsertCommand(UpdateInfo updateInfo)
        {
			SqlCommand res = GetEmptySqlCommand();
            res.CommandText = CreateInsertCommandText(updateInfo.NewValues, updateInfo.TableName, res);
            return res;
        }

		private static string CreateInsertCommandText(IList<UpdateInfoItem> updateInfoItems, string tableName, SqlCommand command)
		{
			string sqlInsert = "insert into {0} ({1}) values ({2})";
			StringBuilder colNames = new StringBuilder();
			StringBuilder colValues = new StringBuilder();
			bool currFieldAdded = false;
			for (int i = 0; i < updateInfoItems.Count; i++)
			{
				UpdateInfoItem item = updateInfoItems[i];
				// Items with a null Value are left out of both lists, so those columns take
				// whatever the table gives them on insert.
				if (item.Value != null)
				{
					// The separator goes in only once a column has been written, so skipped
					// leading items leave no stray comma.
					if (currFieldAdded)
					{
						colNames.Append(fieldSeparator);
						colValues.Append(fieldSeparator);
					}
					colNames.Append(GetColumnName(item.FieldName));
					AppendValueOrParameter(colValues, item, command);
					currFieldAdded = true;
				}
			}
			return string.Format(sqlInsert, tableName, colNames.ToString(), colValues.ToString());
		}
		
		/// <summary>
		/// Create the command for update operation.
		/// </summary>
		/// <param name="updateInfo">The <see cref="UpdateInfo"/></param>
		/// <returns>Sql command for the operation</returns>
		public static SqlCommand CreateUpdateCommand(UpdateInfo updateInfo)
		{
			string sqlUpdate = "update {0} set {1} where {2}";
			SqlCommand command = GetEmptySqlCommand();
			StringBuilder newValuesSet = new StringBuilder();
			for (int i = 0; i < updateInfo.NewValues.Count; i++)
			{
				UpdateInfoItem item = updateInfo.NewValues[i];
				if (i != 0) newValuesSet.Append(fieldSeparator);
				newValuesSet.Append(GetColumnName(item.FieldName));
				newValuesSet.Append(" = ");
				AppendValueOrParameter(newValuesSet, item, command);
			}
			// The WHERE clause matches the key columns and the old values together, so the update
			// only hits a row still holding those old values.
			List<UpdateInfoItem> filterItems = updateInfo.KeyValues.Union(updateInfo.OldValues).ToList();
			string filterSet = CreateFilter(filterItems);
			string strUpdate = string.Format(sqlUpdate, updateInfo.TableName, newValuesSet.ToString(), filterSet);

			if (updateInfo.CreateUpsert)
			{
				// If the update touched no rows, the insert in the same batch runs instead.
				string sqlInsert = ";\r\nif @@ROWCOUNT = 0\r\n\t{0}";
				// The insert gets the new values plus each key column whose name is not already
				// among the new values, so no column is listed twice.
				string insertCommandText = CreateInsertCommandText(updateInfo.NewValues
					.Union(updateInfo.KeyValues.Where(key => !updateInfo.NewValues.Any(newValue => newValue.FieldName == key.FieldName)))
					.ToList(), updateInfo.TableName, command);
				strUpdate += string.Format(sqlInsert, insertCommandText);
			}
			command.CommandText = strUpdate;
			return command;
		}
		/// <summary>
		/// Create the command for delete operation.
		/// </summary>
		/// <param name="updateInfo">The <see cref="UpdateInfo"/></param>
		/// <returns>Sql command for the operation</returns>
		public static SqlCommand CreateDeleteCommand(UpdateInfo updateInfo)
		{
			string sqlDelete = "delete from {0} where {1}";
			SqlCommand command = GetEmptySqlCommand();
			// Only the key values form the WHERE clause of a delete.
			string filterString = CreateFilter(updateInfo.KeyValues);
			command.CommandText = string.Format(sqlDelete, updateInfo.TableName, filterString);
			return command;
		}
		/// <summary>
		/// Creates filter sql for the specified updateInfo.
		/// </summary>
		/// <param name="infoList">The <see cref="UpdateInfo"/> to create filter.</param>
		/// <returns>The filter sql for the updateInfo instance.</returns>
		private static string CreateFilter(List<UpdateInfoItem> infoList)
		{
			Filter filter = new Filter();
			for (int i = 0; i < infoList.Count; i++)
			{
				UpdateInfoItem item = infoList[i];
				// A null value turns into an "is null" test, since an equality against null would
				// match no row.
				if (item.Value == null)
				{
					filter.Add(new IsNullFilterItem(item.FieldName));
				}
				else
				{
					filter.Add(item.FieldName, item.Value);
				}
			}
			return SqlFilterComposer.Compose(filter);
		}

		private static void AppendValueOrParameter(StringBuilder strFieldValue, UpdateInfoItem item, SqlCommand command)
		{
			string strValue = SqlFilterComposer.FormatValue(item.Value);
			// FormatValue returns null only for a byte array, which is then sent as a parameter
			// named after the field.
			if (strValue == null)
			{
				strValue = GetParameterName(item.FieldName);
				// The name check lets an upsert reuse a parameter that the update part already
				// added for the same field.
				if (!command.Parameters.Contains(strValue))
				{
					command.Parameters.AddWithValue(strValue, item.Value);
				}
			}
			strFieldValue.Append(strValue);
		}

		/// <summary>
		/// Gets the name of the parameter for the specified filed.
		/// </summary>
		/// <param name="fieldName">The name of the field</param>
		/// <returns>The name of the parameter</returns>
		public static string GetParameterName(string fieldName)
		{
			// Only brackets at the ends are stripped: "[Photo]" gives "@Photo".
			return "@" + fieldName.Trim('[', ']');
		}

		public static string GetColumnName(string columnName)
		{
			// Unbracketed dotted names are split per part: "dbo.Items" becomes "[dbo].[Items]".
			if (!columnName.StartsWith("["))
			{
				return "[" + columnName.Replace(".", "].[") + "]";
			}
			return columnName;
		}
    }
}
