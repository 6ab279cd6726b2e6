// Stand-in for SQL Server that hands the work to PostgreSQL: the command. It takes what the
// program gives a SqlCommand (T-SQL text with @parameters, or a stored procedure name with its
// parameters, SqlParameter objects included) and runs it on PostgreSQL: the text through
// TSqlTranslator, a procedure as the PostgreSQL function of the same name. Within a transaction
// each statement runs under a savepoint, so that a failed statement leaves the transaction usable,
// as SQL Server does.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Text;
using Npgsql;
using NpgsqlTypes;

namespace Cyrinex.Expertis.Stubs.SqlServerOnPostgres
{
    /// <summary>
    /// Each execution goes through ExecuteDbDataReader or through ExecuteNonQuery's Guarded steps.
    /// ExecuteNonQuery and ExecuteScalar both read a procedure through ExecuteDbDataReader. For a
    /// call inside a transaction, both paths open the same named savepoint first. They release it
    /// after success and roll back to it on a PostgresException. A reader's savepoint is released
    /// only when that reader closes.
    /// </summary>
    public class StandInCommand : DbCommand
    {
        private const string SavepointName = "standin_statement";

        private StandInConnection m_connection;
        private StandInTransaction m_transaction;
        private readonly StandInParameterCollection m_parameters = new StandInParameterCollection();
        private NpgsqlCommand m_running;
        private bool m_prepare;

        public StandInCommand()
        {
            CommandType = CommandType.Text;
            CommandTimeout = 30;
            UpdatedRowSource = UpdateRowSource.Both;
        }

        public override string CommandText { get; set; }
        public override int CommandTimeout { get; set; }
        public override CommandType CommandType { get; set; }
        public override bool DesignTimeVisible { get; set; }
        public override UpdateRowSource UpdatedRowSource { get; set; }

        protected override DbConnection DbConnection
        {
            get { return m_connection; }
            set
            {
                if (value != null && !(value is StandInConnection))
                {
                    throw new InvalidOperationException("The SQL Server stand-in runs its commands on its own connections only.");
                }
                m_connection = (StandInConnection)value;
            }
        }

        protected override DbTransaction DbTransaction
        {
            get { return m_transaction; }
            set
            {
                if (value != null && !(value is StandInTransaction))
                {
                    throw new InvalidOperationException("The SQL Server stand-in runs its commands in its own transactions only.");
                }
                m_transaction = (StandInTransaction)value;
            }
        }

        protected override DbParameterCollection DbParameterCollection
        {
            get { return m_parameters; }
        }

        protected override DbParameter CreateDbParameter()
        {
            return new SqlParameter();
        }

        public override void Cancel()
        {
            NpgsqlCommand running = m_running;
            if (running != null)
            {
                running.Cancel();
            }
        }

        public override void Prepare()
        {
            // This only marks the command, so that each later run prepares its NpgsqlCommand.
            // SqlCommand.Prepare prepares on the server at once and throws when the connection is
            // not open.
            m_prepare = true;
        }

        private bool IsProcedure
        {
            get
            {
                return CommandType == CommandType.StoredProcedure || TSqlTranslator.IsBareProcedureName(CommandText);
            }
        }

        private NpgsqlTransaction ActiveTransaction
        {
            get
            {
                StandInTransaction transaction = m_transaction ?? m_connection.CurrentTransaction;
                return transaction == null ? null : transaction.Inner;
            }
        }

        private void CheckConnection()
        {
            if (m_connection == null || m_connection.State != ConnectionState.Open)
            {
                throw new InvalidOperationException("ExecuteReader requires an open and available Connection.");
            }
        }

        #region Building the PostgreSQL command

        private NpgsqlCommand NewCommand(string sql)
        {
            NpgsqlCommand command = new NpgsqlCommand(sql, m_connection.Inner, ActiveTransaction);
            command.CommandTimeout = CommandTimeout;
            return command;
        }

