namespace Cyrinex.Expertis.Engine
{
	#region ProfileType
	public enum ProfileType
	{
		/// <summary>
		/// No explicit values, so NoProfile = 0.
		/// </summary>
		NoProfile, SimpleProfile, ComplexProfile
		}
		#endregion
}
