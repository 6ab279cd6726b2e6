/*
 * Plain record of one field pairing between a main table and a related table, with a relation id
 * and an order.
 */
namespace Cyrinex.Expertis.Engine.DAL.DBStructure
{
    public class DBRelation
    {
        public int RelationId;
        public string MainTable;
        public string MainField;
        public string RelatedTable;
        public string RelatedField;
        public int Order;

        public DBRelation()
        {
        }
    }
}
