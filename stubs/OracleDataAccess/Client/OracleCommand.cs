// Stand-in for Oracle's client (Oracle.DataAccess.Client.OracleCommand), which can't be had here.
// A command runs only on an open connection; the stand-in's connections never open, so every
// execution fails with the connection's message.
using System;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using System.Xml;

namespace Oracle.DataAccess.Client
{
    public sealed class OracleCommand : DbCommand
    {
        private readonly OracleParameterCollection _parameters = new OracleParameterCollection();
        private OracleConnection _connection;
        private OracleTransaction _transaction;

        public OracleCommand()
        {
            CommandType = CommandType.Text;
            // A new command here waits 30 seconds by default, where ODP.NET's default of 0 means
            // no limit.
            CommandTimeout = 30;
            UpdatedRowSource = UpdateRowSource.Both;
        }

        public OracleCommand(string commandText) : this()
        {
            CommandText = commandText;
        }

        public OracleCommand(string commandText, OracleConnection connection) : this(commandText)
        {
            _connection = connection;
        }

        public override string CommandText { get; set; }

        public override int CommandTimeout { get; set; }

        public override CommandType CommandType { get; set; }

        public override UpdateRowSource UpdatedRowSource { get; set; }

        [Browsable(false)]
        public override bool DesignTimeVisible { get; set; }

        public new OracleConnection Connection
        {
            get { return _connection; }
            set { _connection = value; }
        }

        public new OracleTransaction Transaction
        {
            get { return _transaction; }
            set { _transaction = value; }
        }

        public new OracleParameterCollection Parameters
        {
            get { return _parameters; }
        }

        protected override DbConnection DbConnection
        {
            get { return _connection; }
            set { _connection = (OracleConnection)value; }
        }

        protected override DbTransaction DbTransaction
        {
            get { return _transaction; }
            set { _transaction = (OracleTransaction)value; }
        }

        protected override DbParameterCollection DbParameterCollection
        {
            get { return _parameters; }
        }

        protected override DbParameter CreateDbParameter()
        {
            return new OracleParameter();
        }

        public override void Cancel()
        {
            // Nothing runs, so there is nothing to cancel.
        }

        /// <summary>
        /// Prepare throws here on every call, where ODP.NET's Prepare does nothing.
        /// </summary>
        public override void Prepare()
        {
            throw NotConnected();
        }

        public override int ExecuteNonQuery()
        {
            throw NotConnected();
        }

        public override object ExecuteScalar()
        {
            throw NotConnected();
        }

        public XmlReader ExecuteXmlReader()
        {
            throw NotConnected();
        }

        public new OracleDataReader ExecuteReader()
        {
            return ExecuteReader(CommandBehavior.Default);
        }

        public new OracleDataReader ExecuteReader(CommandBehavior behavior)
        {
            throw NotConnected();
        }

        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior)
        {
            return ExecuteReader(behavior);
        }

        /// <summary>
        /// No connection of this stand-in is ever open, so nothing can run: a command without a
        /// connection is told so, one with a connection gets the connection's message.
        /// </summary>
        private Exception NotConnected()
        {
            if (_connection == null)
            {
                return new InvalidOperationException("La propiedad Connection del comando no se ha inicializado.");
            }
            return new InvalidOperationException(OracleConnection.NoServerMessage);
        }
    }
}
