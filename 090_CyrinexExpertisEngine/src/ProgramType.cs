namespace Cyrinex.Expertis.Engine
{
	/// <summary>
	/// Declaración para tipificar el tipo de Programa (Windows Form o Web Form)
	/// </summary>
    public enum ProgramType
    {
        /// <summary>
        /// Explicit values 0 and 1.
        /// </summary>
        WindowsForm = 0,
        WebForm = 1,
        // Names the Shell uses.
        Form = WindowsForm, Web = WebForm
    }
}
