/*
 * Serializable pair of a layout's Guid and its Traduccion text.
 */
using System;

namespace Cyrinex.Expertis.Engine
{
    #region ManagerLayoutInfo
    [Serializable]
    public struct ManagerLayoutInfo
    {
        public Guid IdLayout;
        public string Traduccion;
    }
    #endregion
}