        internal static NpgsqlParameter ToNpgsql(string name, object value)
        {
            NpgsqlParameter parameter = new NpgsqlParameter();
            parameter.ParameterName = name;
            if (value == null || value is DBNull)
            {
                parameter.Value = DBNull.Value;
                parameter.NpgsqlDbType = NpgsqlDbType.Unknown;
                return parameter;
            }
            if (value is Enum)
            {
                value = Convert.ChangeType(value, Enum.GetUnderlyingType(value.GetType()));
            }
            if (value is string || value is char)
            {
                // sent untyped: PostgreSQL takes it as the type the statement asks for (uuid,
                // date, number...), as SQL Server converts a string
                parameter.NpgsqlDbType = NpgsqlDbType.Unknown;
                parameter.Value = value.ToString();
            }
            else if (value is DateTime)
            {
                parameter.NpgsqlDbType = NpgsqlDbType.Timestamp;
                parameter.Value = value;
            }
            else if (value is Guid)
            {
                parameter.NpgsqlDbType = NpgsqlDbType.Uuid;
                parameter.Value = value;
            }
            else if (value is bool)
            {
                parameter.NpgsqlDbType = NpgsqlDbType.Boolean;
                parameter.Value = value;
            }
            else if (value is byte || value is sbyte)
            {
                parameter.NpgsqlDbType = NpgsqlDbType.Smallint;
                parameter.Value = Convert.ToInt16(value);
            }
            else if (value is ushort)
            {
                parameter.Value = Convert.ToInt32(value);
            }
            else if (value is uint)
            {
                parameter.Value = Convert.ToInt64(value);
            }
            else if (value is ulong)
            {
                parameter.Value = Convert.ToDecimal(value);
            }
            else if (value is byte[])
            {
                parameter.NpgsqlDbType = NpgsqlDbType.Bytea;
                parameter.Value = value;
            }
            else
            {
                parameter.Value = value;
            }
            return parameter;
        }

        private static string PlainName(string parameterName)
        {
            return (parameterName ?? string.Empty).TrimStart('@', ':', '?');
        }

        private NpgsqlCommand BuildTextCommand(string sql)
        {
            NpgsqlCommand command = NewCommand(TSqlTranslator.Translate(sql));
            foreach (DbParameter parameter in m_parameters)
            {
                if (parameter.Direction == ParameterDirection.ReturnValue) continue;
                string name = PlainName(parameter.ParameterName);
                if (command.Parameters.Contains(name)) continue;
                command.Parameters.Add(ToNpgsql(name, parameter.Value));
            }
            return command;
        }

        /// <summary>
        /// A stored procedure call -> SELECT * FROM "procedure"(values in the order given); output
        /// parameters are read from the result afterwards.
        /// </summary>
        private NpgsqlCommand BuildProcedureCommand()
        {
            string name = TSqlTranslator.ProcedureName(CommandText);
            StringBuilder sql = new StringBuilder();
            sql.Append("SELECT * FROM \"").Append(name.Replace("\"", "\"\"")).Append("\"(");
            List<NpgsqlParameter> values = new List<NpgsqlParameter>();
            foreach (DbParameter parameter in m_parameters)
            {
                if (parameter.Direction == ParameterDirection.ReturnValue || parameter.Direction == ParameterDirection.Output) continue;
                string placeholder = "standin_p" + values.Count;
                if (values.Count > 0) sql.Append(", ");
                sql.Append('@').Append(placeholder);
                values.Add(ToNpgsql(placeholder, parameter.Value));
            }
            sql.Append(')');
            NpgsqlCommand command = NewCommand(sql.ToString());
            command.Parameters.AddRange(values.ToArray());
            return command;
        }

        #endregion

        #region Running

        private T Guarded<T>(Func<T> action, bool releaseNow)
        {
            NpgsqlTransaction transaction = ActiveTransaction;
            if (transaction == null)
            {
                return action();
            }
            transaction.Save(SavepointName);
            try
            {
                T result = action();
                if (releaseNow) transaction.Release(SavepointName);
                return result;
            }
            catch (PostgresException)
            {
                transaction.Rollback(SavepointName);
                throw;
            }
        }

        private int RunNonQuery(NpgsqlCommand command)
        {
            m_running = command;
            try
            {
                if (m_prepare) command.Prepare();
                return command.ExecuteNonQuery();
            }
            finally
            {
                m_running = null;
            }
        }

