// Stand-in for Oracle's client (Oracle.DataAccess.Client.OracleDbType), which can't be had here.
// Only the types the repository names.
namespace Oracle.DataAccess.Client
{
    public enum OracleDbType
    {
        Blob,
        Int32,
        RefCursor
    }
}
