#region Usings
using System;
#endregion

namespace Cyrinex.Expertis.Engine
{
	/// <summary>
	/// Define los tipos alertas previstos
	/// </summary>
	public enum AlertType
	{
		/// <summary>
		/// Message takes the value 2 implicitly.
		/// </summary>
		Email = 1,
        Message
	}

/// <summary>
/// Define los eventos previstos que hacen saltar la alerta
/// </summary>
	[Flags]
		public enum AlertTrigger
	{
		/// <summary>
		/// Flags, so triggers can be combined, for example Insert | Update = 3.
		/// </summary>
		Insert = 1,
		Update = 2,
		Delete = 4,
		Time = 8
	}
}
