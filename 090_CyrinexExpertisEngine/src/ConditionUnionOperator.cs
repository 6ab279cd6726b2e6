/*
 * Two ways, And (0) or Or (1), of joining conditions.
 */
#region Usings
#endregion

namespace Cyrinex.Expertis.Engine
{
    #region ConditionUnionOperator
    public enum ConditionUnionOperator
    {
        And = 0,
        Or = 1
    }
    #endregion
}
