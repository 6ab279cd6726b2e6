/*
 * Carries out the engine's data-access calls for SQL Server. It runs stored procedures and ad hoc
 * text on the session connection and transaction that ConnectionManager hands out, either for the
 * system database or for the data database. It turns readers into RemoteDataTable and
 * RemoteDataSet results and builds the select text for record navigation, profiles, alerts and
 * schema queries. Stored procedure calls go through GetStoredProcedure, which matches positional
 * values to parameter templates kept in a static cache shared by every instance and thread.
 * Connections, commands, parameter derivation and bulk copy come from protected virtual factories,
 * so a subclass can swap them while the rest stays the same.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Text;
using System.Xml;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.DAL.DBStructure;

namespace Cyrinex.Expertis.Engine.SqlDAL
{
    /// <summary>
    /// SQL Server provider of the engine's data layer. AdminData creates it from the settings
    /// (DBProviderAssembly, DBProviderClass) and hands it every call; the Sys variants run against
    /// the system database and the others against the session's data database.
    /// </summary>
    public class SqlAdminData : IAdminData
    {
        private const string ReturnValueParameterName = "@RETURN_VALUE";

        /// <summary>
        /// Keyed by connection string, a bar and the procedure name, compared ignoring case, so the
        /// same procedure on two databases gets separate entries. Every read and write takes a lock
        /// on the dictionary itself.
        /// </summary>
        private static readonly Dictionary<string, ParameterTemplate[]> s_ParameterCache =
            new Dictionary<string, ParameterTemplate[]>(StringComparer.OrdinalIgnoreCase);

        /// <summary>
        /// Parameter of a stored procedure as derived from the database, kept so each procedure is
        /// asked for only once.
        /// </summary>
        private class ParameterTemplate
        {
            /// <summary>
            /// Always begins with '@', because GetParameterTemplates adds it when the derived name
            /// lacks it.
            /// </summary>
            public string Name;
            public ParameterDirection Direction;
            /// <summary>
            /// DbType and Size are applied only to output, input-output and return-value
            /// parameters; input parameters take their type from the value they are given.
            /// </summary>
            public DbType DbType;
            public int Size;
        }

        #region Provider objects

        /// <summary>
        /// Every connection this provider opens comes from here.
        /// </summary>
        protected virtual DbConnection CreateConnection(string connectionString)
        {
            return new SqlConnection(connectionString);
        }

        /// <summary>
        /// Every command this provider builds comes from here.
        /// </summary>
        protected virtual DbCommand CreateCommand()
        {
            // Commands start empty; every caller sets connection, transaction, timeout and text
            // itself.
            return SqlUpdateUtil.GetEmptySqlCommand();
        }

        /// <summary>
        /// Fills the parameters of a stored procedure command from the database's own description
        /// of the procedure. The command comes with its open connection and transaction.
        /// </summary>
        protected virtual void DeriveParameters(DbCommand command)
        {
            // SqlCommandBuilder asks the server for the procedure's parameters, @RETURN_VALUE
            // included, so the command must already carry an open connection and the transaction
            // in use.
            SqlCommandBuilder.DeriveParameters((SqlCommand)command);
        }

        protected virtual DbConnectionStringBuilder CreateConnectionStringBuilder(string connectionString)
        {
            // DecryptPassword uses this builder to read the Password key and write it back.
            return new SqlConnectionStringBuilder(connectionString);
        }

        /// <summary>
        /// Copies the rows of the table into the table of the same name in one bulk operation.
        /// </summary>
        protected virtual void BulkCopy(DbConnection connection, DbTransaction transaction, DataTable data)
        {
            using (SqlBulkCopy bulkCopy = new SqlBulkCopy((SqlConnection)connection, SqlBulkCopyOptions.Default, (SqlTransaction)transaction))
            {
                // A timeout of zero lets the copy run for as long as it needs.
                bulkCopy.BulkCopyTimeout = 0;
                bulkCopy.DestinationTableName = data.TableName;
                // Columns are mapped by name, so the DataTable's column order does not have to
                // follow the destination table's order.
                foreach (DataColumn column in data.Columns)
                {
                    bulkCopy.ColumnMappings.Add(column.ColumnName, column.ColumnName);
                }
                bulkCopy.WriteToServer(data);
            }
        }

        #endregion

        #region Reading results

        private static void FillDataTableFromReader(DataTable table, bool addWithKey, DbDataReader datareader)
        {
            // ordinals[i] is the reader position of table column i; skipped hidden columns make
            // the two positions differ.
            int[] ordinals = BuildTableSchema(table, datareader, addWithKey);

            object[] values = new object[ordinals.Length];
            // BeginLoadData suspends notifications, index upkeep and constraints while the rows
            // load; EndLoadData turns them back on and checks the constraints at that point.
            table.BeginLoadData();
            while (datareader.Read())
            {
                for (int ind = 0; ind < ordinals.Length; ind++)
                {
                    // The same values array is reused for every row, since LoadDataRow copies its
                    // items into the new row.
                    values[ind] = datareader.GetValue(ordinals[ind]);
                }
                // With acceptChanges true the rows arrive as Unchanged; when the table has a
                // primary key, a row whose key is already there updates that row instead of adding
                // a second one.
                table.LoadDataRow(values, true);
            }
            table.EndLoadData();
        }

        /// <summary>
        /// Adds the reader's visible columns to the table and returns their ordinals in the reader.
        /// </summary>
        private static int[] BuildTableSchema(DataTable table, DbDataReader datareader, bool addWithKey)
        {
            List<int> ordinals = new List<int>();
            List<DataColumn> primaryKeyColumns = new List<DataColumn>();
            // A reader that reports no schema table gives a table with no columns and an empty
            // ordinal list, so no values are read.
            DataTable schema = datareader.GetSchemaTable();
            if (schema == null)
            {
                return ordinals.ToArray();
            }

            // Hidden columns, which the server can add to send key information, are left out of
            // both the table and the ordinal list.
            bool schemaContainsHiddenColumn = schema.Columns.Contains(SchemaTableOptionalColumn.IsHidden);
            for (int ind = 0; ind < schema.Rows.Count; ind++)
            {
                DataRow schemaRow = schema.Rows[ind];
                if (schemaContainsHiddenColumn && schemaRow[SchemaTableOptionalColumn.IsHidden] is bool && (bool)schemaRow[SchemaTableOptionalColumn.IsHidden])
                {
                    continue;
                }

                string columnName = schemaRow[SchemaTableColumn.ColumnName] as string;
                if (!string.IsNullOrEmpty(columnName) && table.Columns.Contains(columnName))
                {
                    // The same name twice in one select: the second column gets a number, as data adapters do.
                    int suffix = 1;
                    // For example, a select that returns two columns named Codigo gives Codigo and
                    // Codigo1; if Codigo1 is already taken, the second becomes Codigo2.
                    while (table.Columns.Contains(columnName + suffix))
                    {
                        suffix++;
                    }
                    columnName = columnName + suffix;
                }

                // When no data type is reported, the column falls back to object.
                Type columnType = schemaRow[SchemaTableColumn.DataType] as Type ?? typeof(object);
                DataColumn column = table.Columns.Add(columnName, columnType);
                // Only string columns get a MaxLength, and only when the reported size is a
                // positive int.
                if (columnType == typeof(string) && schemaRow[SchemaTableColumn.ColumnSize] is int && (int)schemaRow[SchemaTableColumn.ColumnSize] > 0)
                {
                    column.MaxLength = (int)schemaRow[SchemaTableColumn.ColumnSize];
                }
                // Key columns are collected only when the caller asked for keys.
                if (addWithKey && schemaRow[SchemaTableColumn.IsKey] is bool && (bool)schemaRow[SchemaTableColumn.IsKey])
                {
                    primaryKeyColumns.Add(column);
                }
                // The reader's own ordinal is stored, not the table position, so that
                // FillDataTableFromReader reads the right value for each column.
                ordinals.Add((int)schemaRow[SchemaTableColumn.ColumnOrdinal]);
            }

            if (addWithKey)
            {
                // An empty list leaves the table with no primary key.
                table.PrimaryKey = primaryKeyColumns.ToArray();
            }
            return ordinals.ToArray();
        }

        /// <summary>
        /// Opens the command's connection when it is closed and leaves it open afterwards. With
        /// addWithKey the reader runs with KeyInfo, so the table gets the key columns as its
        /// primary key.
        /// </summary>
        internal DataTable GetDataTable(DbCommand comm, bool addWithKey)
        {
            if (comm.Connection.State == ConnectionState.Closed)
            {
                comm.Connection.Open();
            }

            CommandBehavior commandBehavior = CommandBehavior.Default;
            if (addWithKey)
            {
                commandBehavior = CommandBehavior.KeyInfo;
            }

            DataTable tbl = new RemoteDataTable();
            using (DbDataReader datareader = comm.ExecuteReader(commandBehavior))
            {
                FillDataTableFromReader(tbl, addWithKey, datareader);
            }
            return tbl;
        }

        /// <summary>
        /// Makes one RemoteDataTable for each result set, in the order the command returns them. It
        /// does not open the connection, so callers open it first, as Execute and ExecuteSP do.
        /// </summary>
        private DataSet GetDataSet(DbCommand comm, bool addWithKey)
        {
            CommandBehavior commandBehavior = CommandBehavior.Default;
            if (addWithKey)
            {
                commandBehavior = CommandBehavior.KeyInfo;
            }

            DataSet dataSet = new RemoteDataSet();
            using (DbDataReader datareader = comm.ExecuteReader(commandBehavior))
            {
                // The do-while reads the first set before calling NextResult, so a command that
                // returns no result set still yields one empty table.
                do
                {
                    DataTable table = new RemoteDataTable();
                    FillDataTableFromReader(table, addWithKey, datareader);
                    dataSet.Tables.Add(table);
                } while (datareader.NextResult());
            }
            return dataSet;
        }

        /// <summary>
        /// Reads a FOR XML result: SQL Server splits the document over the rows of the first column.
        /// </summary>
        private static XmlReader GetXmlReader(DbCommand command)
        {
            // Each non-null first-column value is appended in reading order, across every result
            // set, to rebuild the single document.
            StringBuilder xml = new StringBuilder();
            using (DbDataReader datareader = command.ExecuteReader())
            {
                do
                {
                    while (datareader.Read())
                    {
                        if (!datareader.IsDBNull(0))
                        {
                            xml.Append(datareader.GetValue(0));
                        }
                    }
                } while (datareader.NextResult());
            }
            XmlReaderSettings settings = new XmlReaderSettings();
            // Fragment conformance accepts text with several top-level elements, which a FOR XML
            // result can contain.
            settings.ConformanceLevel = ConformanceLevel.Fragment;
            // The reader works on an in-memory string, so the data reader and the command are
            // already done with when it is returned.
            return XmlReader.Create(new StringReader(xml.ToString()), settings);
        }

        #endregion

        #region Execution

        protected virtual object Execute(DbCommand command, ExecuteCommand executeMode, bool system)
        {
            // Whatever connection and transaction the caller set are replaced by the session's,
            // chosen by system.
            SessionConnection conn = ConnectionManager.GetConnection(system);
            command.Connection = conn.Connection;
            command.Transaction = conn.Transaction;
            // A CommandTimeout of zero means the command waits without limit.
            command.CommandTimeout = 0;

            if (command.Connection.State == ConnectionState.Closed)
            {
                command.Connection.Open();
            }

            switch (executeMode)
            {
                case ExecuteCommand.ExecuteNonQuery:
                    return command.ExecuteNonQuery();
                case ExecuteCommand.ExecuteReader:
                    // GetDataSet always yields at least one table, so a command with no result set
                    // or with a single one comes back as a DataTable, and only several sets come
                    // back as a DataSet.
                    DataSet dsResult = GetDataSet(command, false);
                    if (dsResult.Tables.Count == 1)
                    {
                        DataTable dt = dsResult.Tables[0];
                        // The table has to leave the DataSet first, because a DataTable that
                        // belongs to one DataSet cannot be added to another by the caller.
                        dsResult.Tables.Remove(dt);
                        return dt;
                    }
                    return dsResult;
                case ExecuteCommand.ExecuteScalar:
                    return command.ExecuteScalar();
                case ExecuteCommand.ExecuteXmlReader:
                    return GetXmlReader(command);
                default:
                    // Any mode outside the four handled here is an error.
                    throw new ArgumentOutOfRangeException("executeMode", executeMode, null);
            }
        }

        public object Execute(DbCommand command, ExecuteCommand executeMode)
        {
            return Execute(command, executeMode, false);
        }

        public object ExecuteSys(DbCommand command, ExecuteCommand executeMode)
        {
            return Execute(command, executeMode, true);
        }

        /// <summary>
        /// With zero queries ExecuteSP returns the rows affected, which is -1 when the procedure
        /// reports no counts; a result that cannot be cast to int gives 0.
        /// </summary>
        public int ExecuteNonQuery(string procedureName, params object[] @params)
        {
            try
            {
                return Convert.ToInt32(this.Execute(procedureName, 0, @params));
            }
            catch (InvalidCastException)
            {
                return 0;
            }
        }

        /// <summary>
        /// Asks for exactly one query, so ExecuteSP returns a DataTable and the cast holds.
        /// </summary>
        public DataTable Execute(string procedureName, params object[] @params)
        {
            return (DataTable)this.Execute(procedureName, 1, @params);
        }

        public object Execute(string procedureName, int numberOfQuerys, params object[] @params)
        {
            // Uses the session's connection to the data database, together with its open
            // transaction if there is one.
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
            // Same path as Execute, but on the session's connection to the system database.
            SessionConnection conn = ConnectionManager.GetConnection(true);
            return ExecuteSP(conn, procedureName, numberOfQuerys, @params);
        }

        /// <summary>
        /// Runs a stored procedure: with no result sets expected returns the rows affected, with
        /// one a DataTable, with more a DataSet.
        /// </summary>
        protected internal virtual object ExecuteSP(SessionConnection conn, string procName, int numQuerys, params object[] @params)
        {
            // The session's connection is opened on demand and stays open after the call.
            if (conn.Connection.State == ConnectionState.Closed)
            {
                conn.Connection.Open();
            }

            // Only the command is disposed; the connection and transaction belong to the session.
            using (DbCommand cx = this.GetStoredProcedure(conn.Connection, conn.Transaction, procName, @params))
            {
                switch (numQuerys)
                {
                    case 0:
                        return cx.ExecuteNonQuery();
                    case 1:
                        return this.GetDataTable(cx, false);
                    default:
                        // Any count other than 0 or 1, negative values included, reads every
                        // result set the procedure returns; the number does not cap how many are
                        // read.
                        return this.GetDataSet(cx, false);
                }
            }
        }

        /// <summary>
        /// Builds the call of a stored procedure on an open connection. The values are given by
        /// position and matched with the procedure's parameters in their declared order.
        /// </summary>
        private DbCommand GetStoredProcedure(DbConnection connection, DbTransaction transaction, string storedProcedure, params object[] @params)
        {
            // Templates come from the cache, or are derived once on this connection and
            // transaction.
            ParameterTemplate[] templates = GetParameterTemplates(connection, transaction, storedProcedure);

            DbCommand command = this.CreateCommand();
            command.Connection = connection;
            command.Transaction = transaction;
            command.CommandTimeout = 0;
            command.CommandType = CommandType.StoredProcedure;
            command.CommandText = storedProcedure;

            int paramsLength = @params == null ? 0 : @params.Length;
            // The return-value template takes no value, so it does not count toward how many
            // values a caller may pass.
            int inputCount = templates.Count(t => t.Direction != ParameterDirection.ReturnValue);
            // Passing fewer values than parameters is allowed, but passing more is an error. For
            // example, a procedure with @RETURN_VALUE, @a and @b given three values throws,
            // reporting that it accepts 2 and was passed 3.
            if (paramsLength > inputCount)
            {
                throw new ArgumentException(string.Format("El procedimiento almacenado {0} admite {1} parámetros y se han pasado {2}.",
                    storedProcedure, inputCount, paramsLength));
            }

            // valueIndex walks @params in step with the templates that are not the return value,
            // so values match parameters in declared order.
            int valueIndex = 0;
            foreach (ParameterTemplate template in templates)
            {
                if (template.Direction != ParameterDirection.ReturnValue)
                {
                    // Once the values run out, input parameters are left off the command and the
                    // server uses their declared defaults. Output and input-output parameters are
                    // still added, with DBNull as their value.
                    if (valueIndex >= paramsLength && template.Direction == ParameterDirection.Input)
                    {
                        // Parameters left without a value take the procedure's defaults.
                        continue;
                    }
                }

                DbParameter parameter = command.CreateParameter();
                parameter.ParameterName = template.Name;
                parameter.Direction = template.Direction;
                // Non-input parameters keep the derived DbType and Size so that they can receive
                // values sized by the procedure.
                if (template.Direction != ParameterDirection.Input)
                {
                    parameter.DbType = template.DbType;
                    parameter.Size = template.Size;
                }
                if (template.Direction != ParameterDirection.ReturnValue)
                {
                    // For a procedure with input @a and output @b called with the single value 5,
                    // @a gets 5 and @b is added with DBNull.
                    parameter.Value = valueIndex < paramsLength ? GetParameterValue(@params[valueIndex]) : DBNull.Value;
                    valueIndex++;
                }
                command.Parameters.Add(parameter);
            }

            return command;
        }

        /// <summary>
        /// null becomes DBNull so that SQL NULL is sent, and an enum becomes its underlying
        /// integer; for example, member 2 of an int-based enum is sent as the int 2.
        /// </summary>
        private static object GetParameterValue(object value)
        {
            if (value == null)
            {
                return DBNull.Value;
            }
            if (value is Enum)
            {
                return Convert.ChangeType(value, Enum.GetUnderlyingType(value.GetType()));
            }
            return value;
        }

        private ParameterTemplate[] GetParameterTemplates(DbConnection connection, DbTransaction transaction, string storedProcedure)
        {
            string key = connection.ConnectionString + "|" + storedProcedure;
            ParameterTemplate[] templates;
            // The lock covers only the lookup and the store. Derivation runs outside it, so two
            // threads asking for the same new procedure can both derive it, and the later store
            // replaces the earlier one.
            lock (s_ParameterCache)
            {
                if (s_ParameterCache.TryGetValue(key, out templates))
                {
                    return templates;
                }
            }

            using (DbCommand command = this.CreateCommand())
            {
                command.Connection = connection;
                command.Transaction = transaction;
                command.CommandType = CommandType.StoredProcedure;
                command.CommandText = storedProcedure;
                // Derivation uses the caller's open connection and transaction, so it sees the
                // same database the call will run on.
                this.DeriveParameters(command);

                List<ParameterTemplate> list = new List<ParameterTemplate>();
                foreach (DbParameter derived in command.Parameters)
                {
                    string name = derived.ParameterName;
                    // The prefix makes every stored name take the '@' form, whatever form the
                    // provider's derivation returns.
                    if (!name.StartsWith("@"))
                    {
                        name = "@" + name;
                    }
                    list.Add(new ParameterTemplate
                    {
                        Name = name,
                        Direction = derived.Direction,
                        DbType = derived.DbType,
                        Size = derived.Size
                    });
                }
                templates = list.ToArray();
            }

            lock (s_ParameterCache)
            {
                // The indexer is used instead of Add so that an entry stored meanwhile by another
                // thread does not raise an exception.
                s_ParameterCache[key] = templates;
            }
            return templates;
        }

        public int ExecuteNonQuery(DbCommand command)
        {
            // Runs on whatever connection the command already has; unlike Execute, it neither
            // binds the session's connection nor opens one.
            return command.ExecuteNonQuery();
        }

        #endregion

        #region Commands and connections

        public DbCommand GetEmptyCommand()
        {
            return this.CreateCommand();
        }

        public DbConnection GetConnection(string connectionString)
        {
            // The connection is returned unopened and is not tracked by the session, so the caller
            // opens and disposes it.
            return this.CreateConnection(connectionString);
        }

        public DbCommand GetCommand(string procedureName, int numberOfQuerys, params object[] @params)
        {
            // The command is bound to the session's open data connection and transaction; the
            // caller runs it and disposes it.
            SessionConnection conn = ConnectionManager.GetConnection(false);
            if (conn.Connection.State == ConnectionState.Closed)
            {
                conn.Connection.Open();
            }
            return GetStoredProcedure(conn.Connection, conn.Transaction, procedureName, @params);
        }

        public DbCommand GetCommandForUpdate(UpdateInfo updateInfo)
        {
            // The state picks the insert, update or delete text from SqlUpdateUtil; any other
            // state throws.
            switch (updateInfo.State)
            {
                case DataObjects.DataObjectState.New:
                    return ToProviderCommand(SqlUpdateUtil.CreateInsertCommand(updateInfo));
                case DataObjects.DataObjectState.Modified:
                    return ToProviderCommand(SqlUpdateUtil.CreateUpdateCommand(updateInfo));
                case DataObjects.DataObjectState.Deleted:
                    return ToProviderCommand(SqlUpdateUtil.CreateDeleteCommand(updateInfo));
                default:
                    throw new InvalidOperationException();
            }
        }

        /// <summary>
        /// SqlUpdateUtil writes SqlCommands; where this provider's commands are of another kind
        /// the text and parameters move onto one of its own.
        /// </summary>
        private DbCommand ToProviderCommand(SqlCommand sqlCommand)
        {
            // A blank command from this provider's factory shows what kind of command the provider
            // uses.
            DbCommand command = this.CreateCommand();
            if (command is SqlCommand)
            {
                // When that kind is SqlCommand, the SqlUpdateUtil command is returned as it is and
                // the blank one is disposed.
                command.Dispose();
                return sqlCommand;
            }

            command.CommandText = sqlCommand.CommandText;
            command.CommandType = sqlCommand.CommandType;
            command.CommandTimeout = sqlCommand.CommandTimeout;
            // Each parameter moves over with its name, DbType, direction and value.
            foreach (SqlParameter sqlParameter in sqlCommand.Parameters)
            {
                DbParameter parameter = command.CreateParameter();
                parameter.ParameterName = sqlParameter.ParameterName;
                parameter.DbType = sqlParameter.DbType;
                parameter.Direction = sqlParameter.Direction;
                parameter.Value = sqlParameter.Value;
                command.Parameters.Add(parameter);
            }
            // Only the text and parameters of the SqlCommand were needed, so it is disposed once
            // they have been copied.
            sqlCommand.Dispose();
            return command;
        }

        public SelectBuilder GetSelectBuilder()
        {
            return new SqlSelectBuilder();
        }

        #endregion

        #region Deprecated data access

        /// <summary>
        /// withSchema asks the reader for key information, so the returned table carries the
        /// primary key.
        /// </summary>
        public virtual DataTable GetDataDbFromSP(string storedProcedure, bool withSchema, bool system, object[] parameters)
        {
            SessionConnection conn = ConnectionManager.GetConnection(system);
            if (conn.Connection.State == ConnectionState.Closed)
            {
                conn.Connection.Open();
            }
            // The session connection stays open afterwards, and only the command is disposed.
            using (DbCommand cx = this.GetStoredProcedure(conn.Connection, conn.Transaction, storedProcedure, parameters))
            {
                return GetDataTable(cx, withSchema);
            }
        }

        /// <summary>
        /// Runs the text on the session connection for system or data; GetDataTable opens the
        /// connection if it is closed.
        /// </summary>
        public DataTable GetDataDb(string sql, bool withSchema, bool system)
        {
            SessionConnection conn = ConnectionManager.GetConnection(system);
            using (DbCommand cx = this.CreateCommand())
            {
                cx.CommandText = sql;
                cx.Connection = conn.Connection;
                cx.Transaction = conn.Transaction;
                cx.CommandTimeout = 0;

                // A bare name, as the Oracle provider does, is a procedure without parameters.
                string trimmed = sql.Trim();
                // The check uses the current culture. For example, xGetUsers runs as a procedure,
                // while 'select * from tbX', 'xGetUsers @a' and 'xGetUsers(' all stay text.
                if (!trimmed.StartsWith("select ", StringComparison.CurrentCultureIgnoreCase) && trimmed.IndexOfAny(new char[] { ' ', '\t', '\r', '\n', '(' }) < 0)
                {
                    cx.CommandType = CommandType.StoredProcedure;
                }

                return GetDataTable(cx, withSchema);
            }
        }

        public DataTable GetDataDb(string sql, IFilter filter, bool system, bool withSchema)
        {
            // The provider's SelectBuilder turns the table or view text and the filter into the
            // final select, which then runs through GetDataDb.
            SelectBuilder builder = GetSelectBuilder();
            builder.TableView = sql;
            builder.Filter = filter;
            return GetDataDb(builder.GenerateSentence(), withSchema, system);
        }

        public string ComposeFilter(IFilter filter)
        {
            // Writes the filter in SQL Server syntax through SqlFilterComposer.
            return filter.Compose(new SqlFilterComposer());
        }

        #endregion

        #region AutoNumeric

        /// <summary>
        /// Read on a connection of its own, outside the session's transaction, so a number once
        /// given is never given again.
        /// </summary>
        public int GetAutoNumeric()
        {
            // The connection is built from AdminData's connection string and is opened and
            // disposed here, without a transaction.
            using (DbConnection conn = this.CreateConnection(AdminData.GetConnectionString()))
            {
                conn.Open();
                // No values are passed, so each input parameter of xAutoNumericValue takes its
                // default.
                using (DbCommand comm = this.GetStoredProcedure(conn, null, "xAutoNumericValue"))
                {
                    // ExecuteScalar returns the first column of the first row, and Convert.ToInt32
                    // turns a null result into 0.
                    return Convert.ToInt32(comm.ExecuteScalar());
                }
            }
        }

        public void UpdateAutoNumeric(int value)
        {
            using (DbConnection conn = this.CreateConnection(AdminData.GetConnectionString()))
            {
                conn.Open();
                // The new value goes to the procedure's first non-return parameter, on its own
                // connection outside the session's transaction.
                using (DbCommand comm = this.GetStoredProcedure(conn, null, "sxUpdateAutonumerico", value))
                {
                    comm.ExecuteNonQuery();
                }
            }
        }

        #endregion

        #region Navigation

        /// <summary>
        /// currentPosition holds the key columns in order, and its first row holds the current key
        /// values. First and Last sort on every key column ascending or descending. Next and
        /// Previous filter for keys after or before the current ones. Specific filters on the
        /// non-null key values. Each reads only the top row. A null currentPosition returns an
        /// empty table unless the action is NoRows.
        /// </summary>
        public DataTable GoToRecord(DataTable currentPosition, string view, DataProviderActions recordNavigate, IFilter filter, ProfileFilter profileFilter)
        {
            // bool para saber si se realizará un top 1 para poder obtener
            // solo el primer registro
            bool subSelect = false;

            DataTable tb = new RemoteDataTable();

            string selectField = string.Empty;
            string sortField = String.Empty;
            Filter f = new Filter();
            Filter nuevo = new Filter(FilterUnionOperator.Or);

            DataRow dr = null;

            string tablePrefix = String.Empty;

            // A null or empty view is an error, and its message is translated through AdminData.
            if (view == null || view.Length == 0)
            {
                throw new Exception(AdminData.GetMessageText("No se ha porporcionado un nombre de vista"));
            }

            // The profile narrows the view first, so the navigation filters apply on top of it.
            view = SetProfileCriteria(view, profileFilter);
            // SetProfileCriteria returns a select whenever it narrows, so a profiled view always
            // becomes a derived table, and its column prefix stays empty.
            if (view.TrimStart().StartsWith("select ", StringComparison.CurrentCultureIgnoreCase))
            {
                view = "(" + view + ") SubSelect";
            }
            else
            {
                // A plain view name prefixes every column; for example, vFrm gives columns such as
                // vFrm.IDArticulo.
                tablePrefix = view.Trim() + ".";
            }

            if (recordNavigate == DataProviderActions.NoRows)
            {
                NoRowsFilterItem i = new NoRowsFilterItem();
                // NoRows reads the view under NoRowsFilterItem alone, ignoring both
                // currentPosition and the caller's filter.
                tb = GetDataDb("select * from " + view + " where " + i.Compose(new SqlFilterComposer()), true, false);
            }
            else if (currentPosition != null)
            {
                string orden = string.Empty;

                // subSelect is set before the switch, so every navigation on a current position
                // reads 'top 1', Specific included.
                subSelect = true;

                switch (recordNavigate)
                {
                    case DataProviderActions.First:
                    case DataProviderActions.Last:
                        if (recordNavigate == DataProviderActions.Last)
                            orden = " Desc";

                        foreach (System.Data.DataColumn d in currentPosition.Columns)
                        {
                            // For key columns A and B with Last, sortField becomes ',v.A Desc,v.B
                            // Desc'; the leading comma is removed further down.
                            sortField += "," + tablePrefix + d.ColumnName + orden;
                        }
                        break;

                    case DataProviderActions.Next:
                    case DataProviderActions.Previous:

                        FilterOperator filterOperator = FilterOperator.GreaterThan;
                        if (recordNavigate == DataProviderActions.Previous)
                        {
                            filterOperator = FilterOperator.LessThan;
                            orden = " Desc";
                        }
                        // Next and Previous read Rows[0], so currentPosition must have a row for
                        // them.
                        dr = currentPosition.Rows[0];

                        // Each key column adds one alternative to the OR filter: that column
                        // compared with its current value, together with equality on every earlier
                        // key column. For keys A and B with Next this gives (A > a) or (B > b with
                        // A = a), ordered by A and then B, so the top row is the one that follows.
                        foreach (System.Data.DataColumn d in currentPosition.Columns)
                        {
                            Filter columnFilter = new Filter();
                            columnFilter.Add(tablePrefix + d.ColumnName, filterOperator, dr[d], d.DataType);
                            for (int i = d.Ordinal - 1; i >= 0; i--)
                            {
                                System.Data.DataColumn columnToAdd = currentPosition.Columns[i];
                                columnFilter.Add(tablePrefix + columnToAdd.ColumnName, FilterOperator.Equal, dr[columnToAdd], columnToAdd.DataType);
                            }

                            sortField += "," + tablePrefix + d.ColumnName + orden;
                            nuevo.Add(columnFilter);
                        }

                        break;

                    // Null key values are not filtered but sorted descending, so among the rows
                    // that match the non-null keys, the top row has the highest value in those
                    // columns. With no row in currentPosition, the read is simply the top row of
                    // the view under the caller's filter.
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

                // This drops the leading comma that every appended sort column brings.
                if ((sortField != null) && (sortField.Length > 0))
                    sortField = sortField.Substring(1);

                if (subSelect)
                    selectField = "top 1 ";

                string sentence = "select " + selectField + "* from " + view;

                // The navigation condition and the caller's filter are both added to f, so they
                // join into a single where clause.
                if (nuevo.Count > 0)
                    f.Add(nuevo);
                if (filter != null)
                    f.Add(filter);

                if (f.Count > 0)
                    sentence = sentence + " where " + f.Compose(new SqlFilterComposer());

                if (!String.IsNullOrEmpty(sortField))
                    sentence = sentence + " order by " + sortField;

                // Key information is requested, so the returned table carries the view's primary
                // key.
                tb = GetDataDb(sentence, true, false);
                tb.TableName = view;

                // si no se encuentra registro se busca el registro actual exacto
                if (recordNavigate != DataProviderActions.Specific)
                    if (tb != null && tb.Rows.Count == 0 && dr != null)
                    {
                        // Only Next and Previous reach this point, because First and Last never
                        // set dr. When they find nothing, because the current record is the last
                        // or the first, the current record is read back by all of its key values,
                        // without the caller's filter, so the position does not move.
                        nuevo.Clear();
                        nuevo.UnionOperator = FilterUnionOperator.And;
                        foreach (System.Data.DataColumn d in currentPosition.Columns)
                        {
                            nuevo.Add(tablePrefix + d.ColumnName, FilterOperator.Equal, dr[d], d.DataType);
                        }
                        sentence = "select * from " + view + " where " + nuevo.Compose(new SqlFilterComposer());
                        tb = GetDataDb(sentence, true, false);
                    }
            }
            return tb;
        }

        public DataSet GetUserMenuPrograms(Guid userId)
        {
            // Any count above 1 reads every result set, so all the tables the procedure returns
            // come back in the DataSet.
            return (DataSet)ExecuteSys("GetUserMenuPrograms", 3, userId);
        }

        #endregion

        #region System utilities

        public string DecryptPassword(string connectionString)
        {
            // The string is rebuilt with its Password value passed through AdminData.Encrypt; a
            // string with no password, or an empty one, comes back as the builder writes it, with
            // the password left as it was.
            DbConnectionStringBuilder csb = this.CreateConnectionStringBuilder(connectionString);
            object password;
            if (csb.TryGetValue("Password", out password) && !string.IsNullOrEmpty(password as string))
            {
                csb["Password"] = AdminData.Encrypt((string)password);
            }
            return csb.ConnectionString;
        }

        /// <summary>
        /// Narrows the view to the rows the user's profile lets through: a simple profile filters
        /// the view itself; a complex one keeps the rows whose link fields appear in the profile
        /// source under its where clause.
        /// </summary>
        public string SetProfileCriteria(string sentence, ProfileFilter profileFilter)
        {
            // With no profile, or a NoProfile type, the sentence is returned untouched.
            if (profileFilter == null || profileFilter.FilterType == ProfileType.NoProfile)
            {
                return sentence;
            }

            string source = sentence.Trim();
            // A select is wrapped in parentheses so it can be aliased as ProfileView; a table or
            // view name is used as it is.
            if (source.StartsWith("select ", StringComparison.InvariantCultureIgnoreCase))
            {
                source = "(" + source + ")";
            }

            if (profileFilter.FilterType == ProfileType.Complex)
            {
                ComplexFilter complex = profileFilter.ComplexFilter;
                StringBuilder link = new StringBuilder();
                // FormFields and ProfileFields are paired by index, so both must list the linked
                // columns in the same order, and ProfileFields must be at least as long.
                for (int i = 0; i < complex.LinkFields.FormFields.Length; i++)
                {
                    if (i > 0)
                    {
                        link.Append(" and ");
                    }
                    link.Append("ProfileSource." + SqlUpdateUtil.GetColumnName(complex.LinkFields.ProfileFields[i]));
                    link.Append(" = ");
                    link.Append("ProfileView." + SqlUpdateUtil.GetColumnName(complex.LinkFields.FormFields[i]));
                }

                string where = complex.WhereClause == null ? null : SqlFilterComposer.Compose(complex.WhereClause);
                if (!string.IsNullOrEmpty(where))
                {
                    link.Append(" and " + where);
                }

                // For example, a link between IDCliente and IDCliente with a where clause gives
                // 'select ProfileView.* from vX ProfileView where exists (select 1 from <source>
                // ProfileSource where ProfileSource.IDCliente = ProfileView.IDCliente and
                // <where>)', with the column names as GetColumnName writes them.
                return "select ProfileView.* from " + source + " ProfileView where exists (select 1 from " +
                    complex.Source + " ProfileSource where " + link + ")";
            }

            // A simple profile whose filter composes to non-empty text wraps the source; otherwise
            // the original sentence is returned, unwrapped.
            if (profileFilter.SimpleFilter != null)
            {
                string where = SqlFilterComposer.Compose(profileFilter.SimpleFilter);
                if (!string.IsNullOrEmpty(where))
                {
                    return "select ProfileView.* from " + source + " ProfileView where " + where;
                }
            }

            return sentence;
        }

        public string CreateParameterName(string field)
        {
            return SqlUpdateUtil.GetParameterName(field);
        }

        public string GetColumnName(string column)
        {
            return SqlUpdateUtil.GetColumnName(column);
        }

        public void DeleteServerChecks(Guid processId, FilterType type)
        {
            // The type chooses the check table, xNumericCheck or xTextCheck, and the process id is
            // passed as a parameter. Execute then runs the delete on the session's data
            // connection.
            DbCommand comm = GetEmptyCommand();
            switch (type)
            {
                case FilterType.Numeric:
                    comm.CommandText = "Delete From xNumericCheck Where IdProcess = @IdProcess";
                    break;
                case FilterType.String:
                    comm.CommandText = "Delete From xTextCheck Where IdProcess = @IdProcess";
                    break;
                default:
                    throw new ArgumentOutOfRangeException("type", type, null);
            }
            DbParameter parameter = comm.CreateParameter();
            parameter.ParameterName = "@IdProcess";
            parameter.Value = processId;
            comm.Parameters.Add(parameter);
            this.Execute(comm, ExecuteCommand.ExecuteNonQuery);
        }

        public virtual Type GetExtractorType()
        {
            // SQL Server hands back the .NET types the data objects use, so the default
            // extractors read them as they are.
            return typeof(DefaultExtractor);
        }

        #endregion

        #region Alerts

        public bool AlertFilterExecute(IFilter where, string from)
        {
            // The translated query runs as a scalar on the data connection, and any non-zero value
            // counts as a match.
            string query = SqlAlerts.TranslateAlertFilterToQuery(where, from);
            DbCommand command = GetEmptyCommand();
            command.CommandText = query;
            int foundElements = Convert.ToInt32(this.Execute(command, ExecuteCommand.ExecuteScalar));

            return (foundElements != 0);
        }

        public DataTable GetAlertValues(string from, string select, IFilter where)
        {
            // An empty translation yields null rather than an empty table.
            string query = SqlAlerts.TranslateAlertValuesToQuery(from, select, where);
            if (String.IsNullOrEmpty(query))
                return null;
            else
                return this.GetDataDb(query, true, false);
        }

        public string[] GetAlertRecipients(string from, string select, IFilter where)
        {
            string query = SqlAlerts.TranslateAlertRecipientsToQuery(from, select, where);
            // With no query to run, the result is an empty array rather than null.
            if (String.IsNullOrEmpty(query))
                return new string[0];

            DataTable recipients = this.GetDataDb(query, true, false);
            return SqlAlerts.ProcessEmailRecipients(recipients);
        }

        public DataTable MatchAlert(string from, IFilter where)
        {
            // The translated query runs on the data connection with key information.
            string query = SqlAlerts.TranslateAlertToQuery(from, where);
            return this.GetDataDb(query, true, false);
        }

        #endregion

        #region Schema

        public string ComposeQuerySatellites(TableSchema mainTable, IList<TableSchema> satelliteTables)
        {
            // Each satellite table is left-joined to the main table on the satellite's primary key
            // columns. Each such column name must also exist in the main table. For example, a
            // main table tbA and a satellite tbAX keyed by ID give 'From tbA left outer join tbAX
            // on tbA.ID = tbAX.ID'.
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
            // Names are compared ignoring case and the first table to bring a name wins, so a
            // satellite column that shares a name with a main-table column is read from the main
            // table.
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

        public void BulkCopy(DataTable data)
        {
            // The copy runs on the session's data connection and inside its transaction.
            SessionConnection conn = ConnectionManager.GetConnection(false);
            if (conn.Connection.State == ConnectionState.Closed)
            {
                conn.Connection.Open();
            }
            this.BulkCopy(conn.Connection, conn.Transaction, data);
            // AcceptChanges marks the copied rows Unchanged, so the table no longer shows them as
            // added.
            data.AcceptChanges();
        }

        public virtual IList<DBField> GetDBFields()
        {
            // One row for each column of every table whose name starts with tb, giving its
            // position, whether it belongs to the primary key index, and whether it allows null.
            string sentence = @"SELECT T.name AS TABLE_NAME, C.name AS COLUMN_NAME,
  C.column_id AS colorder,
  CASE WHEN IC.column_id IS NULL THEN 0 ELSE 1 END AS EsClavePrimaria,
  C.is_nullable AS IsNullable
FROM sys.tables T
INNER JOIN sys.columns C
ON C.object_id = T.object_id
LEFT JOIN sys.indexes I
ON I.object_id = T.object_id
AND I.is_primary_key = 1
LEFT JOIN sys.index_columns IC
ON IC.object_id = I.object_id
AND IC.index_id = I.index_id
AND IC.column_id = C.column_id
WHERE T.name LIKE 'tb%'";

            var list = new List<DBField>();
            // The command comes from AdminData.GetCommandForSerialize, ordered by table and column
            // position, and both the command and the reader are disposed here.
            using (var comm = AdminData.GetCommandForSerialize(sentence, null, null, "TABLE_NAME, colorder", null))
            using (var dr = comm.ExecuteReader())
            {
                while (dr.Read())
                {
                    // The CASE yields 0 or 1, so comparing with 1 gives the key flag.
                    list.Add(new DBField
                    {
                        TableName = dr.GetString(0),
                        FieldName = dr.GetString(1),
                        Order = Convert.ToInt32(dr.GetValue(2)),
                        IsPk = Convert.ToInt32(dr.GetValue(3)) == 1,
                        IsNullable = Convert.ToBoolean(dr.GetValue(4)),
                    });
                }
            }
            return list;
        }

        public virtual IList<DBRelation> GetDBRelations()
        {
            // One row for each column of every foreign key whose referencing table starts with tb,
            // paired with the column it references.
            string sentence = @"SELECT FK.name AS CONSTRAINT_NAME,
  TP.name AS tablaprim,
  CP.name AS colprim,
  TR.name AS tablarel,
  CR.name AS colrel,
  FKC.constraint_column_id AS orden
FROM sys.foreign_keys FK
INNER JOIN sys.foreign_key_columns FKC
ON FKC.constraint_object_id = FK.object_id
INNER JOIN sys.tables TP
ON TP.object_id = FKC.referenced_object_id
INNER JOIN sys.columns CP
ON CP.object_id = FKC.referenced_object_id
AND CP.column_id = FKC.referenced_column_id
INNER JOIN sys.tables TR
ON TR.object_id = FKC.parent_object_id
INNER JOIN sys.columns CR
ON CR.object_id = FKC.parent_object_id
AND CR.column_id = FKC.parent_column_id
WHERE TR.name LIKE 'tb%'";

            var list = new List<DBRelation>();
            using (var comm = AdminData.GetCommandForSerialize(sentence, null, null, "CONSTRAINT_NAME, orden", null))
            using (var dr = comm.ExecuteReader())
            {
                // Rows arrive ordered by constraint name and column position, so the columns of
                // one key come together, and relationId goes up by one at each new name. For
                // example, a two-column key FK_A followed by a one-column key FK_B gives the ids
                // 1, 1 and 2.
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
                    list.Add(new DBRelation
                    {
                        RelationId = relationId,
                        MainTable = dr.GetString(1),
                        MainField = dr.GetString(2),
                        RelatedTable = dr.GetString(3),
                        RelatedField = dr.GetString(4),
                        Order = Convert.ToInt32(dr.GetValue(5))
                    });
                }
            }
            return list;
        }

        #endregion
    }
}
