namespace Cyrinex.Expertis.Engine
{
	/// <summary>
	/// Default leaves the choice to other settings; Yes and No force it.
	/// </summary>
	public enum UseReportServiceValue
	{
		Default,
		Yes,
		No,
		// The report service the screens name.
		CrystalEnterprise = Yes
	}

	/// <summary>
	/// Indica el modo de acceso aplicado a un formulario
	/// </summary>
	public enum SecurityMode
	{
		/// <summary>
		/// EntityMode and FormMode select how access to a form is checked.
		/// </summary>
		EntityMode,
		FormMode,
		// Names the screens use.
		Standard = EntityMode, Activate = EntityMode, Form = FormMode
	}

}
