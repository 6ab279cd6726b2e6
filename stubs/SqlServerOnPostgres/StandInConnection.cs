// Stand-in for SQL Server that hands the work to PostgreSQL: the connection. It takes a SQL Server
// connection string (Data Source, Initial Catalog, User ID, Password), as the settings and the
// xDataBase rows hold it, and opens the PostgreSQL database of that name on that host through
// Npgsql.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using Npgsql;

namespace Cyrinex.Expertis.Stubs.SqlServerOnPostgres
{
    public class StandInConnection : DbConnection
    {
        private static readonly Dictionary<string, Dictionary<string, string>> s_nameCases =
            new Dictionary<string, Dictionary<string, string>>(StringComparer.Ordinal);

        private string m_connectionString;
        private NpgsqlConnectionStringBuilder m_target;
        private NpgsqlConnection m_inner;

        public StandInConnection()
        {
        }

        public StandInConnection(string connectionString)
        {
            ConnectionString = connectionString;
        }

        internal NpgsqlConnection Inner
        {
            get { return m_inner; }
        }

        /// <summary>
        /// The transaction begun on this connection and not yet ended.
        /// </summary>
        internal StandInTransaction CurrentTransaction { get; set; }

        /// <summary>
        /// The case in which the database declared its tables and columns, by lower case name.
        /// </summary>
        internal Dictionary<string, string> NameCase
        {
            get
            {
                Dictionary<string, string> names;
                lock (s_nameCases)
                {
                    s_nameCases.TryGetValue(m_target.ConnectionString, out names);
                }
                return names ?? new Dictionary<string, string>();
            }
        }

        public override string ConnectionString
        {
            get { return m_connectionString; }
            set
            {
                if (m_inner != null && m_inner.State != ConnectionState.Closed)
                {
                    throw new InvalidOperationException("The connection is open.");
                }
                m_connectionString = value;
                m_target = value == null ? new NpgsqlConnectionStringBuilder() : Translate(value);
            }
        }

        /// <summary>
        /// SQL Server connection string -> Npgsql connection string.
        /// </summary>
        internal static NpgsqlConnectionStringBuilder Translate(string connectionString)
        {
            DbConnectionStringBuilder source = new DbConnectionStringBuilder();
            source.ConnectionString = connectionString;
            NpgsqlConnectionStringBuilder target = new NpgsqlConnectionStringBuilder();
            target.Host = "localhost";
            // Enlist is off, where SqlConnection by default joins an ambient System.Transactions
            // transaction when it opens.
            target.Enlist = false;
            // Keywords not named below are ignored, Integrated Security and Encrypt among them,
            // where SqlConnection throws ArgumentException for a keyword it does not know.
            foreach (string key in source.Keys)
            {
                string value = Convert.ToString(source[key]);
                switch (key.ToLowerInvariant().Replace(" ", string.Empty))
                {
                    case "datasource":
                    case "server":
                    case "address":
                    case "addr":
                    case "networkaddress":
                    case "host":
                        string host = value.Trim();
                        if (host.StartsWith("tcp:", StringComparison.OrdinalIgnoreCase)) host = host.Substring(4);
                        int comma = host.IndexOf(',');
                        if (comma >= 0)
                        {
                            int port;
                            if (int.TryParse(host.Substring(comma + 1).Trim(), out port)) target.Port = port;
                            host = host.Substring(0, comma);
                        }
                        int slash = host.IndexOf('\\');
                        // tcp:srv\SQLEXPRESS,1444 gives host srv and port 1444. The instance name
                        // is dropped, where SQL Server would find the instance by that name.
                        if (slash >= 0) host = host.Substring(0, slash);
                        if (host == "." || host == "(local)" || host.Length == 0) host = "localhost";
                        target.Host = host;
                        break;
                    case "port":
                        target.Port = int.Parse(value);
                        break;
                    case "initialcatalog":
                    case "database":
                        target.Database = value;
                        break;
                    case "userid":
                    case "uid":
                    case "user":
                    case "username":
                        target.Username = value;
                        break;
                    case "password":
                    case "pwd":
                        target.Password = value;
                        break;
                    case "connecttimeout":
                    case "connectiontimeout":
                    case "timeout":
                        target.Timeout = int.Parse(value);
                        break;
                    case "applicationname":
                        target.ApplicationName = value;
                        break;
                    case "pooling":
                        target.Pooling = bool.Parse(value);
                        break;
                    case "maxpoolsize":
                        target.MaxPoolSize = int.Parse(value);
                        break;
                    case "minpoolsize":
                        target.MinPoolSize = int.Parse(value);
                        break;
                }
            }
            return target;
        }

        public override string Database
        {
            get { return m_target.Database; }
        }

        public override string DataSource
        {
            // Only the host is given, where SqlConnection.DataSource gives the Data Source as it
            // was written, port and instance included.
            get { return m_target.Host; }
        }

