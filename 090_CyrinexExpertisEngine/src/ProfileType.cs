namespace Cyrinex.Expertis.Engine
{
	#region ProfileType
	public enum ProfileType
	{
		/// <summary>
		/// No explicit values, so NoProfile = 0.
		/// </summary>
		NoProfile, SimpleProfile, ComplexProfile,
		// The callers name the same three kinds in their own words: no profile (None, Standard: the
		// entity is not filtered), a filter on the entity's own columns, put into a report's selection
		// formula (Vertical, Standar, Current, OwnFilter), and a link to another source, for which a
		// report reads a view (Complex, Horizontal, View, OpFilter).
		None = NoProfile, Standard = NoProfile,
		Vertical = SimpleProfile, Standar = SimpleProfile, Current = SimpleProfile, OwnFilter = SimpleProfile,
		Complex = ComplexProfile, Horizontal = ComplexProfile, View = ComplexProfile, OpFilter = ComplexProfile
		}
		#endregion
}
