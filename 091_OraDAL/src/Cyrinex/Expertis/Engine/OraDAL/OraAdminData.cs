/*
 * Runs the Oracle side of the admin data layer. It turns alert filters, raw SQL, stored procedure
 * names and record navigation requests into OracleCommands and runs them on a session connection
 * and transaction from ConnectionManager, either the user one or the system one. Results are
 * copied from readers into RemoteDataTable or RemoteDataSet objects. For those tables, the schema
 * comes from GetSchemaTable and each column value comes through an extractor supplied by the
 * shared TypeResolver. Stored procedure calls become anonymous PL/SQL blocks: the inputs come
 * first as positional :ParN parameters, then one RefCursor output for each expected result set.
 * That cursor count also decides whether callers get a row count, a table or a data set. Other
 * members build satellite joins, send rows one by one as insert commands, and read table, column
 * and foreign-key metadata from the Oracle data dictionary.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Text;
using Oracle.DataAccess.Client;
using Oracle.DataAccess.Types;
using Cyrinex.Expertis.Engine.DAL;
using System.Linq;

namespace Cyrinex.Expertis.Engine.OraDAL
{
    public class OraAdminData : IAdminData
	{
        /// <summary>
        /// Shared by all instances. It gives the column types for BuildTableSchema, the value
        /// extractors for FillDataTableFromReader and the input parameters for
        /// GetOracleStoredProcedure.
        /// </summary>
        internal static readonly IOraTypeResolver TypeResolver = new OraTypeResolver();

        #region IAdminData explicit Members

        public bool AlertFilterExecute(IFilter where, string from)
        {
            string query = OraAlerts.TranslateAlertFilterToQuery(where, from);
            // Runs as a scalar on the user connection through Execute(DbCommand, ExecuteCommand).
            // A count of 3 gives true and a count of 0 gives false.
            int foundElements = Convert.ToInt32(this.Execute(new OracleCommand(query), ExecuteCommand.ExecuteScalar));

            return (foundElements != 0);
        }

        public DataTable GetAlertValues(string from, string select, IFilter where)
        {
            string query = OraAlerts.TranslateAlertValuesToQuery(from, select, where);
            // An empty translation returns null rather than an empty table, so callers must check
            // for null.
            if (String.IsNullOrEmpty(query))
                return null;
            else
                return this.GetDataDb(query, true, false);
        }

        public string[] GetAlertRecipients(string from, string select, IFilter where)
        {
            string query = OraAlerts.TranslateAlertRecipientsToQuery(from, select, where);
            // An empty translation gives an empty array, not null, and no query is sent.
            if (String.IsNullOrEmpty(query))
                return new string[0];

            DataTable recipients = this.GetDataDb(query, true, false);
            return OraAlerts.ProcessEmailRecipients(recipients);
        }

        public DataTable MatchAlert(string from, IFilter where)
        {
            // This translation has no empty check, so the result goes straight to GetDataDb.
            string query = OraAlerts.TranslateAlertToQuery(from, where);
            return this.GetDataDb(query, true, false);
        }


        private void FillDataTableFromReader(DataTable table, bool addWithKey, OracleDataReader datareader)
        {
            // The schema must exist before any row loads, because GetExtractors works from the
            // table's columns and LoadDataRow needs matching column types.
            BuildTableSchema(table, datareader, addWithKey);

            List<ExtractValueDelegate> getTypeCollection = TypeResolver.GetExtractors(table);

            // One buffer is reused for every row; LoadDataRow copies its contents into the new
            // row.
            object[] values = new object[datareader.FieldCount];
            // BeginLoadData suspends notifications, index upkeep and constraints until
            // EndLoadData. Primary key constraints are therefore checked only at the end, where
            // duplicate keys raise a ConstraintException.
            table.BeginLoadData();
            while (datareader.Read())
            {
                for (int ind = 0; ind <= datareader.FieldCount - 1; ind++)
                {
                    ExtractValueDelegate getType = getTypeCollection[ind];
                    // DBNull is tested first, so extractors never receive a null field. A column
                    // without an extractor falls back to the provider's GetValue.
                    if (datareader.IsDBNull(ind))
                        values[ind] = DBNull.Value;
                    else if (getType == null)
                        values[ind] = datareader.GetValue(ind);
                    else
                        values[ind] = getType(datareader, ind);
                }

                // acceptChanges true leaves loaded rows Unchanged. When the table has a primary
                // key, a row whose key matches an existing row updates that row instead of adding
                // one.
                table.LoadDataRow(values, true);
            }
            table.EndLoadData();
        }

        private void BuildTableSchema(DataTable table, OracleDataReader datareader, bool addWithKey)
        {
            List<DataColumn> primaryKeyColumns = new List<DataColumn>();
            DataTable schema = datareader.GetSchemaTable();
            // Columns reported as hidden are skipped, but only when the schema table carries the
            // IsHidden column at all. Such columns are the extra key columns that KeyInfo may add
            // without the query selecting them.
            bool schemaContainsHiddenColumn = schema.Columns.Contains(SchemaTableOptionalColumn.IsHidden);
            for (int ind = 0; ind <= schema.Rows.Count - 1; ind++)
            {
                DataRow schemaRow = schema.Rows[ind];
                if (!schemaContainsHiddenColumn || !(bool)schemaRow[SchemaTableOptionalColumn.IsHidden])
                {
                    Type columnType = TypeResolver.GetTypeFromSchemaRow(schemaRow);
                    DataColumn column = table.Columns.Add((String)schemaRow[SchemaTableColumn.ColumnName], columnType);
                    // String columns take their length limit from the reported column size, so
                    // longer values are rejected on later edits.
                    if (columnType == typeof(String))
                        column.MaxLength = (int)schemaRow[SchemaTableColumn.ColumnSize];
                    if (addWithKey && (bool)schemaRow[SchemaTableColumn.IsKey])
                        primaryKeyColumns.Add(column);
                }
            }
            // The key is assigned only when key info was requested. If no column reports IsKey,
            // the key is an empty array, which means no key.
            if (addWithKey)
                table.PrimaryKey = primaryKeyColumns.ToArray();
        }

        internal DataTable GetDataTable(OracleCommand comm, bool addWithKey)
        {
            // Opens the connection only when it is closed. The connection is not closed
            // afterwards, so it stays owned by its session.
            if (comm.Connection.State == ConnectionState.Closed)
                comm.Connection.Open();

            CommandBehavior commandBehavior = CommandBehavior.Default;
            // KeyInfo makes the provider report key columns, and BuildTableSchema turns them into
            // the table's PrimaryKey.
            if (addWithKey)
                commandBehavior = CommandBehavior.KeyInfo;

            DataTable tbl = new RemoteDataTable();

            // The reader is disposed as soon as the table is filled, and the filled table is
            // returned detached from any reader.
            using (OracleDataReader datareader = comm.ExecuteReader(commandBehavior))
                FillDataTableFromReader(tbl, addWithKey, datareader);
            return tbl;
        }

      
        /// <summary>
        /// Unlike GetDataTable, this does not open the connection, so callers must have opened it
        /// already.
        /// </summary>
        private DataSet GetDataSet(OracleCommand comm, bool addWithKey)
        {
            CommandBehavior commandBehavior = CommandBehavior.Default;
            if (addWithKey)
                commandBehavior = CommandBehavior.KeyInfo;

            DataSet dataSet = new RemoteDataSet();

            using (OracleDataReader datareader = comm.ExecuteReader(commandBehavior))
                do
                {
                    DataTable table = new RemoteDataTable();
                    FillDataTableFromReader(table, addWithKey, datareader);
                    dataSet.Tables.Add(table);
                } while (datareader.NextResult());
            return dataSet;
        }

        protected virtual object Execute(OracleCommand command, ExecuteCommand executeMode, bool system)
        {
            SessionConnection conn = ConnectionManager.GetConnection(system);
            command.Connection = (OracleConnection)conn.Connection;
            command.Transaction = (OracleTransaction)conn.Transaction;
            // A timeout of zero means the command waits without a time limit.
            command.CommandTimeout = 0;

            if (command.Connection.State == ConnectionState.Closed)
                command.Connection.Open();
            
            // Connection and transaction are bound first, because Prepare and execution need an
            // open connection.
            command.Prepare();
            switch (executeMode)
            {
                case ExecuteCommand.NonQuery:
                    return command.ExecuteNonQuery();
                case ExecuteCommand.DataTable:
                    DataSet dsResult = GetDataSet(command, false);
                    // A single result is unwrapped. The table is removed from its set first
                    // because a DataTable can belong to only one DataSet. Two or more results come
                    // back as the whole set.
                    if (dsResult.Tables.Count == 1)
                    {
                        DataTable dt = dsResult.Tables[0];
                        dsResult.Tables.Remove(dt);
                        return dt;
                    }
                    else
                        return dsResult;
                case ExecuteCommand.ExecuteScalar:
                    return command.ExecuteScalar();
                case ExecuteCommand.XmlReader:
                    return command.ExecuteXmlReader();
            }
            // Reached only for an ExecuteCommand value not handled above.
            return null;
        }

        public string ComposeFilter(IFilter filter)
        {
            return filter.Compose(new OraFilterComposer());
        }

		public int ExecuteNonQuery(string procedureName, params object[] @params)
		{
            try
            {
                // Zero cursors makes ExecuteSP return the provider's affected-row count. Only an
                // InvalidCastException during conversion is turned into 0; other exceptions
                // propagate.
                return Convert.ToInt32(this.Execute(procedureName, 0, @params));
            }
            catch (InvalidCastException)
            {
                return 0;
            }
		}

		public DataTable Execute(string procedureName, params object[] @params)
		{
            // One cursor makes ExecuteSP return a DataTable, so this cast matches.
            return (DataTable)this.Execute(procedureName, 1, @params);
		}

        public object Execute(string procedureName, int numberOfQuerys, params object[] @params)
        {
            // Uses the user session connection; ExecuteSys is the same call on the system
            // connection.
            SessionConnection conn = ConnectionManager.GetConnection(false);
            return ExecuteSP(conn, procedureName, numberOfQuerys, @params);
        }

        public int ExecuteNonQuerySys(string procedureName, params object[] @params)
        {
            try
            {
                return Convert.ToInt32(this.ExecuteSys(procedureName, 0, @params));
            }
            catch (InvalidCastException)
            {
                return 0;
            }
        }

        public DataTable ExecuteSys(string procedureName, params object[] @params)
        {
            return (DataTable)this.ExecuteSys(procedureName, 1, @params);
        }

		public object ExecuteSys(string procedureName, int numberOfQuerys, params object[] @params)
		{
            SessionConnection conn = ConnectionManager.GetConnection(true);
            return ExecuteSP(conn, procedureName, numberOfQuerys, @params);
		}

        /// <summary>
        /// numQuerys selects the result: 0 returns the affected-row count, 1 a DataTable, and any
        /// other value, including negatives, a DataSet. For example, ("P", 2, 7) runs "BEGIN P
        /// (:Par0, :Par1, :Par2); END;" and returns a DataSet with two tables.
        /// </summary>
        protected internal virtual object ExecuteSP(SessionConnection conn, string procName, int numQuerys, params object[] @params)
		{
            if (conn.Connection.State == ConnectionState.Closed)
                conn.Connection.Open();

			// The command is disposed on return. The tables it filled are already complete and
			// stay usable.
			using (OracleCommand cx = this.GetOracleStoredProcedure(procName, numQuerys, @params))
			{
                cx.Connection = (OracleConnection)conn.Connection;
                cx.Transaction = (OracleTransaction)conn.Transaction;
			    switch(numQuerys)
			    {
				    case 0:
					    return cx.ExecuteNonQuery() ;
				    case 1:
					    return this.GetDataTable(cx, false);
				    default: 
					    return this.GetDataSet(cx, false);
			    }
			}
		}

        #endregion

        #region IAdminData Members

        public object Execute(DbCommand command, ExecuteCommand executeMode)
        {
            // Only OracleCommand instances are accepted; any other DbCommand fails this cast with
            // InvalidCastException.
            return Execute((OracleCommand)command, executeMode, false);
        }
        public object ExecuteSys(DbCommand command, ExecuteCommand executeMode)
        {
            return Execute((OracleCommand)command, executeMode, true);
        }

        public int GetAutoNumeric()
        {
            // Uses its own connection instead of the session connection, so it runs outside any
            // session transaction and is disposed at the end.
            using (OracleConnection conn = new OracleConnection(AdminData.GetConnectionString()))
            {
                using (OracleCommand comm = this.GetOracleStoredProcedure("xAutoNumericValue", 1))
                {
                    conn.Open();
                    comm.Connection = conn;

                    return Convert.ToInt32(comm.ExecuteScalar());
                }
            }
        }

        public DbConnection GetConnection(string connectionString)
        {
            // The connection is returned unopened; the caller owns it and must open and dispose
            // it.
            return new OracleConnection(connectionString);
        }

        internal OracleCommand GetOracleStoredProcedure(string storedProcedure, int numberOfQuerys, params object[] @params)
        {
            OracleCommand oc = (OracleCommand)this.GetEmptyCommand();

            // A null params array is treated as no inputs.
            int paramsLength = @params == null ? 0 : @params.Length;
            // The starting capacity assumes about eight characters per parameter name including
            // the separator; the builder grows if more are needed.
            StringBuilder paramsName = new StringBuilder((paramsLength + numberOfQuerys) * 8);

            if (@params != null)
            {
                for (int j = 0; j < @params.Length; j++)
                {
                    object param = @params[j];
                    // OracleCommand binds by position by default, so the order in which parameters
                    // are added must match their order in the call text. The names only mark the
                    // positions.
                    string parameterName = ":Par" + j.ToString();

                    OracleParameter parameter = TypeResolver.CreateParameter(parameterName, param);
                    oc.Parameters.Add(parameter);

                    paramsName.Append(parameterName);
                    paramsName.Append(", ");
                }
            }

            for (int i = 0; i < numberOfQuerys; i++)
            {
                // Numbering continues from the current parameter count, so cursors follow the
                // inputs without gaps. With two inputs, the first cursor is :Par2.
                string outParameterName = ":Par" + (oc.Parameters.Count).ToString();
                OracleParameter param = oc.Parameters.Add(outParameterName, OracleDbType.RefCursor);
                param.Direction = System.Data.ParameterDirection.Output;

                paramsName.Append(outParameterName);
                paramsName.Append(", ");
            }

            // The trailing ", " is trimmed. For example, proc X with inputs (5, "a") and one
            // cursor gives "BEGIN X (:Par0, :Par1, :Par2); END;". With no inputs and no cursors it
            // gives "BEGIN X (); END;".
            if (paramsName.Length == 0)
                oc.CommandText = "BEGIN " + storedProcedure + " (); END;";
            else
                oc.CommandText = "BEGIN " + storedProcedure + " (" + paramsName.ToString(0, paramsName.Length - 2) + "); END;";

            return oc;
        }

        public virtual DataTable GetDataDbFromSP(string storedProcedure, bool withSchema, bool system, object[] parameters)
        {
            SessionConnection conn = ConnectionManager.GetConnection(system);
            // Always asks for exactly one cursor. GetDataTable opens the session connection if it
            // is closed.
            using (OracleCommand cx = this.GetOracleStoredProcedure(storedProcedure, 1, parameters))
            {
                cx.Connection = (OracleConnection)conn.Connection;
                cx.Transaction = (OracleTransaction)conn.Transaction;
                return GetDataTable(cx, withSchema);
            }
        }

        public DataTable GetDataDb(string sql, bool withSchema, bool system)
        {
            // Only text that starts with "select " including the space counts as a query. Anything
            // else is taken as a procedure name and wrapped around one output cursor; for example,
            // "GetUsers" becomes "begin GetUsers(:par0); end;".
            if (!sql.Trim().StartsWith("select ", StringComparison.CurrentCultureIgnoreCase))
                sql = "begin " + sql + "(:par0); end;";

            SessionConnection conn = ConnectionManager.GetConnection(system);
            using (OracleCommand cx = new OracleCommand(sql, (OracleConnection)conn.Connection))
            {
                cx.CommandTimeout = 0;
                cx.Transaction = (OracleTransaction)conn.Transaction;
            
                // After the rewrite the text starts with "begin", so this test holds exactly when
                // the wrapping above happened.
                if (!sql.Trim().StartsWith("select ", StringComparison.CurrentCultureIgnoreCase))
                {
                    OracleParameter param = null;
                    param = cx.Parameters.Add(":par0", OracleDbType.RefCursor);
                    param.Direction = ParameterDirection.Output;
                }

                return GetDataTable(cx, withSchema);
            }
        }

        public DataTable GetDataDb(string sql, IFilter filter, bool system, bool withSchema)
        {
            // This overload always throws; filtered reads must use the other members.
            throw new NotSupportedException();
        }

        public DbCommand GetEmptyCommand()
        {
            return OraUpdateUtil.GetEmptyOraCommand();
        }

        public DbConnection GetSystemConnection()
        {
            // Returns an unopened connection built from the system connection string; the caller
            // owns it.
            return new OracleConnection(Cyrinex.Expertis.Engine.DAL.AdminData.GetSystemConnectionString(false));
        }

        /// <summary>
        /// currentPosition holds the navigation columns, and its first row holds the current
        /// record's values. With any action other than NoRows and a null currentPosition, no query
        /// runs and an empty table is returned.
        /// </summary>
        public DataTable GoToRecord(DataTable currentPosition, string view, DataProviderActions recordNavigate, IFilter filter, ProfileFilter profileFilter)
        {
            // bool para saber si se realizará un subselect para poder obtener 
            // solo el primer registro
            bool subSelect = false;

            DataTable tb = new RemoteDataTable();

            string selectField = string.Empty;
            string sortField = String.Empty;
            Filter f = new Filter();
            Filter nuevo = new Filter(FilterUnionOperator.Or);

            DataRow dr = null;

            string tablePrefix = String.Empty;

            if (view == null || view.Length == 0)
            {
                throw new Exception(AdminData.GetMessageText("No se ha porporcionado un nombre de vista"));
            }

            // A select statement is wrapped as a derived table aliased SubSelect, and its columns
            // stay unqualified. A plain view is used as a column prefix only when there is no
            // profile filter or the profile is Current or OwnFilter.
            if (view.TrimStart().StartsWith("select ", StringComparison.CurrentCultureIgnoreCase))
            {
                view = "(" + view + ") SubSelect";
            }
            else if (profileFilter == null || (profileFilter.FilterType == ProfileType.Current
                || profileFilter.FilterType == ProfileType.OwnFilter))
            {
                tablePrefix = view.Trim() + ".";
            }

            if (recordNavigate == DataProviderActions.NoRows)
            {
                NoRowsFilterItem i = new NoRowsFilterItem();
                // NoRows ignores currentPosition and filter and queries the view only with the
                // NoRowsFilterItem condition, keeping the key schema.
                tb = GetDataDb("select * from " + view + " where " + i.Compose(new OraFilterComposer()), true, false);
            }
            else if (currentPosition != null)
            {
                string orden = string.Empty;

                subSelect = true;

                switch (recordNavigate)
                {
                    // First and Last sort ascending or descending on every navigation column and
                    // keep the first row. No filter is built from current values here, so dr stays
                    // null.
                    case DataProviderActions.First:
                    case DataProviderActions.Last:
                        if (recordNavigate == DataProviderActions.Last)
                            orden = " Desc";

                        foreach (System.Data.DataColumn d in currentPosition.Columns)
                        {
                            sortField += "," + tablePrefix + d.ColumnName + orden;
                        }
                        break;

                    // Next and Previous compare keys column by column. For columns A and B with
                    // current row (1, 5), Next builds one group for A > 1 and one for B > 5
                    // together with A = 1, joins the groups with Or and orders by A, B.
                    case DataProviderActions.Next:
                    case DataProviderActions.Previous:

                        FilterOperator filterOperator = FilterOperator.Equal;
                        if (recordNavigate == DataProviderActions.Next)
                            filterOperator = FilterOperator.GreaterThan;
                        else
                        {
                            filterOperator = FilterOperator.LessThan;
                            orden = " Desc";
                        }
                        dr = currentPosition.Rows[0];

                        foreach (System.Data.DataColumn d in currentPosition.Columns)
                        {
                            Filter columnFilter = new Filter();
                            columnFilter.Add(tablePrefix + d.ColumnName, filterOperator, dr[d], d.DataType);
                            // Adds equality on every earlier column, so a later column is compared
                            // only among records that tie on the preceding ones.
                            for (int i = d.Ordinal - 1; i >= 0; i--)
                            {
                                System.Data.DataColumn columnToAdd = currentPosition.Columns[i];
                                columnFilter.Add(tablePrefix + columnToAdd.ColumnName, FilterOperator.Equal, dr[columnToAdd], columnToAdd.DataType);
                            }

                            sortField += "," + tablePrefix + d.ColumnName + orden;
                            nuevo.Add(columnFilter);
                        }

                        break;

                    // Specific combines equality on each non-null column with And. Null columns
                    // become descending sort keys instead of conditions. An empty currentPosition
                    // adds nothing.
                    case DataProviderActions.Specific:
                        if (currentPosition.Rows.Count > 0)
                        {
                            dr = currentPosition.Rows[0];
                            nuevo.UnionOperator = FilterUnionOperator.And;
                            foreach (System.Data.DataColumn d in currentPosition.Columns)
                            {
                                if (dr.IsNull(d))
                                {
                                    sortField = sortField + "," + tablePrefix + d.ColumnName + " Desc";
                                }
                                else
                                {
                                    nuevo.Add(tablePrefix + d.ColumnName, FilterOperator.Equal, dr[d], d.DataType);
                                }
                            }
                        }
                        break;
                }

                // Removes the leading comma that each appended sort key brings.
                if ((sortField != null) && (sortField.Length > 0))
                    sortField = sortField.Substring(1);

                // selectField stays empty on every path, so this always selects all columns.
                string sentence = "select " + selectField + "* from " + view;

                // The navigation conditions and the caller's filter are nested as separate groups
                // in f, so each group keeps its own union operator.
                if (nuevo.Count > 0)
                    f.Add(nuevo);
                if (filter != null)
                    f.Add(filter);

                if (f.Count > 0)
                    sentence = sentence + " where " + f.Compose(new OraFilterComposer());

                if (!String.IsNullOrEmpty(sortField))
                    sentence = sentence + " order by " + sortField + " NULLS FIRST ";

                // Oracle assigns rownum before ORDER BY within one query block. The ordered query
                // is therefore nested so that rownum = 1 picks the first row after sorting.
                if (subSelect)
                    sentence = "select * from  (" + sentence + ")  where  rownum = 1";

                tb = GetDataDb(sentence, true, false);
                // The table is named after the view text, which for select statements is the
                // wrapped "(...) SubSelect" form.
                tb.TableName = view;

                // si no se encuentra registro se busca el registro actual exacto
                if (recordNavigate != DataProviderActions.Specific)
                    if (tb != null && tb.Rows.Count == 0 && dr != null)
                    {
                        // dr is set only by Next and Previous, so only they fall back to the exact
                        // current record when nothing lies beyond it. This re-query uses equality
                        // on all columns and does not apply the caller's filter.
                        nuevo.Clear();
                        nuevo.UnionOperator = FilterUnionOperator.And;
                        foreach (System.Data.DataColumn d in currentPosition.Columns)
                        {
                            nuevo.Add(tablePrefix + d.ColumnName, FilterOperator.Equal, dr[d], d.DataType);
                        }
                        sentence = "select * from " + view + " where " + nuevo.Compose(new OraFilterComposer());
                        tb = GetDataDb(sentence, true, false);
                    }
            }
            return tb;
        }

        public void UpdateAutoNumeric(int value)
        {
            // Runs on its own connection, outside the session transaction, with value written into
            // the command text and a RefCursor output bound as :par0.
            using (OracleConnection conn = new OracleConnection(AdminData.GetConnectionString()))
            {
                using (OracleCommand comm = new OracleCommand("exec sxUpdateAutonumerico " + value, conn))
                {
                    comm.CommandTimeout = 0;

                    OracleParameter param = null;
                    param = comm.Parameters.Add(":par0", OracleDbType.RefCursor);
                    param.Direction = ParameterDirection.Output;

                    conn.Open();
                    comm.ExecuteNonQuery();
                }
            }
        }

        public DataSet GetUserMenuPrograms(Guid userId)
        {
            string storedProcedure = "GetUserMenuPrograms";

            // Three cursors makes ExecuteSP return a DataSet of three tables. userId is bound as
            // the single input :Par0, and the call uses the system connection.
            return (DataSet)ExecuteSys(storedProcedure, 3, userId);
        }

        public SelectBuilder GetSelectBuilder()
        {
            return new OraSelectBuilder();
        }

        public string DecryptPassword(string connectionString)
        {
            OracleConnectionStringBuilder csb = new OracleConnectionStringBuilder(connectionString);
            csb.Password = Cyrinex.Expertis.Engine.DAL.AdminData.Encrypt(csb.Password);
            return csb.ConnectionString;
        }

        public string SetProfileCriteria(string sentence, ProfileFilter profileFilter)
        {
            // The profile filter is not applied here; the sentence is returned unchanged.
            return sentence;
        }

        public string CreateParameterName(string field)
        {
            return OraUpdateUtil.GetParameterName(field);
        }

        public void DeleteServerChecks(Guid processId, FilterType type)
        {
            DbCommand comm = GetEmptyCommand();
            switch (type)
            {
                case FilterType.Numeric:
                    // The process id is written as upper-case text and passed through
                    // Global.Quoted before being embedded in the delete statement. The statement
                    // runs on the user session connection.
                    comm.CommandText = "Delete From xNumericCheck Where IdProcess = " + Global.Quoted(processId.ToString().ToUpper());
                    break;
                case FilterType.Text:
                    comm.CommandText = "Delete From xTextCheck Where IdProcess = " + Global.Quoted(processId.ToString().ToUpper());
                    break;
                default:
                    break;
            }
            this.Execute(comm, ExecuteCommand.NonQuery);
        }

        #endregion

        public string GetColumnName(string column)
        {
            return OraUpdateUtil.GetColumnName(column);
        }

        public DbCommand GetCommand(string procedureName, int numberOfQuerys, params object[] @params)
        {
            // The command is returned without a connection or transaction; the caller must assign
            // both before executing it.
            return GetOracleStoredProcedure(procedureName, numberOfQuerys, @params);
        }



        public System.Type GetExtractorType()
        {
            // Reports the runtime type of the shared resolver instance, not its declared
            // interface.
            return OraAdminData.TypeResolver.GetType();
        }

        public DbCommand GetCommandForUpdate(UpdateInfo updateInfo)
        {
            // Only New, Modified and Deleted rows map to a command; any other state throws
            // InvalidOperationException.
            switch (updateInfo.State)
            {
                case DataObjects.DataObjectState.New:
                    return OraUpdateUtil.CreateInsertCommand(updateInfo);
                case DataObjects.DataObjectState.Modified:
                    return OraUpdateUtil.CreateUpdateCommand(updateInfo);
                case DataObjects.DataObjectState.Deleted:
                    return OraUpdateUtil.CreateDeleteCommand(updateInfo);
                default:
                    throw new InvalidOperationException();
            }
        }


        public int ExecuteNonQuery(DbCommand command)
        {
            // The command must already have an open connection. When the command carries the
            // row-count output parameter, that value replaces the provider's result, so BulkCopy's
            // zero test reflects the count reported by the generated statement.
            int recordsUpdated = command.ExecuteNonQuery();
            if (command.Parameters.Contains(OraUpdateUtil.UpdateRowCountParamName))
                recordsUpdated = ((OracleDecimal)command.Parameters[OraUpdateUtil.UpdateRowCountParamName].Value).ToInt32();
            return recordsUpdated;
        }


        /// <summary>
        /// Each satellite is left outer joined on its own primary key columns, which must exist
        /// with the same names in the main table. For example, main TbA with satellite TbAExt keyed
        /// on IdA gives "... From TbA left outer join TbAExt on TbA.IdA = TbAExt.IdA". Multi-column
        /// keys are joined with " and ".
        /// </summary>
        public string ComposeQuerySatellites(TableSchema mainTable, IList<TableSchema> satelliteTables)
        {
            string select = "Select ";
            select += SelectSatelliteFields(mainTable, satelliteTables);
            string from = " From " + mainTable.TableName;
            foreach (var satelliteSchema in satelliteTables)
            {
                from += " left outer join " + satelliteSchema.TableName + " on ";

                var masterKeyColumns = from field in satelliteSchema.Columns
                                       where field.IsPrimaryKey
                                       select field.ColumnName;
                int count = 0;
                foreach (string col in masterKeyColumns)
                {
                    if (count != 0)
                    {
                        from += " and ";
                    }
                    from += mainTable.TableName + "." + col + " = " + satelliteSchema.TableName + "." + col;
                    count++;
                }
            }
            return select + from;
        }

        private string SelectSatelliteFields(TableSchema mainTable, IList<TableSchema> satelliteTables)
        {
            // Names are compared without case, and main table columns are added first. A satellite
            // column whose name is already present is dropped: for TbA(IdA, Name) and TbB(IdA,
            // Extra), TbB contributes only Extra. A repeated name within the main table makes Add
            // throw ArgumentException.
            var fields = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            foreach (var field in mainTable.Columns)
            {
                fields.Add(field.ColumnName, mainTable.TableName + "." + field.ColumnName);
            }
            foreach (var satelliteSchema in satelliteTables)
            {
                foreach (var field in satelliteSchema.Columns)
                {
                    if (!fields.ContainsKey(field.ColumnName))
                    {
                        fields.Add(field.ColumnName, satelliteSchema.TableName + "." + field.ColumnName);
                    }
                }
            }
            return String.Join(", ", fields.Values.ToArray());
        }


        private static object CleanValue(object value)
        {
            // Empty strings and DBNull both become null, so BulkCopy leaves those columns out of
            // the insert. Whitespace-only strings pass through unchanged.
            if (value is string && String.IsNullOrEmpty((string)value))
                return null;
            
            if (value is DBNull)
                return null;
            
            return value;
        }

        public void BulkCopy(DataTable data)
        {
            // Rows are inserted one at a time through generated insert commands on the user
            // session connection and transaction, not through a bulk-load API.
            for (int i = 0; i < data.Rows.Count; i++)
            {
                DataRow row = data.Rows[i];
                UpdateInfo ui = new UpdateInfo(data.TableName, DataObjects.DataObjectState.New);
                for (int j = 0; j < data.Columns.Count; j++)
                {
                    object value = CleanValue(row[j]);
                    if (value != null)
                        ui.NewValues.Add(data.Columns[j].ColumnName, value);
                }

                using (DbCommand comm = GetCommandForUpdate(ui))
                {
                    SessionConnection conn = ConnectionManager.GetConnection(false);
                    comm.Connection = conn.Connection;
                    comm.Transaction = conn.Transaction;

                    if (comm.Connection.State == ConnectionState.Closed)
                        comm.Connection.Open();

                    int recordsUpdated = ExecuteNonQuery(comm);
                    // An insert that reports zero rows stops the loop with DBConcurrencyException.
                    // Rows processed earlier are already accepted and remain inserted in the
                    // session transaction.
                    if (recordsUpdated == 0)
                        throw new DBConcurrencyException("Error de concurrencia en actualización. Los datos han sido modificados por otro usuario.");
                }

                // Accepting each row only after its insert succeeds leaves the failing row and all
                // later rows in their original state.
                row.AcceptChanges();
            }
        }

        public IList<Cyrinex.Expertis.Engine.DAL.DBStructure.DBField> GetDBFields()
        {
            // Lists columns of non-temporary tables whose names start with TB, using the
            // owner-qualified ALL_ dictionary views. A left join to primary-key constraint columns
            // supplies each column's key position, or null when the column is not in a key.
            string sentence = @"SELECT C.TABLE_NAME, C.COLUMN_NAME,
  C.COLUMN_ID AS colorder,
  PK.POSITION AS ESCLAVEPRIMARIA,
  C.NULLABLE AS IsNullable
FROM ALL_TAB_COLUMNS C
INNER JOIN ALL_TABLES T
ON C.OWNER       = T.OWNER
AND C.TABLE_NAME = T.TABLE_NAME
LEFT JOIN
  (SELECT CON.OWNER,
    CON.TABLE_NAME,
    COL.COLUMN_NAME,
    COL.POSITION
  FROM ALL_CONSTRAINTS CON,
    ALL_CONS_COLUMNS COL
  WHERE CON.CONSTRAINT_NAME = COL.CONSTRAINT_NAME
  AND CON.OWNER             = COL.OWNER
  AND (CON.CONSTRAINT_TYPE  = 'P')
  ) PK
ON PK.OWNER        = T.OWNER
AND PK.TABLE_NAME  = T.TABLE_NAME
AND PK.COLUMN_NAME = C.COLUMN_NAME
WHERE T.TEMPORARY    = 'N'
AND C.TABLE_NAME LIKE 'TB%'";

            var list = new List<Expertis.Engine.DAL.DBStructure.DBField>();
            // The column-order text "TABLE_NAME, colorder" is passed to
            // AdminData.GetCommandForSerialize together with the sentence.
            using (var comm = Cyrinex.Expertis.Engine.DAL.AdminData.GetCommandForSerialize(sentence, null, null, "TABLE_NAME, colorder", null))
                using (var dr = comm.ExecuteReader())
                {
                    while (dr.Read())
                    {
                        // Fields are read by position. Oracle NUMBER columns come back as decimal
                        // and are cast to int. IsPk is true only for key position 1, so in a
                        // two-column key only the first column is marked. IsNullable is true for
                        // the dictionary flag "Y".
                        list.Add(new Expertis.Engine.DAL.DBStructure.DBField
                        {
                            TableName = dr.GetString(0),
                            FieldName = dr.GetString(1),
                            Order = (int)dr.GetDecimal(2),
                            IsPk = !dr.IsDBNull(3) && (int)dr.GetDecimal(3) == 1,
                            IsNullable = dr.GetString(4) == "Y",
                        });
                    }
                }
            return list;
        }

        public IList<Expertis.Engine.DAL.DBStructure.DBRelation> GetDBRelations()
        {
            // Pairs each column of a foreign key ('R') constraint on TB tables with the referenced
            // key column at the same position, through R_OWNER and R_CONSTRAINT_NAME.
            string sentence = @"SELECT CONR.CONSTRAINT_NAME,
  COLP.TABLE_NAME  AS tablaprim,
  COLP.COLUMN_NAME AS colprim,
  COLR.TABLE_NAME  AS tablarel,
  COLR.COLUMN_NAME AS colrel,
  COLR.POSITION    AS orden
FROM ALL_CONSTRAINTS CONR
INNER JOIN ALL_CONS_COLUMNS COLR
ON CONR.OWNER            = COLR.OWNER
AND CONR.CONSTRAINT_NAME = COLR.CONSTRAINT_NAME
INNER JOIN ALL_CONS_COLUMNS COLP
ON COLP.OWNER              = CONR.R_OWNER
AND COLP.CONSTRAINT_NAME   = CONR.R_CONSTRAINT_NAME
AND COLP.POSITION          = COLR.POSITION
WHERE CONR.CONSTRAINT_TYPE = 'R'
AND COLR.TABLE_NAME LIKE 'TB%'";
            var list = new List<Expertis.Engine.DAL.DBStructure.DBRelation>();
            using (var comm = Cyrinex.Expertis.Engine.DAL.AdminData.GetCommandForSerialize(sentence, null, null, "CONSTRAINT_NAME, Orden", null))
                using (var dr = comm.ExecuteReader())
                {
                    // RelationId increases each time the constraint name changes from the previous
                    // row, so the columns of one multi-column constraint share an id. For rows
                    // FK1, FK1, FK2 the ids are 1, 1, 2, which depends on rows arriving grouped by
                    // constraint name.
                    string lastConstraintName = null;
                    int relationId = 0;
                    while (dr.Read())
                    {
                        var constraintName = dr.GetString(0);
                        if (constraintName != lastConstraintName)
                        {
                            relationId++;
                        }
                        lastConstraintName = constraintName;
                        list.Add(new Expertis.Engine.DAL.DBStructure.DBRelation
                        {
                            RelationId = relationId,
                            MainTable = dr.GetString(1),
                            MainField = dr.GetString(2),
                            RelatedTable = dr.GetString(3),
                            RelatedField = dr.GetString(4),
                            Order = (int)dr.GetDecimal(5)
                        });
                    }
                }

            return list;
        }
    }
}
