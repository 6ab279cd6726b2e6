using System;

namespace Cyrinex.Expertis.Engine.DataObjects
{
	/// <summary>
	/// Provides information about the state of a DataObject.
	/// </summary>
	public enum DataObjectState
	{
		/// <summary>
		/// Original state of the object after it is retrieved.
		/// </summary>
		Original			= 0,

		/// <summary>
		/// Object not modified during changing state
		/// </summary>
		Unchanged			= 1,

		/// <summary>
		/// It is a new object created with filter information.
		/// </summary>
		New					= 2,

		/// <summary>
		/// The original result modified (or several times)
		/// </summary>
		Modified			= 4,

		/// <summary>
		/// The original object have been deleted after changing state
		/// </summary>
		Deleted				= 8,

		/// <summary>
		/// Object with its modifications
		/// </summary>
		Current				= DataObjectState.Unchanged | DataObjectState.New | DataObjectState.Modified,

		// Other names the callers use for the same states.
		Unmodified			= Unchanged,
		Added				= New,
		Created				= New
	}
}