        public override int ExecuteNonQuery()
        {
            CheckConnection();
            // A procedure's rows are read and dropped, and -1 is returned whatever the function
            // changed. SqlCommand instead returns the rows the procedure affected, unless NOCOUNT
            // is on.
            if (IsProcedure)
            {
                using (DbDataReader reader = ExecuteDbDataReader(CommandBehavior.Default))
                {
                    while (reader.NextResult()) { }
                }
                return -1;
            }
            string update;
            string insert;
            if (TSqlTranslator.SplitUpsert(CommandText, out update, out insert))
            {
                return Guarded(() =>
                {
                    int rows;
                    using (NpgsqlCommand command = BuildTextCommand(update))
                    {
                        rows = RunNonQuery(command);
                    }
                    if (rows == 0)
                    {
                        using (NpgsqlCommand command = BuildTextCommand(insert))
                        {
                            rows = RunNonQuery(command);
                        }
                    }
                    return rows;
                }, true);
            }
            return Guarded(() =>
            {
                using (NpgsqlCommand command = BuildTextCommand(CommandText))
                {
                    return RunNonQuery(command);
                }
            }, true);
        }

        public override object ExecuteScalar()
        {
            using (DbDataReader reader = ExecuteDbDataReader(CommandBehavior.Default))
            {
                object result = null;
                if (reader.Read() && reader.FieldCount > 0)
                {
                    result = reader.GetValue(0);
                }
                while (reader.NextResult()) { }
                return result;
            }
        }

        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior)
        {
            CheckConnection();
            string upsertUpdate;
            string upsertInsert;
            if (!IsProcedure && TSqlTranslator.SplitUpsert(CommandText ?? string.Empty, out upsertUpdate, out upsertInsert))
            {
                // an upsert gives no rows: it runs as a non-query
                ExecuteNonQuery();
                return new DataTableReader(new DataTable());
            }
            bool procedure = IsProcedure;
            string originalText = CommandText ?? string.Empty;
            NpgsqlTransaction transaction = ActiveTransaction;
            NpgsqlCommand command = procedure ? BuildProcedureCommand() : BuildTextCommand(originalText);
            Dictionary<string, string> names = TSqlTranslator.CollectNames(originalText);
            Dictionary<string, string> databaseNames = m_connection.NameCase;

            if (transaction != null) transaction.Save(SavepointName);
            NpgsqlDataReader inner;
            try
            {
                m_running = command;
                if (m_prepare) command.Prepare();
                // CloseConnection belongs to the stand-in's connection, not to the inner one.
                inner = command.ExecuteReader(behavior & ~CommandBehavior.CloseConnection);
            }
            catch (PostgresException)
            {
                if (transaction != null) transaction.Rollback(SavepointName);
                command.Dispose();
                throw;
            }
            finally
            {
                m_running = null;
            }

            DbDataReader result;
            if (IsCursorList(inner))
            {
                result = FetchCursors(inner, command, transaction, names, databaseNames);
            }
            else
            {
                result = new StandInDataReader(inner, names, databaseNames, () =>
                {
                    command.Dispose();
                    if (transaction != null && !transaction.IsCompleted)
                    {
                        try
                        {
                            transaction.Release(SavepointName);
                        }
                        catch (PostgresException)
                        {
                            // the statement failed while its rows were read
                            transaction.Rollback(SavepointName);
                        }
                    }
                });
            }
            if (procedure)
            {
                result = ReadOutputParameters(result);
            }
            // Only a StandInDataReader gets the connection's Close. When output parameters turned
            // the result into a plain DataTableReader, closing it leaves the connection open,
            // unlike SqlCommand's reader under CloseConnection.
            if ((behavior & CommandBehavior.CloseConnection) != 0)
            {
                StandInDataReader wrapped = result as StandInDataReader;
                StandInConnection connection = m_connection;
                if (wrapped != null) wrapped.AlsoOnClose(connection.Close);
            }
            return result;
        }

        private static bool IsCursorList(NpgsqlDataReader reader)
        {
            if (reader.FieldCount == 0) return false;
            for (int i = 0; i < reader.FieldCount; i++)
            {
                if (!string.Equals(reader.GetDataTypeName(i), "refcursor", StringComparison.OrdinalIgnoreCase)) return false;
            }
            return true;
        }

