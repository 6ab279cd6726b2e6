#region Usings
using System;
#endregion

namespace Cyrinex.Expertis.Engine
{
    #region Structure Link
	/// <summary>
	/// Struct para definir los campos de relación cuando el perfil es complejo
	/// </summary>
    [Serializable]
    public struct Link
	{
		/// <summary>
		/// The two arrays are paired by position, so their lengths should match.
		/// </summary>
		public string[] FormFields;
        public string[] ProfileFields;
	}
	#endregion
}
