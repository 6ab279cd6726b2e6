namespace Cyrinex.Expertis.Engine.DataObjects
{
	/// <summary>
	/// Proporciona información e hitos para manejar los cambios en las propiedades de datos en tiempo de ejecución.
	/// </summary>
	public interface IDataObject
	{
		/// <summary>
		/// Obtiene el estado del objeto.
		/// </summary>
		DataObjectState State
		{
			// State is read-only here; changes go through SetState, so Current (Unchanged, New and
			// Modified combined) can be compared as a flag mask.
			get;
		}

		/// <summary>
		/// Modifica el estado del objeto a un estado determinado
		/// </summary>
		/// <param name="newState">Nuevo estado que se le quiere asignar</param>
		void SetState(DataObjectState newState);

		/// <summary>
		/// Obtiene el objeto original recuperado
		/// </summary>
		object Original
		{
			// Original is the retrieved object as it was before changes; GetOriginal returns the
			// same and remains only for older callers.
			get;
		}

		/// <summary>
		/// Obtiene el objeto original recuperado.
		/// </summary>
		/// <returns>El objeto original recuperado</returns>
		[System.Obsolete("Mantenido únicamente por compatibilidad con versiones anteriores")]
		object GetOriginal();
		
		/// <summary>
		/// Determina los cambios que deben salvarse en la base de datos
		/// </summary>
		void CommitChanges();

		/// <summary>
		/// Marca el objeto para que sea eliminado en el salvado de la base de datos. Si el objeto no estaba salvado en la base de datos,
		/// la llamada a esta función provocará la desaparición del objeto.
		/// </summary>
		void Delete();

	}
}
