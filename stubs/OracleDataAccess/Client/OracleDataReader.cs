// Stand-in for Oracle's client (Oracle.DataAccess.Client.OracleDataReader), which can't be had here.
// A reader only comes from a command run on an open connection, which this stand-in never has, so
// the type is here for the code that reads it and no instance of it is ever made.
using System.Data.Common;
using Oracle.DataAccess.Types;

namespace Oracle.DataAccess.Client
{
    public abstract class OracleDataReader : DbDataReader
    {
        public abstract OracleDecimal GetOracleDecimal(int i);
    }
}
