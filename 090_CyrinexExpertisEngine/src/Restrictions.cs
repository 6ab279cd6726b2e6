#region Usings

using System;

#endregion

namespace Cyrinex.Expertis.Engine
{   
        #region EntityRestriction
	/// <summary>
	/// Enumeración de las restricciones posibles de acceso a las entidades
	/// </summary>
	[Flags()]
		public enum EntityRestriction
	{
		/// <summary>
		/// Flags, so restrictions combine, for example DenyRead | DenyDelete = 9.
		/// </summary>
		None = 0,
		DenyRead = 1,
		DenyInsert = 2,
		DenyUpdate = 4,
		DenyDelete = 8
		}
		#endregion

		#region FieldRestriction
	/// <summary>
	/// Enumeración de las restricciones posibles sobre los campos de una entidad
	/// </summary>
	[Flags()]
		public enum FieldRestriction
	{
		/// <summary>
		/// Note that DenyUpdate is 2 here but 4 in EntityRestriction.
		/// </summary>
		None = 0,
		DenyRead = 1,
		DenyUpdate = 2
		}
		#endregion

}
