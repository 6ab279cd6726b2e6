#region Usings
#endregion

namespace Cyrinex.Expertis.Engine
{
    #region FilterOperator
    /// <summary>
    /// Operador permitido
    /// </summary>
    public enum FilterOperator
    {
        /// <summary>
        /// Values match the first six of ASearchFilterOperator, but the types are separate.
        /// </summary>
        Equal = 0,
        LessThan = 1,
        LessThanOrEqual = 2,
        GreaterThan = 3,
        GreaterThanOrEqual = 4,
        NotEqual = 5,
        // Other names the data providers' composers use for the same operators.
        Greater = GreaterThan, GreaterOrEqual = GreaterThanOrEqual, MajorEqualThan = GreaterThanOrEqual,
        Less = LessThan, LessOrEqual = LessThanOrEqual, MinorEqualThan = LessThanOrEqual
    }
    #endregion
}
