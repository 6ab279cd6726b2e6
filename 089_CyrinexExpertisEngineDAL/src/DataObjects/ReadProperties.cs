/*
 * Groups a fill method, a select statement and a table name used together for one read.
 */
namespace Cyrinex.Expertis.Engine.DAL.DataObjects
{
    internal class ReadProperties
    {
        public FillMethod FillMethod { get; set; }
        public string SelectSql { get; set; }
        public string Table { get; set; }

        public ReadProperties()
        {
        }
    }
}
