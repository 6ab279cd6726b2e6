using System;
using System.Collections.Generic;

namespace Cyrinex.Expertis.Engine
{
	/// <summary>
	/// Enumeration to be used whith the parameter SessionInfoParameter
	/// </summary>
	[Flags]
	public enum SessionInfo
	{
		/// <summary>
		/// None of the listed informations.
		/// </summary>
		None					= 0,
		/// <summary>
		/// LicenseInfo
		/// </summary>
		LicenseInfo				= 0x00001,
		/// <summary>
		/// UserMenus
		/// </summary>
		UserMenus				= 0x00002,
		/// <summary>
		/// Enums
		/// </summary>
		Enums					= 0x00004,
		/// <summary>
		/// BusinessVersions
		/// </summary>
		BusinessVersions		= 0x00008,
		/// <summary>
		/// Security
		/// </summary>
		Security				= 0x00010,
		/// <summary>
		/// ConnectionInfo
		/// </summary>
		ConnectionInfo			= 0x00020,
		/// <summary>
		/// Dictionary
		/// </summary>
		Dictionary				= 0x00040,

		/// <summary>
		/// All the listed information.
		/// </summary>
		All						= 0x0007F,
		/// <summary>
		/// Name the Shell uses for BusinessVersions.
		/// </summary>
		Versions				= BusinessVersions,
		/// <summary>
		/// What the Shell asks for when a user opens a session (or changes user or company):
		/// everything.
		/// </summary>
		User					= All
	}
}
