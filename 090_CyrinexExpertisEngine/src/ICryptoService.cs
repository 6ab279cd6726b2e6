namespace Cyrinex.Expertis.Engine
{
    #region ICryptoService Interface
    /// <summary>
    /// Interfaz para codificaciones propias
    /// </summary>
    public interface ICryptoService
    {
        /// <summary>
        /// Only encryption is declared. There is no reverse operation.
        /// </summary>
        string Encrypt(string input);
    }
    #endregion
}
