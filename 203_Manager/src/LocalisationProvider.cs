using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.UI;

namespace Manager
{
	static class LocalisationProvider
	{
		/// <summary>
		/// Gets a localised message.
		/// </summary>
		/// <param name="message">The message.</param>
		/// <param name="parameters">The parameters.</param>
		/// <returns></returns>
		public static string GetLocalisedMessage(string message,params string[] parameters)
		{
            // The text is looked up in the current user's language and then formatted, so a
            // placeholder such as {2} with only two parameters throws FormatException.
            string text = new ApplicationService().GetMessageText(message, ExpertisApp.UserLanguageID());
		    return string.Format(text, parameters);
		}

		/// <summary>
		/// Gets a localised format string.
		/// </summary>
		/// <param name="text">The text.</param>
		/// <param name="parameters">The parameters.</param>
		/// <returns></returns>
		public static string GetLocalisedText(string text, params string[] parameters)
		{
		    return ExpertisApp.Traslate(text, parameters);
		}
	}
}
