using System;
using System.Data;
using System.Runtime.Serialization;
using System.Security.Permissions;

namespace Cyrinex.Expertis.Engine {
    // Summary:
    //     Represents an in-memory cache of data.
    [Serializable]
    public class RemoteDataSet : DataSet {
        // Summary:
        //     Initializes a new instance of the RemoteDataSet class.
        public RemoteDataSet() {
            // Binary remoting format keeps the serialized payload smaller than the default XML
            // format when the set crosses process boundaries.
            this.RemotingFormat = SerializationFormat.Binary;
        }

        // Summary:
        //     Initializes a new instance of the RemoteDataSet class with
        //     the specified System.Runtime.Serialization.SerializationInfo and System.Runtime.Serialization.StreamingContext.
        protected RemoteDataSet(SerializationInfo info, StreamingContext context) : base(info, context) { }

        //
        // Resumen:
        //     Implements the System.Runtime.Serialization.ISerializable interface and
        //     returns the data that is needed to serialize the RemoteDataSet.
        [SecurityPermission(SecurityAction.Demand, Flags = SecurityPermissionFlag.Infrastructure)]
        public override void GetObjectData(SerializationInfo info, StreamingContext context) {
            // DateTime modes are reset on every table before base serialization. Without this,
            // Local or Utc columns would be shifted across time zones on the receiving side.
            foreach (DataTable dataTable in this.Tables)
                RemoteDataTable.SetDateTimeMode(dataTable);
            base.GetObjectData(info, context);
        }
    }

    // Summary:
    //     Represents the remote data for a single table.
    [Serializable]
    public class RemoteDataTable : DataTable {
        // Summary:
        //     Initializes a new instance of the RemoteDataTable class.
        public RemoteDataTable() {
            this.RemotingFormat = SerializationFormat.Binary;
        }

        // Summary:
        //     Initializes a new instance of the RemoteDataTable class with the specified
        //     SerializationInfo and StreamingContext.
        protected RemoteDataTable(SerializationInfo info, StreamingContext context) : base(info, context) { }

        [SecurityPermission(SecurityAction.Demand, Flags = SecurityPermissionFlag.Infrastructure)]
        // Summary:
        //     Gets serialized object data for this object.
        //
        // Parameters:
        //   info:
        //     SerializationInfo to populate with data.
        //
        //   context:
        //     The destination for this serialization.
        public override void GetObjectData(SerializationInfo info, StreamingContext context) {
            // Same DateTime reset as in RemoteDataSet, so a table sent on its own is not shifted
            // by time zone either.
            SetDateTimeMode(this);
            base.GetObjectData(info, context);
        }

        /// <summary>
        /// Only DateTime columns not already Unspecified are touched. Values travel as wall-clock
        /// time with no offset applied.
        /// </summary>
        internal static void SetDateTimeMode(DataTable dataTable) {
            foreach (DataColumn dataColumn in dataTable.Columns)
                // Cambiamos el modo de fecha y hora de las columnas de tipo DateTime a Unspecified
                if (dataColumn.DataType == typeof(System.DateTime) && dataColumn.DateTimeMode != DataSetDateTime.Unspecified
                    && (dataColumn.DateTimeMode == DataSetDateTime.UnspecifiedLocal || dataTable.Rows.Count == 0))
                    dataColumn.DateTimeMode = DataSetDateTime.Unspecified;
        }
    }
}
