namespace Cyrinex.Expertis.Engine
{
	/// <summary>
	/// The direction in which to sort the items
	/// </summary>
	public enum SortDirection
	{
		/// <summary>
		/// Descending order
		/// </summary>
		Descending,
		/// <summary>
		/// Ascending order
		/// </summary>
		Ascending,
		/// <summary>
		/// Select the n first rows.
		/// </summary>
		TopN,
		/// <summary>
		/// Select the n last rows.
		/// </summary>
		BottomN
	}
}
