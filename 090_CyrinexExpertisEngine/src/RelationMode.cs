namespace Cyrinex.Expertis.Engine
{
    public enum RelationMode
    {
        /// <summary>
        /// NoRelation = 0 is the default value.
        /// </summary>
        NoRelation = 0,
        ChildMode = 1,
        ComplementaryMode = 2
    }
}
