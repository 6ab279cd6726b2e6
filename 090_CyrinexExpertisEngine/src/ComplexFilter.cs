#region Usings
using System;
#endregion

namespace Cyrinex.Expertis.Engine
{
   #region Structure ComplexFilter
	/// <summary>
	/// Struct para definir los campos de relación cuando el perfil es complejo
	/// </summary>
    [Serializable]
    public struct ComplexFilter
	{
		/// <summary>
		/// Filter setup for a complex profile. WhereClause is an interface reference, and copying
		/// the struct shares it.
		/// </summary>
		public string Source;
        public Link LinkFields;
        public IFilter WhereClause;
        public string Entity;
    }
	#endregion
}
