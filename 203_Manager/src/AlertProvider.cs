namespace Manager
{
	/// <summary>
	/// Token lists offered as choices in alert conditions. Each call builds a new array, so callers
	/// may change the result freely.
	/// </summary>
	static class AlertProvider
	{
		/// <summary>
		/// Gets for the filter modifier list.
		/// </summary>
		/// <returns></returns>
		public static string[] FilterModifierList()
		{
			// Same time modifiers as ModifierList, plus the change checks only offered for
			// filters.
			return new[] { "<%AFTER%>", "<%BEFORE%>", "<%CHANGED%>", "<%NOT CHANGED%>" };
		}

		/// <summary>
		/// Gets for the modifier list.
		/// </summary>
		/// <returns></returns>
		public static string[] ModifierList()
		{
			return new[] { "<%AFTER%>", "<%BEFORE%>" };
		}

		/// <summary>
		/// Gets for the value list.
		/// </summary>
		/// <returns></returns>
		public static string[] ValueList()
		{
			return new[] { "<%NOW%>", "<%TODAY%>", "<%NULL%>" };
		}

		/// <summary>
		/// Gets for the operator list.
		/// </summary>
		/// <returns></returns>
		public static string[] OperatorList()
		{
			return new[] { "=", "<", "<=", ">", ">=", "<>" };
		}

		/// <summary>
		/// Gets for the logical operator list.
		/// </summary>
		/// <returns></returns>
		public static string[] LogicalOperatorList()
		{
			return new[] { "And", "Or" };
		}
	}
}
