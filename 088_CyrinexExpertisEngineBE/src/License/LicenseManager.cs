/*
 * Loads and caches the license, trying a license file in the server application path first, then a
 * registry value, and throwing if neither exists. Both sources go through GetLicense(byte[]). That
 * method inflates the Deflate-compressed bytes, checks the XML signature against the public key
 * held in LicenseInfo, and only then deserializes the XML into a LicenseInfo. SaveLicenseFile
 * validates new bytes the same way, replaces the cached license and writes the compressed bytes to
 * the file.
 */
using System;
using System.Linq;
using Microsoft.Win32;
using System.IO;
using System.Xml;
using System.Xml.Serialization;
using System.Security.Cryptography.Xml;
using System.Security.Cryptography;
using System.IO.Compression;

namespace Cyrinex.Expertis.Engine.BE.License
{
    internal static class LicenseManager
    {
        private static LicenseInfo _license;
        /// <summary>
        /// Loaded on first read and reused afterwards; SaveLicenseFile replaces the cached value.
        /// </summary>
        public static LicenseInfo License
        {
            get
            {
                if(_license == null)
                    _license = GetLicense();

                return _license;
            }
            private set
            {
                _license = value;
            }
        }
        
        private static LicenseInfo GetLicense()
        {
            LicenseInfo license = GetLicenseFromFile();

            if (license == null)
                license = GetLicenseFromRegistry();

            if(license == null)
                throw new eXpertisException("No se ha encontrado una licencia de Expertis.");

            return license;
        }

        private static LicenseInfo GetLicenseFromRegistry()
        {
            object licenseObj = RegistryHelper.ReadFromExpertisRegistry("SOFTWARE\\Cyrinex\\Expertis", "License");
            if (licenseObj == null)
                return null;

            // The registry value is read as the same compressed, signed bytes that the file holds.
            byte[] data = (byte[])licenseObj;
            return GetLicense(data);
        }

        /// <summary>
        /// Obtener la licencia almacenada como fichero de la instalación de Expertis Engine
        /// </summary>
        /// <returns>
        /// Información de la licencia almacenada en el fichero o null si el fichero no existe
        /// </returns>
        private static LicenseInfo GetLicenseFromFile()
        {
            if(!File.Exists(LicensePath))
                return null;

            return GetLicense(File.ReadAllBytes(LicensePath));
        }

        public static LicenseInfo GetLicense(byte[] licenseBytes)
        {
            // The incoming bytes are replaced by their inflated form, so both the signature check
            // and deserialization work on plain XML.
            using(MemoryStream ms = new MemoryStream(licenseBytes))
                licenseBytes = DecompressLicense(ms);

            if (!VerifySignature(licenseBytes))
                throw new eXpertisException("La licencia no ha pasado la comprobación de firma digital");

            using(MemoryStream ms = new MemoryStream(licenseBytes))
            {
                XmlSerializer serializer = new XmlSerializer(typeof(LicenseInfo));
                return serializer.Deserialize(ms) as LicenseInfo;
            }
        }

        private static string LicensePath
        {
            get
            {
                return Path.Combine(Global.GetServerAppPath(), "Expertis.lic");
            }
        }

        /// <summary>
        /// Copies the inflated output in 4096-byte chunks until Read returns 0; disposing the
        /// DeflateStream also closes the source stream.
        /// </summary>
        private static byte[] DecompressLicense(Stream sourceStream)
        {
            using(MemoryStream destinationStream = new MemoryStream())
            {
                using(DeflateStream deflateStream = new DeflateStream(sourceStream, CompressionMode.Decompress))
                {
                    int len = 0;
                    byte[] buffer = new byte[4096];
                    while ((len = deflateStream.Read(buffer, 0, buffer.Length)) != 0)
                    {
                        destinationStream.Write(buffer, 0, len);
                    }                    
                }
                return destinationStream.ToArray();
            }
        }

        private static bool VerifySignature(byte[] data)
        {
            XmlDocument xmlDocument = new XmlDocument();
            // With no resolver set, external entities and DTDs are not fetched while the license
            // XML loads.
            xmlDocument.XmlResolver = null;
            using(MemoryStream ms = new MemoryStream(data))
            {
                xmlDocument.Load(ms);
            }

            SignedXml signedXml = new SignedXml(xmlDocument);

            XmlNodeList nodeList = xmlDocument.GetElementsByTagName("Signature");

            // Only the first Signature element in the document is checked.
            signedXml.LoadXml((XmlElement)nodeList[0]);

            using(RSACryptoServiceProvider cryptoServiceProvider = new RSACryptoServiceProvider())
            {
                cryptoServiceProvider.ImportCspBlob(Convert.FromBase64String(LicenseInfo.PublicCspBlob));

                return signedXml.CheckSignature(cryptoServiceProvider);
            }
        }

        public static void SaveLicenseFile(byte[] data)
        {
            // Validation comes before writing, so bytes that fail decompression or the signature
            // check throw and leave both the file and the cache unchanged.
            License = GetLicense(data);
            File.WriteAllBytes(LicensePath, data);
        }
    }
}
