/*
 * Builds OracleCommands that insert, update or delete the row described by an UpdateInfo. Each
 * statement runs inside an anonymous PL/SQL block that copies sql%rowcount into the
 * :FilasAfectadas output parameter, so the caller can read how many rows changed. Values are bound
 * as parameters made by the shared type resolver. The where clause of update and delete compares
 * each field with its parameter, or uses is null when the value is null.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Text;
using Oracle.DataAccess.Client;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Engine.OraDAL
{
    static class OraUpdateUtil
    {
        public static string UpdateRowCountParamName = ":FilasAfectadas";

        public static OracleCommand GetEmptyOraCommand()
        {
            OracleCommand command = new OracleCommand();

            // A timeout of 0 lets the command run without a time limit.
            command.CommandTimeout = 0;
            command.CommandType = CommandType.Text;

            return command;
        }

        public static OracleCommand CreateInsertCommand(UpdateInfo updateInfo)
        {
            const string insertFormat = @"begin insert into {0} ({1}) values ({2}); {3} := sql%rowcount; end;";

            OracleCommand oraCommand = GetEmptyOraCommand();

            StringBuilder insertFields = new StringBuilder();
            StringBuilder insertValues = new StringBuilder();

            // Set once a column has been written and controls the commas, since skipped nulls make
            // the loop index unusable. A=1, B=null, C=2 gives insert into T ("A","C") values
            // (:A,:C); null-valued columns are left out of the statement.
            bool first = false;
            for (int i = 0; i < updateInfo.NewValues.Count; i++)
            {
                UpdateInfoItem newValue = updateInfo.NewValues[i];
                

                if (newValue.Value != null)
                {
                    if (first)
                    {
                        insertFields.Append(",");
                        insertValues.Append(",");
                    }
                    insertFields.Append(GetColumnName(newValue.FieldName));

                    string paramName = GetParameterName(newValue.FieldName);
                    insertValues.Append(paramName);

                    // Parameters are added in the order their placeholders appear.
                    // GetEmptyOraCommand does not set BindByName, and ODP.NET binds by position by
                    // default, so this order must match the text.
                    oraCommand.Parameters.Add(OraAdminData.TypeResolver.CreateParameter(
                        paramName, newValue.Value));

                    first = true;
                }
            }
            // Added last to match {3}, the last placeholder in the block.
            oraCommand.Parameters.Add(UpdateRowCountParamName, OracleDbType.Int32, ParameterDirection.Output);
            oraCommand.CommandText = string.Format(insertFormat
                , updateInfo.TableName
                , insertFields.ToString()
                , insertValues.ToString()
                , UpdateRowCountParamName);


            return oraCommand;
        }

        public static OracleCommand CreateUpdateCommand(UpdateInfo updateInfo)
        {
            const string updateFormat = @"begin update {0} set {1} where {2}; {3} := sql%rowcount; end;";

            OracleCommand oraCommand = GetEmptyOraCommand();
            StringBuilder updateField = new StringBuilder();
            // Unlike insert, every new value goes into SET, null ones included.
            for (int i = 0; i < updateInfo.NewValues.Count; i++)
            {
                UpdateInfoItem newValue = updateInfo.NewValues[i];

                if (i != 0)
                {
                    updateField.Append(",");
                }
                updateField.Append(GetColumnName(newValue.FieldName));

                updateField.Append(" = ");

                string paramName = GetParameterName(newValue.FieldName);
                updateField.Append(paramName);

                oraCommand.Parameters.Add(OraAdminData.TypeResolver.CreateParameter(
                    paramName, newValue.Value));
            }

            // Key values plus old values: a row whose current values differ from OldValues is not
            // matched, and the row count comes back 0. Union drops items that compare equal, so a
            // field is not tested twice.
            List<UpdateInfoItem> valueFilter = updateInfo.KeyValues.Union(updateInfo.OldValues).ToList();
            string sqlFilter = CreateFilter(valueFilter, oraCommand);

            oraCommand.Parameters.Add(UpdateRowCountParamName, OracleDbType.Int32, ParameterDirection.Output);
            oraCommand.CommandText = string.Format(updateFormat
                , updateInfo.TableName
                , updateField.ToString()
                , sqlFilter
                , UpdateRowCountParamName);

            return oraCommand;
        }

        private static string CreateFilter(List<UpdateInfoItem> whereItems, OracleCommand command)
        {
            StringBuilder filter = new StringBuilder();

            for (int i = 0; i < whereItems.Count; i++)
            {
                UpdateInfoItem keyValue = whereItems[i];

                if (i != 0)
                {
                    filter.Append(" and ");
                }

                filter.Append(GetColumnName(keyValue.FieldName));
                if (keyValue.Value != null)
                {
                    filter.Append(" = ");
                    // The w prefix, as in :wNombre, keeps where parameters apart from :Nombre
                    // already used in SET for the same field.
                    string paramName = GetParameterName("w" + keyValue.FieldName);
                    filter.Append(paramName);
                    command.Parameters.Add(OraAdminData.TypeResolver.CreateParameter(
                        paramName, keyValue.Value));
                }
                else
                {
                    // = NULL never matches in SQL, so a null value is tested with is null and
                    // binds no parameter.
                    filter.Append(" is null");
                }
            }
            return filter.ToString();
        }

        public static OracleCommand CreateDeleteCommand(UpdateInfo updateInfo)
        {
            const string deleteFormat = @"begin delete from {0} where {1}; {2} := sql%rowcount; end;";

            OracleCommand oraCommand = GetEmptyOraCommand();
            // Delete filters on KeyValues only.
            string filter = CreateFilter(updateInfo.KeyValues, oraCommand);

            oraCommand.Parameters.Add(UpdateRowCountParamName, OracleDbType.Int32, ParameterDirection.Output);
            oraCommand.CommandText = string.Format(deleteFormat
                , updateInfo.TableName, filter, UpdateRowCountParamName);

            return oraCommand;
        }

        public static string GetParameterName(string field)
        {
            return ":" + field;
        }

        public static string GetColumnName(string column)
        {
            // Upper-cased and quoted, e.g. Nombre gives "NOMBRE"; parameter names above keep the
            // field's original case.
            return "\"" + column.ToUpper() + "\"";
        }
    }
}
