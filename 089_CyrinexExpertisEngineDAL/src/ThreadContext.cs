/*
 * Keeps a per-call-chain context in CallContext.HostContext that holds the session connections, a
 * system connection and token data, and counts nested transactions over those connections. Create
 * makes the context and installs it, refusing if one is already present. The static properties
 * reach the installed instance through Current. BeginTx, CommitTx and RollBackTx fan out to every
 * entry of Connections. Dispose disposes those connections and restores whatever HostContext was
 * there before the constructor ran.
 */
using System;
using System.Runtime.Remoting.Messaging;
using System.Collections.Generic;


namespace Cyrinex.Expertis.Engine.DAL
{
    public class ThreadContext : IDisposable
    {
        /// <summary>
        /// Captured at construction and put back by Dispose, so disposing undoes the installation
        /// done by the constructor.
        /// </summary>
        private readonly object _previousHostContext;

        /// <summary>
        /// Nesting depth of BeginTx calls; only the outermost commit, or a forced one, reaches the
        /// connections.
        /// </summary>
        private uint _BTxCounter;

        public Guid? TransactionID { get; private set; }

        internal readonly IList<SessionConnection> Connections = new List<SessionConnection>();


        /// <summary>
        /// A new value is generated for each context instance.
        /// </summary>
        public readonly Guid ProcessId = Guid.NewGuid();

        public string Caption;

        private SessionConnection _connection;
        public SessionConnection Connection
        {
            get { return _connection; }
            internal set { _connection = value; }
        }

        private SessionConnection _systemConnection;
        public SessionConnection SystemConnection
        {
            get { return _systemConnection; }
            internal set { _systemConnection = value; }
        }

        private TokenInfo _tokenInfo;
        public TokenInfo TokenInfo
        {
            get { return _tokenInfo; }
            private set { _tokenInfo = value; }
        }




        #region Creación, mantenimiento y liberación


        /// <summary>
        /// Installing happens as a side effect of construction, so a context is current as soon as
        /// it exists, before Create sets TokenInfo.
        /// </summary>
        private ThreadContext()
        {
            _previousHostContext = CallContext.HostContext;
            CallContext.HostContext = this;
        }

        internal void BeginTx()
        {
            // Only the first call in a nesting starts transactions on the connections and assigns
            // a new TransactionID; later calls just raise the depth.
            if (TransactionID == null)
            {
                for (int c = 0; c < this.Connections.Count; c++)
                {
                    this.Connections[c].BeginTx();
                }

                TransactionID = Guid.NewGuid();
            }

            _BTxCounter++;
        }

        internal bool CommitTx(bool forceCommit)
        {
            // Example: after two BeginTx calls the depth is 2, so the first CommitTx lowers it to
            // 1 and returns false, and the second commits and returns true. With depth 0 and no
            // force, nothing changes and false is returned.
            if (_BTxCounter == 1 || forceCommit)
            {
                // When no transaction was begun, a forced commit only resets the state and still
                // returns true.
                if (TransactionID != null)
                {
                    for (int c = 0; c < this.Connections.Count; c++)
                    {
                        this.Connections[c].CommitTx();
                    }
                }

                TransactionID = null;
                _BTxCounter = 0;
                return true;
            }
            else if (_BTxCounter > 0)
                _BTxCounter--;

            return false;
        }

        /// <summary>
        /// Rolls back at every depth, ignoring the counter, and resets the context to no
        /// transaction.
        /// </summary>
        internal void RollBackTx()
        {
            for (int c = 0; c < this.Connections.Count; c++)
            {
                this.Connections[c].RollBackTx();
            }

            TransactionID = null;
            _BTxCounter = 0;
        }

        #region IDisposable

        public void Dispose()
        {
            this.Dispose(true);
            GC.SuppressFinalize(this);
        }

        protected virtual void Dispose(bool disposing)
        {
            if (disposing)
            {
                for (int c = 0; c < this.Connections.Count; c++)
                {
                    if (this.Connections[c] != null)
                        this.Connections[c].Dispose();
                }
                this.Connections.Clear();

                // Connection is only dropped here; it is disposed above only if it is also listed
                // in Connections.
                _connection = null;

                if (_systemConnection != null)
                {
                    _systemConnection.Dispose();
                }
                _systemConnection = null;

                // Restoring the saved value lets an outer context become current again.
                CallContext.HostContext = _previousHostContext;
            }
        }

        #endregion


        #endregion





        #region Hilo actual
        /// <summary>
        /// Obtiene una referencia del hilo actual.
        /// </summary>
        public static ThreadContext Current
        {
            get { return CallContext.HostContext as ThreadContext; }
        }

        /// <summary>
        /// Crea un nuevo contexto y lo queda asociado al hilo actual.
        /// </summary>
        /// <param name="sessionInformation">Información de la sesión que identificará el contexto.</param>
        /// <param name="updateSessionLastUse">Indica si se debe actualizar la última fecha de uso de la sesión.</param>
        public static ThreadContext Create(SessionInformation sessionInformation, Boolean updateSessionLastUse)
        {
            if (Current != null)
            {
                throw new InvalidOperationException(
                    "Se ha producido un intento de reemplazo de contexto del hilo de ejecución que podría producir perdida de datos.");
            }

            // The session is looked up first: if that throws, no context is left on the thread.
            var session = sessionInformation != null ? SessionManager.GetSession(sessionInformation.Token, updateSessionLastUse) : null;
            var context = new ThreadContext();
            context.TokenInfo = session != null ? session.TokenInfo.Clone() : null;

            return context;
        }

        /// <summary>
        /// Obtiene el contexto de conexiones del hilo actual.
        /// </summary>
        public static SessionConnection CurrentConnection
        {
            get
            {
                var current = Current;
                return current == null ? null : current.Connection;
            }
        }

        /// <summary>
        /// Obtiene el contexto de conexiones del sistema en el hilo actual. Para uso exclusivo desde el framework
        /// </summary>
        public static SessionConnection CurrentSystemConnection
        {
            get
            {
                var current = Current;
                return current == null ? null : current.SystemConnection;
            }
            // Requires an installed context; with none, Current is null and the assignment throws
            // NullReferenceException.
            internal set
            {
                Current.SystemConnection = value;
            }
        }

        /// <summary>
        /// Unlike CurrentConnection, both accessors dereference Current directly, so they throw
        /// when no context is installed.
        /// </summary>
        public static TokenInfo CurrentTokenInfo
        {
            get { return Current.TokenInfo; }
            internal set { Current.TokenInfo = value; }
        }


        #endregion
    }
}
