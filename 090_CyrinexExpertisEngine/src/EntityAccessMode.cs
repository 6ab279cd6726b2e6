#region Usings
#endregion

namespace Cyrinex.Expertis.Engine
{
	/// <summary>
	/// Lista de operaciones que pueden necesitar comprobación de integridad
	/// </summary>
	public enum EntityAccessMode
	{
		/// <summary>
		/// Only Insert is numbered, so the rest follow as 1, 2 and 3.
		/// </summary>
		Insert = 0,
		Read,
		Update,
		Delete
	}
}