        /// <summary>
        /// A function that gives several result sets returns their cursors: each is read whole, in
        /// the order returned (cursors live only inside a transaction: one is opened for the call
        /// when the connection has none).
        /// </summary>
        private DbDataReader FetchCursors(NpgsqlDataReader inner, NpgsqlCommand command, NpgsqlTransaction transaction,
                                          Dictionary<string, string> names, Dictionary<string, string> databaseNames)
        {
            List<string> cursors = new List<string>();
            while (inner.Read())
            {
                for (int i = 0; i < inner.FieldCount; i++)
                {
                    if (!inner.IsDBNull(i)) cursors.Add(inner.GetString(i));
                }
            }
            inner.Dispose();
            command.Dispose();
            if (transaction == null)
            {
                // the function already ran outside a transaction and its cursors are gone: run it
                // again inside one
                NpgsqlTransaction local = m_connection.Inner.BeginTransaction();
                try
                {
                    cursors.Clear();
                    // The function therefore runs twice when no transaction is open. Any changes
                    // it makes besides opening its cursors are made twice, where SQL Server runs a
                    // procedure once.
                    using (NpgsqlCommand again = IsProcedure ? BuildProcedureCommand() : BuildTextCommand(CommandText))
                    {
                        again.Transaction = local;
                        using (NpgsqlDataReader reader = again.ExecuteReader())
                        {
                            while (reader.Read())
                            {
                                for (int i = 0; i < reader.FieldCount; i++)
                                {
                                    if (!reader.IsDBNull(i)) cursors.Add(reader.GetString(i));
                                }
                            }
                        }
                    }
                    DataTable[] tables = FetchAll(cursors, local);
                    local.Commit();
                    return new StandInDataReader(new DataTableReader(tables), names, databaseNames, null);
                }
                catch
                {
                    local.Rollback();
                    throw;
                }
            }
            try
            {
                DataTable[] tables = FetchAll(cursors, transaction);
                transaction.Release(SavepointName);
                return new StandInDataReader(new DataTableReader(tables), names, databaseNames, null);
            }
            catch (PostgresException)
            {
                transaction.Rollback(SavepointName);
                throw;
            }
        }

        private DataTable[] FetchAll(List<string> cursors, NpgsqlTransaction transaction)
        {
            List<DataTable> tables = new List<DataTable>();
            foreach (string cursor in cursors)
            {
                using (NpgsqlCommand fetch = new NpgsqlCommand("FETCH ALL IN \"" + cursor.Replace("\"", "\"\"") + "\"", m_connection.Inner, transaction))
                {
                    fetch.CommandTimeout = CommandTimeout;
                    using (NpgsqlDataReader reader = fetch.ExecuteReader())
                    {
                        DataTable table = new DataTable();
                        for (int i = 0; i < reader.FieldCount; i++)
                        {
                            table.Columns.Add(reader.GetName(i), reader.GetFieldType(i));
                        }
                        object[] values = new object[reader.FieldCount];
                        while (reader.Read())
                        {
                            reader.GetValues(values);
                            table.Rows.Add(values);
                        }
                        table.AcceptChanges();
                        tables.Add(table);
                    }
                }
                using (NpgsqlCommand close = new NpgsqlCommand("CLOSE \"" + cursor.Replace("\"", "\"\"") + "\"", m_connection.Inner, transaction))
                {
                    close.ExecuteNonQuery();
                }
            }
            return tables.ToArray();
        }

