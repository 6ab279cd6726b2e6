#region Usings


#endregion

namespace Cyrinex.Expertis.Engine
{
	#region IPropertyAccessor

	public interface IPropertyAccessor
	{
		/// <summary>
		/// Comprueba la existencia de una propiedad
		/// </summary>
		/// <param name="key"></param>
		/// <returns></returns>
		bool Contains(string key);

		/// <summary>
		/// Comprueba la existencia de una propiedad
		/// </summary>
		/// <param name="key"></param>
		/// <returns></returns>
		bool ContainsKey(string key);
		/// <summary>
		/// The indexer reads and writes by key. Add is declared separately.
		/// </summary>
		object this [string key] {get; set;}
		void Add(string key, object value);
	}
	#endregion
}
