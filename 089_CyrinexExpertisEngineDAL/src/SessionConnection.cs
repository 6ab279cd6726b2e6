using System;
using System.Data;
using System.Data.Common;

namespace Cyrinex.Expertis.Engine.DAL
{
    /// <summary>
    /// A database connection of the current thread context, with the transaction it runs in while the
    /// context is inside BeginTx. DatabaseId is empty for the system database.
    /// </summary>
    public class SessionConnection : IDisposable
    {
        public SessionConnection(DbConnection connection, Guid databaseId)
        {
            this.Connection = connection;
            this.DatabaseId = databaseId;
        }

        public DbConnection Connection { get; private set; }

        public Guid DatabaseId { get; private set; }

        /// <summary>
        /// The open transaction, or null outside one.
        /// </summary>
        public DbTransaction Transaction { get; private set; }

        internal void BeginTx()
        {
            if (this.Transaction == null)
            {
                if (this.Connection.State == ConnectionState.Closed)
                {
                    this.Connection.Open();
                }
                this.Transaction = this.Connection.BeginTransaction();
            }
        }

        internal void CommitTx()
        {
            if (this.Transaction != null)
            {
                DbTransaction transaction = this.Transaction;
                this.Transaction = null;
                transaction.Commit();
                transaction.Dispose();
            }
        }

        internal void RollBackTx()
        {
            if (this.Transaction != null)
            {
                DbTransaction transaction = this.Transaction;
                this.Transaction = null;
                transaction.Rollback();
                transaction.Dispose();
            }
        }

        /// <summary>
        /// A transaction still open when the context ends is rolled back; then the connection closes.
        /// </summary>
        public void Dispose()
        {
            try
            {
                RollBackTx();
            }
            finally
            {
                if (this.Connection != null)
                {
                    this.Connection.Dispose();
                    this.Connection = null;
                }
            }
        }
    }
}
