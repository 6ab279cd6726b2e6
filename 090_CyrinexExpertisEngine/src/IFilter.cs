#region Usings
#endregion

namespace Cyrinex.Expertis.Engine
{
    #region IFilter
    /// <summary>
    /// Interfaz para todos los elementos que pueden intervenir en un filtro,
    /// </summary>
    public interface IFilter
    {
        /// <summary>
        /// Double dispatch: each filter passes itself to the composer, which turns it into text.
        /// </summary>
        string Compose(IFilterComposer composer);
    }
	#endregion
}
