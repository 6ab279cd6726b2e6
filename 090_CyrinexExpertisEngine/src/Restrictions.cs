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
		DenyDelete = 8,
		// Names the screens use: reading denied (also for lists and lookups), writing denied, new
		// records denied, deleting denied, only new records allowed, and read only.
		DeniedRead = DenyRead, FORMPROHIBITED = DenyRead, NoRetrieve = DenyRead, NotViewInList = DenyRead, AllowSelect = DenyRead,
		DeniedWrite = DenyUpdate, DenyEdit = DenyUpdate, AllowUpdate = DenyUpdate,
		DenyNew = DenyInsert, NEWPROHIBITED = DenyInsert,
		DELETEPROHIBITED = DenyDelete,
		NewOnly = DenyUpdate | DenyDelete,
		// The employee file's (054) names for each combination of the flags.
		DenyReadAndWrite = DenyRead, DenyReadAndInsert = DenyRead | DenyInsert, DenyReadAndUpdate = DenyRead | DenyUpdate,
		DenyInsertAndUpdate = DenyInsert | DenyUpdate, DenyReadAndInsertAndUpdate = DenyRead | DenyInsert | DenyUpdate,
		DenyReadAndDelete = DenyRead | DenyDelete, DenyInsertAndDelete = DenyInsert | DenyDelete,
		DenyReadAndInsertAndDelete = DenyRead | DenyInsert | DenyDelete, DenyUpdateAndDelete = DenyUpdate | DenyDelete,
		DenyReadAndUpdateAndDelete = DenyRead | DenyUpdate | DenyDelete, DenyInsertAndUpdateAndDelete = DenyInsert | DenyUpdate | DenyDelete,
		DenyAll = DenyRead | DenyInsert | DenyUpdate | DenyDelete,
		ReadOnly = DenyInsert | DenyUpdate | DenyDelete,
		// The project budgets screen's (042) names for the combinations of the flags.
		DenyInsertAndRead = DenyRead | DenyInsert, DenyUpdateAndRead = DenyRead | DenyUpdate,
		DenyUpdateAndInsert = DenyInsert | DenyUpdate, DenyUpdateAndInsertAndRead = DenyRead | DenyInsert | DenyUpdate,
		DenyDeleteAndRead = DenyRead | DenyDelete, DenyDeleteAndInsert = DenyInsert | DenyDelete,
		DenyDeleteAndInsertAndRead = DenyRead | DenyInsert | DenyDelete, DenyDeleteAndUpdate = DenyUpdate | DenyDelete,
		DenyDeleteAndUpdateAndRead = DenyRead | DenyUpdate | DenyDelete, DenyDeleteAndUpdateAndInsert = DenyInsert | DenyUpdate | DenyDelete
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
		DenyUpdate = 2,
		// Names the controls use: no restriction, a field shown but not editable, and a hidden one.
		Normal = None, NoRestriction = None, Zero = None,
		ReadOnly = DenyUpdate, Disabled = DenyUpdate, BlockEdit = DenyUpdate, TextBox = DenyUpdate,
		Hidden = DenyRead, NoVisible = DenyRead, NotVisible = DenyRead, Invisible = DenyRead, Deny = DenyRead, Denied = DenyRead
		}
		#endregion

}
