#region Usings
#endregion

namespace Cyrinex.Expertis.Engine
{
    #region FilterUnionOperator
    /// <summary>
    /// Operador de unión preferido para el filtro compuesto
    /// </summary>
    public enum FilterUnionOperator
    {
        /// <summary>
        /// And = 0 is the default value.
        /// </summary>
        And = 0,
        Or = 1,
        // The maintenance work reports' name for Or (041).
        Or_ = Or
    }
    #endregion
}
