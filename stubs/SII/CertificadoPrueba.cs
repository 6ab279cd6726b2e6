// Makes, at run time, the certificate the program presents to the SII agencies (a key pair and a
// self-issued certificate in memory: no key is kept in the repository or on disk).
using System;
using System.IO;
using System.Security.Cryptography.X509Certificates;
using Org.BouncyCastle.Asn1.X509;
using Org.BouncyCastle.Crypto;
using Org.BouncyCastle.Crypto.Generators;
using Org.BouncyCastle.Crypto.Operators;
using Org.BouncyCastle.Math;
using Org.BouncyCastle.Pkcs;
using Org.BouncyCastle.Security;
using Org.BouncyCastle.X509;

namespace Expertis.Stubs.SII
{
    public static class CertificadoPrueba
    {
        /// <summary>A client certificate with its private key for the given holder (NIF and name),
        /// valid from yesterday for a year. (The same as the SILICIE stand-in's, which the SII parts don't reach.)</summary>
        public static X509Certificate2 Crear(string nif, string nombre)
        {
            var rnd = new SecureRandom();
            var kpg = new RsaKeyPairGenerator();
            kpg.Init(new KeyGenerationParameters(rnd, 2048));
            AsymmetricCipherKeyPair par = kpg.GenerateKeyPair();
            var dn = new X509Name("CN=" + nombre + ", SERIALNUMBER=" + nif + ", C=ES");
            var g = new X509V3CertificateGenerator();
            g.SetSerialNumber(BigInteger.ProbablePrime(64, rnd));
            g.SetIssuerDN(dn);
            g.SetSubjectDN(dn);
            g.SetNotBefore(DateTime.UtcNow.AddDays(-1));
            g.SetNotAfter(DateTime.UtcNow.AddYears(1));
            g.SetPublicKey(par.Public);
            g.AddExtension(X509Extensions.KeyUsage, true, new KeyUsage(KeyUsage.DigitalSignature | KeyUsage.KeyEncipherment));
            g.AddExtension(X509Extensions.ExtendedKeyUsage, false, new ExtendedKeyUsage(KeyPurposeID.IdKPClientAuth));
            var cert = g.Generate(new Asn1SignatureFactory("SHA256WITHRSA", par.Private, rnd));
            var almacen = new Pkcs12StoreBuilder().Build();
            almacen.SetKeyEntry("sii", new AsymmetricKeyEntry(par.Private), new[] { new X509CertificateEntry(cert) });
            var clave = Guid.NewGuid().ToString("N");
            using (var ms = new MemoryStream())
            {
                almacen.Save(ms, clave.ToCharArray(), rnd);
                return new X509Certificate2(ms.ToArray(), clave, X509KeyStorageFlags.Exportable | X509KeyStorageFlags.PersistKeySet);
            }
        }

        /// <summary>Puts the certificate in the user's personal store, where the SII screens look for the
        /// valid one whose serial number their parameter SIISNCERT names, and, as it issues itself, among the
        /// user's trusted roots, so that it is valid; returns it.</summary>
        public static X509Certificate2 Instalar(string nif, string nombre)
        {
            X509Certificate2 c = Crear(nif, nombre);
            foreach (StoreName n in new[] { StoreName.My, StoreName.Root })
            {
                var almacen = new X509Store(n, StoreLocation.CurrentUser);
                almacen.Open(OpenFlags.ReadWrite);
                almacen.Add(n == StoreName.My ? c : new X509Certificate2(c.RawData));
                almacen.Close();
            }
            return c;
        }

        /// <summary>Takes the certificate out of the user's stores.</summary>
        public static void Quitar(X509Certificate2 c)
        {
            foreach (StoreName n in new[] { StoreName.My, StoreName.Root })
            {
                var almacen = new X509Store(n, StoreLocation.CurrentUser);
                almacen.Open(OpenFlags.ReadWrite);
                almacen.Remove(c);
                almacen.Close();
            }
        }
    }
}
