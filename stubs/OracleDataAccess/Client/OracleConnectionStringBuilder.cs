// Stand-in for Oracle's client (Oracle.DataAccess.Client.OracleConnectionStringBuilder), which can't be had here.
using System.Data.Common;

namespace Oracle.DataAccess.Client
{
    public sealed class OracleConnectionStringBuilder : DbConnectionStringBuilder
    {
        public OracleConnectionStringBuilder()
        {
        }

        public OracleConnectionStringBuilder(string connectionString)
        {
            ConnectionString = connectionString;
        }

        public string Password
        {
            get { return GetString("Password"); }
            set { this["Password"] = value; }
        }

        public string UserID
        {
            get { return GetString("User Id"); }
            set { this["User Id"] = value; }
        }

        public string DataSource
        {
            get { return GetString("Data Source"); }
            set { this["Data Source"] = value; }
        }

        private string GetString(string keyword)
        {
            object value;
            return TryGetValue(keyword, out value) ? value as string : null;
        }
    }
}
