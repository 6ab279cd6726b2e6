using System;

namespace Cyrinex.Expertis.Engine.BE
{
    /// <summary>
    /// Datos que el cliente pide al conectarse (ApplicationService.GetClientSetupInfo): la clave
    /// pública del servidor para cifrar y lo que necesita saber de la licencia.
    /// </summary>
    [Serializable]
    public class ClientSetupInfo
    {
        public byte[] PublicKey;
        public ClientLicenseInfo LicenseInfo;
    }

    /// <summary>
    /// Parte de la licencia que el cliente necesita conocer.
    /// </summary>
    [Serializable]
    public class ClientLicenseInfo
    {
        public bool ForDevelopment;
        public bool ForSaasServer;
        public DateTime ExpirationDate;
    }
}
