#region Usings
using System;
#endregion

namespace Cyrinex.Expertis.Engine
{
    #region FilterType
    /// <summary>
    /// Tipo de valor para comparación.
    /// </summary>
    public enum FilterType
    {
        /// <summary>
        /// Explicit values 0 to 4.
        /// </summary>
        Numeric = 0, DateTime = 1, Boolean = 2, String = 3,
        Guid = 4,
        // The callers also call text filters Text.
        Text = String,
        // ... and date filters Date.
        Date = DateTime
    }
    #endregion
}
