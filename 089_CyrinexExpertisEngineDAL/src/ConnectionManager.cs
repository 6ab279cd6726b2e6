/*
 * Tracks database connections per thread through ThreadContext: one system connection plus one
 * connection per application database, with one of them marked as current. GetConnection returns
 * the current connection or creates it. SetCurrentConnection reuses a connection already opened
 * for the same database, or opens a new one, runs the configured IDBConnectionAction on it when a
 * session exists, and begins a transaction on it if the thread has one open. Transaction calls are
 * forwarded to ThreadContext, and the action object stays cached until AppConfig changes its
 * assembly or class.
 */
using System;
using System.Data.Common;
using System.Linq;

namespace Cyrinex.Expertis.Engine.DAL
{
    public static class ConnectionManager
    {
        private static IDBConnectionAction _DBConnectionActionObject;
        private static string _DBActionAssembly;
        private static string _DBActionClass;

        /// <summary>
        /// With system true, returns the thread's system connection, created on first use with
        /// Guid.Empty as its database id; otherwise returns the current application connection,
        /// resolved through AdminData.GetConnectionInfo when none is current.
        /// </summary>
        public static SessionConnection GetConnection(bool system = false)
        {
            SessionConnection connection = null;
            if (system)
            {
                connection = ThreadContext.CurrentSystemConnection;
                if (connection == null)
                {
                    ThreadContext.CurrentSystemConnection = connection = new SessionConnection(AdminData.GetSystemConnection(), Guid.Empty);
                }
            }
            else
            {
                connection = ThreadContext.CurrentConnection;
                if (connection == null)
                {
                    connection = SetCurrentConnection(AdminData.GetConnectionInfo());
                }
            }
            return connection;
        }

        internal static SessionConnection SetCurrentConnection(ConnectionInfo connectionInfo)
        {
            ThreadContext context = ThreadContext.Current;
            // Connections are matched by database id, so switching back to a database already used
            // on this thread reuses its open connection instead of opening another.
            SessionConnection sessionConnection = context.Connections.FirstOrDefault(c => c.DatabaseId == connectionInfo.IDDataBase);
            if (sessionConnection == null)
            {
                DbConnection dbConnection = AdminData.SourceAdminData.GetConnection(connectionInfo.ConnectionString);
                dbConnection.Open();
                sessionConnection = new SessionConnection(dbConnection, connectionInfo.IDDataBase);
                context.Connections.Add(sessionConnection);
                LaunchDBConnectionAction(dbConnection);
                // When the thread has a transaction id, a newly opened connection begins a
                // transaction at once; connections reused from the list are left as they are.
                if (context.TransactionID.HasValue)
                {
                    sessionConnection.BeginTx();
                }
            }
            context.Connection = sessionConnection;
            return sessionConnection;
        }

        internal static void SetSystemDBAsCurrentConnection()
        {
            ThreadContext context = ThreadContext.Current;
            SessionConnection sessionConnection = context.Connection;
            // Guid.Empty marks the system connection, so a current connection with any other id is
            // an application connection and blocks the switch; if the system connection is already
            // current, the method does nothing.
            if (sessionConnection != null && sessionConnection.DatabaseId != Guid.Empty)
            {
                throw new InvalidOperationException("No se puede establecer una conexión de sistema como conexión actual ya que hay una conexión de aplicación como conexión actual.");
            }
            if (sessionConnection == null)
            {
                sessionConnection = GetConnection(true);
                // The cached system connection can exist without being in the thread's list; only
                // in that case is it opened, registered and given a transaction when one is
                // active.
                if (!context.Connections.Contains(sessionConnection))
                {
                    sessionConnection.Connection.Open();
                    context.Connections.Add(sessionConnection);
                    if (context.TransactionID.HasValue)
                    {
                        sessionConnection.BeginTx();
                    }
                }
                context.Connection = sessionConnection;
            }
        }

        internal static void ResetCurrentConnection(TokenInfo tokenInfo)
        {
            ThreadContext context = ThreadContext.Current;
            // Clearing the current connection makes the next GetConnection(false) resolve a
            // connection again, this time for the database copied from tokenInfo.
            context.Connection = null;
            context.TokenInfo.DataBase = tokenInfo.DataBase;
        }

        public static SessionConnection CurrentConnection
        {
            get
            {
                return ThreadContext.CurrentConnection;
            }
        }

        public static Guid? CurrentTansactionId
        {
            get
            {
                return ThreadContext.Current.TransactionID;
            }
        }

        internal static void BeginTx()
        {
            ThreadContext.Current.BeginTx();
        }

        internal static bool CommitTx(bool forceCommit = false)
        {
            return ThreadContext.Current.CommitTx(forceCommit);
        }

        internal static void RollBackTx()
        {
            ThreadContext.Current.RollBackTx();
        }

        private static void LaunchDBConnectionAction(DbConnection connection)
        {
            // The hook runs only when the thread has a session, because the hook receives that
            // session's token.
            Session session = SessionManager.GetSession(false);
            if (session != null)
            {
                IDBConnectionAction action = _DBConnectionActionObject;
                // An empty configuration yields null, and null is treated as not cached, so the
                // lookup repeats on each new connection until both names are set.
                if (action == null)
                {
                    action = GetDBConnectionActionObject();
                    _DBConnectionActionObject = action;
                }
                if (action != null)
                {
                    action.ExecuteAction(connection, session.TokenInfo);
                }
            }
        }

        private static IDBConnectionAction GetDBConnectionActionObject()
        {
            if (!string.IsNullOrEmpty(DBActionAssembly) && !string.IsNullOrEmpty(DBActionClass))
            {
                return (IDBConnectionAction)Global.LoadAssembly(DBActionAssembly).CreateInstance(DBActionClass);
            }
            return null;
        }

        internal static string DBActionAssembly
        {
            get
            {
                return _DBActionAssembly;
            }
            set
            {
                // Changing either name drops the cached action object, so the next connection
                // creates it from the new assembly and class.
                _DBActionAssembly = value;
                _DBConnectionActionObject = null;
            }
        }

        internal static string DBActionClass
        {
            get
            {
                return _DBActionClass;
            }
            set
            {
                _DBActionClass = value;
                _DBConnectionActionObject = null;
            }
        }
    }
}
