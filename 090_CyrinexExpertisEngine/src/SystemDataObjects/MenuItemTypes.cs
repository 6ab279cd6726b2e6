using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Enumeration representing the possible types of a menu item
	/// </summary>
	public enum MenuItemTypes
	{
		/// <summary>
		/// Complete menu
		/// </summary>
		Menu,
		/// <summary>
		/// Area folder
		/// </summary>
		Area,
		/// <summary>
		/// Group folder
		/// </summary>
		Group,
		/// <summary>
		/// Node shortcut
		/// </summary>
		Node,
		/// <summary>
		/// Program shortcut
		/// </summary>
		Program
	}
}
