/*
 * Plain record of one column of a table: its name, position, description, and whether it is a
 * primary key or nullable.
 */
namespace Cyrinex.Expertis.Engine.DAL.DBStructure
{
    public class DBField
    {
        public string TableName;
        public string FieldName;
        public int Order;
        public string Description;
        public bool IsPk;
        public bool IsNullable;

        public DBField()
        {
        }
    }
}
