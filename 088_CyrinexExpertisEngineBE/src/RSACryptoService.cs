/*
 * Lets callers export an RSA public key and decrypt data encrypted with it. All instances share
 * one static 2048-bit provider. It is created on first use in a named key container in the machine
 * key store, so every call uses the same key pair.
 */
using System.Security.Cryptography;
using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Engine.BE
{
    internal interface ICryptoService
    {
        byte[] GetPublicKey();
        byte[] Decrypt(byte[] data);
    }

    //clase de cifrado de credenciales para respetar FIPS 140-1
    internal class RSACryptoService : ICryptoService
    {
        private static RSACryptoServiceProvider _cryptoServiceProvider;
        private static string KeyContainerName = "ExpertisHostRSAKey";
        private static int CryptographicKeyLength = 2048;

        #region ICryptoService Members

        public byte[] GetPublicKey()
        {
            // ExportCspBlob(false) exports only the public parameters, never the private key.
            return CryptoServiceProvider.ExportCspBlob(false);
        }

        public byte[] Decrypt(byte[] data)
        {
            // Passing true selects OAEP padding, so the data must have been encrypted with OAEP.
            return CryptoServiceProvider.Decrypt(data, true);
        }

        private static RSACryptoServiceProvider CryptoServiceProvider
        {
            get
            {
                if (_cryptoServiceProvider == null)
                {
                    CspParameters csp = new CspParameters();
                    csp.KeyContainerName = KeyContainerName;
                    // UseMachineKeyStore is a static flag and affects every provider in the
                    // process.
                    RSACryptoServiceProvider.UseMachineKeyStore = true;
                    _cryptoServiceProvider = new RSACryptoServiceProvider(CryptographicKeyLength, csp);
                }
                return _cryptoServiceProvider;
            }
        }

        #endregion
    }

    
}
