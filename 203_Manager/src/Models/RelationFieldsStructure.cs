namespace Manager.Models
{
    /// <summary>
    /// One field pair of a relation between two tables, as EntityRelationModel lists them.
    /// </summary>
    public class RelationFieldsStructure
    {
    }
}