        /// <summary>
        /// Output parameters take the first row's columns of the same name; the return value is 0.
        /// The rows are read here and given back from memory.
        /// </summary>
        private DbDataReader ReadOutputParameters(DbDataReader reader)
        {
            // Output values are set here, before the reader is handed back, while SqlCommand fills
            // them only once its reader is closed. The return value is set regardless of what the
            // function does, where SQL Server gives the procedure's RETURN value.
            bool hasOutput = false;
            foreach (DbParameter parameter in m_parameters)
            {
                if (parameter.Direction == ParameterDirection.ReturnValue)
                {
                    parameter.Value = 0;
                }
                else if (parameter.Direction != ParameterDirection.Input)
                {
                    hasOutput = true;
                }
            }
            if (!hasOutput)
            {
                return reader;
            }
            List<DataTable> tables = new List<DataTable>();
            do
            {
                DataTable table = new DataTable();
                table.Load(new SingleResult(reader));
                tables.Add(table);
            } while (reader.NextResult());
            reader.Dispose();
            DataTable first = tables[0];
            foreach (DbParameter parameter in m_parameters)
            {
                if (parameter.Direction != ParameterDirection.Output && parameter.Direction != ParameterDirection.InputOutput) continue;
                string name = PlainName(parameter.ParameterName);
                if (first.Rows.Count > 0 && first.Columns.Contains(name))
                {
                    parameter.Value = first.Rows[0][name];
                }
            }
            return new DataTableReader(tables.ToArray());
        }

        #endregion

        protected override void Dispose(bool disposing)
        {
            base.Dispose(disposing);
        }

        /// <summary>
        /// One result set of a reader, for DataTable.Load (which would move on to the next).
        /// </summary>
        private sealed class SingleResult : DbDataReader
        {
            private readonly DbDataReader m_reader;

            public SingleResult(DbDataReader reader) { m_reader = reader; }

            public override bool NextResult() { return false; }
            public override bool Read() { return m_reader.Read(); }
            public override void Close() { }
            public override DataTable GetSchemaTable() { return m_reader.GetSchemaTable(); }
            public override int Depth { get { return 0; } }
            public override bool IsClosed { get { return false; } }
            public override int RecordsAffected { get { return -1; } }
            public override int FieldCount { get { return m_reader.FieldCount; } }
            public override bool HasRows { get { return m_reader.HasRows; } }
            public override object this[int ordinal] { get { return m_reader[ordinal]; } }
            public override object this[string name] { get { return m_reader[name]; } }
            public override bool GetBoolean(int ordinal) { return m_reader.GetBoolean(ordinal); }
            public override byte GetByte(int ordinal) { return m_reader.GetByte(ordinal); }
            public override long GetBytes(int ordinal, long dataOffset, byte[] buffer, int bufferOffset, int length) { return m_reader.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length); }
            public override char GetChar(int ordinal) { return m_reader.GetChar(ordinal); }
            public override long GetChars(int ordinal, long dataOffset, char[] buffer, int bufferOffset, int length) { return m_reader.GetChars(ordinal, dataOffset, buffer, bufferOffset, length); }
            public override string GetDataTypeName(int ordinal) { return m_reader.GetDataTypeName(ordinal); }
            public override DateTime GetDateTime(int ordinal) { return m_reader.GetDateTime(ordinal); }
            public override decimal GetDecimal(int ordinal) { return m_reader.GetDecimal(ordinal); }
            public override double GetDouble(int ordinal) { return m_reader.GetDouble(ordinal); }
            public override IEnumerator GetEnumerator() { return new DbEnumerator(this); }
            public override Type GetFieldType(int ordinal) { return m_reader.GetFieldType(ordinal); }
            public override float GetFloat(int ordinal) { return m_reader.GetFloat(ordinal); }
            public override Guid GetGuid(int ordinal) { return m_reader.GetGuid(ordinal); }
            public override short GetInt16(int ordinal) { return m_reader.GetInt16(ordinal); }
            public override int GetInt32(int ordinal) { return m_reader.GetInt32(ordinal); }
            public override long GetInt64(int ordinal) { return m_reader.GetInt64(ordinal); }
            public override string GetName(int ordinal) { return m_reader.GetName(ordinal); }
            public override int GetOrdinal(string name) { return m_reader.GetOrdinal(name); }
            public override string GetString(int ordinal) { return m_reader.GetString(ordinal); }
            public override object GetValue(int ordinal) { return m_reader.GetValue(ordinal); }
            public override int GetValues(object[] values) { return m_reader.GetValues(values); }
            public override bool IsDBNull(int ordinal) { return m_reader.IsDBNull(ordinal); }
        }
    }
}