        public override string ServerVersion
        {
            // A closed connection gives an empty string, where SqlConnection.ServerVersion throws
            // InvalidOperationException.
            get { return m_inner == null ? string.Empty : m_inner.ServerVersion; }
        }

        public override ConnectionState State
        {
            get { return m_inner == null ? ConnectionState.Closed : m_inner.State; }
        }

        public override void Open()
        {
            if (State != ConnectionState.Closed)
            {
                throw new InvalidOperationException("The connection is already open.");
            }
            m_inner = new NpgsqlConnection(m_target.ConnectionString);
            m_inner.Open();
            SetDateOrder();
            LoadNameCase();
        }

        /// <summary>
        /// SQL Server reads a date written as text in the day/month order of its session's language,
        /// which at a site is the clients' own; the program writes such dates with the current
        /// culture ("31/12/2024" in Spanish). The session here takes the same order.
        /// </summary>
        private void SetDateOrder()
        {
            string pattern = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern.TrimStart();
            string order = pattern.StartsWith("d", StringComparison.OrdinalIgnoreCase) ? "DMY"
                         : pattern.StartsWith("y", StringComparison.OrdinalIgnoreCase) ? "YMD" : "MDY";
            using (NpgsqlCommand command = new NpgsqlCommand("SET DateStyle TO ISO, " + order, m_inner))
            {
                command.ExecuteNonQuery();
            }
        }

        private void LoadNameCase()
        {
            lock (s_nameCases)
            {
                if (s_nameCases.ContainsKey(m_target.ConnectionString)) return;
            }
            Dictionary<string, string> names = new Dictionary<string, string>(StringComparer.Ordinal);
            using (NpgsqlCommand command = new NpgsqlCommand(
                "SELECT lname, name FROM standin.name_case WHERE to_regclass('standin.name_case') IS NOT NULL", m_inner))
            {
                try
                {
                    using (NpgsqlDataReader reader = command.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            names[reader.GetString(0)] = reader.GetString(1);
                        }
                    }
                }
                catch (PostgresException)
                {
                    // a database loaded without db/setup.sh: names come back in lower case
                }
            }
            lock (s_nameCases)
            {
                s_nameCases[m_target.ConnectionString] = names;
            }
        }

        public override void Close()
        {
            if (m_inner != null)
            {
                m_inner.Close();
            }
            CurrentTransaction = null;
        }

        public override void ChangeDatabase(string databaseName)
        {
            // SqlConnection throws when the connection is not open. Here a closed connection just
            // takes the new Initial Catalog. An open one is closed and reopened, so
            // CurrentTransaction is cleared and Open sets the date order again.
            bool wasOpen = State == ConnectionState.Open;
            Close();
            DbConnectionStringBuilder source = new DbConnectionStringBuilder();
            source.ConnectionString = m_connectionString;
            source["Initial Catalog"] = databaseName;
            if (source.ContainsKey("Database")) source.Remove("Database");
            ConnectionString = source.ConnectionString;
            if (wasOpen) Open();
        }

        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel)
        {
            if (State != ConnectionState.Open)
            {
                throw new InvalidOperationException("The connection is not open.");
            }
            IsolationLevel level = isolationLevel == IsolationLevel.Unspecified ? IsolationLevel.ReadCommitted : isolationLevel;
            if (level == IsolationLevel.Chaos) level = IsolationLevel.ReadUncommitted;
            // Snapshot runs as PostgreSQL's repeatable read, where SQL Server opens a snapshot
            // transaction.
            if (level == IsolationLevel.Snapshot) level = IsolationLevel.RepeatableRead;
            StandInTransaction transaction = new StandInTransaction(this, m_inner.BeginTransaction(level));
            CurrentTransaction = transaction;
            return transaction;
        }

        protected override DbCommand CreateDbCommand()
        {
            StandInCommand command = new StandInCommand();
            command.Connection = this;
            return command;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && m_inner != null)
            {
                m_inner.Dispose();
                m_inner = null;
            }
            base.Dispose(disposing);
        }
    }

    public class StandInTransaction : DbTransaction
    {
        private readonly StandInConnection m_connection;
        private NpgsqlTransaction m_inner;

        internal StandInTransaction(StandInConnection connection, NpgsqlTransaction inner)
        {
            m_connection = connection;
            m_inner = inner;
        }

        internal NpgsqlTransaction Inner
        {
            get { return m_inner; }
        }

        protected override DbConnection DbConnection
        {
            get { return m_inner == null ? null : m_connection; }
        }

        public override IsolationLevel IsolationLevel
        {
            get { return m_inner.IsolationLevel; }
        }

        public override void Commit()
        {
            m_inner.Commit();
            End();
        }

        public override void Rollback()
        {
            m_inner.Rollback();
            End();
        }

        private void End()
        {
            if (m_connection.CurrentTransaction == this)
            {
                m_connection.CurrentTransaction = null;
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && m_inner != null)
            {
                m_inner.Dispose();
                m_inner = null;
                End();
            }
            base.Dispose(disposing);
        }
    }
}
