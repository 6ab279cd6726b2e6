// Makes, at run time, the certificate the screens present to the tax agencies' stand-ins and sign
// with (a key pair and a self-issued certificate in memory: no key is kept in the repository or on disk).
using System;
using System.IO;
using System.Security.Cryptography.X509Certificates;
using Org.BouncyCastle.Asn1;
using Org.BouncyCastle.Asn1.X509;
using Org.BouncyCastle.Crypto;
using Org.BouncyCastle.Crypto.Generators;
using Org.BouncyCastle.Crypto.Operators;
using Org.BouncyCastle.Crypto.Parameters;
using Org.BouncyCastle.Math;
using Org.BouncyCastle.Pkcs;
using Org.BouncyCastle.Security;
using Org.BouncyCastle.X509;

namespace Expertis.TestSupport
{
    public static class CertificadoPrueba
    {
        /// <summary>A client certificate with its private key for the given holder (NIF and name),
        /// valid from yesterday for a year.</summary>
        public static X509Certificate2 Crear(string nif, string nombre)
        {
            var rnd = new SecureRandom();
            var kpg = new RsaKeyPairGenerator();
            kpg.Init(new KeyGenerationParameters(rnd, 2048));
            AsymmetricCipherKeyPair par;
            // Mono keeps no key one of whose parts, written as a signed integer, is shorter than the
            // modulus (the exponent) or than its half (the rest): about one key in thirty. The
            // certificate then comes back from its file or the key store without its key.
            do par = kpg.GenerateKeyPair();
            while (Corta((RsaPrivateCrtKeyParameters)par.Private));
            var dn = new X509Name("CN=" + nombre + ", SERIALNUMBER=" + nif + ", C=ES");
            var g = new X509V3CertificateGenerator();
            g.SetSerialNumber(BigInteger.ProbablePrime(64, rnd));
            g.SetIssuerDN(dn);
            g.SetSubjectDN(dn);
            g.SetNotBefore(DateTime.UtcNow.AddDays(-1));
            g.SetNotAfter(DateTime.UtcNow.AddYears(1));
            g.SetPublicKey(par.Public);
            g.AddExtension(X509Extensions.KeyUsage, true, new KeyUsage(KeyUsage.DigitalSignature | KeyUsage.KeyEncipherment | KeyUsage.KeyCertSign));
            g.AddExtension(X509Extensions.BasicConstraints, true, new BasicConstraints(true));
            g.AddExtension(X509Extensions.ExtendedKeyUsage, false, new ExtendedKeyUsage(KeyPurposeID.IdKPClientAuth));
            var cert = g.Generate(new Asn1SignatureFactory("SHA256WITHRSA", par.Private, rnd));
            var almacen = new Pkcs12StoreBuilder().Build();
            almacen.SetKeyEntry("prueba", new AsymmetricKeyEntry(par.Private), new[] { new X509CertificateEntry(cert) });
            var clave = Guid.NewGuid().ToString("N");
            using (var ms = new MemoryStream())
            {
                almacen.Save(ms, clave.ToCharArray(), rnd);
                return new X509Certificate2(ms.ToArray(), clave, X509KeyStorageFlags.Exportable | X509KeyStorageFlags.PersistKeySet);
            }
        }

        static bool Corta(RsaPrivateCrtKeyParameters k)
        {
            int n = k.Modulus.ToByteArrayUnsigned().Length;
            return k.Exponent.ToByteArray().Length < n
                || Array.Exists(new[] { k.P, k.Q, k.DP, k.DQ, k.QInv }, x => x.ToByteArray().Length < n / 2);
        }

        /// <summary>
        /// Puts the certificate in the user's personal store and makes it trusted, so that the
        /// program's search by serial number among the valid certificates finds it: Mono checks a
        /// certificate against its own trust folder (.mono/new-certs/Trust in the user's config folder, one PEM file
        /// named by the OpenSSL hash of the subject), besides the store's Root.
        /// </summary>
        public static void Instalar(X509Certificate2 c)
        {
            foreach (var n in new[] { StoreName.My, StoreName.Root })
            {
                var s = new X509Store(n, StoreLocation.CurrentUser);
                s.Open(OpenFlags.ReadWrite); s.Add(c); s.Close();
            }
            var ruta = RutaConfianza(c);
            Directory.CreateDirectory(Path.GetDirectoryName(ruta));
            File.WriteAllText(ruta, "-----BEGIN CERTIFICATE-----\n" + Convert.ToBase64String(c.RawData, Base64FormattingOptions.InsertLineBreaks) + "\n-----END CERTIFICATE-----\n");
        }

        /// <summary>
        /// Why the program's search by serial number among the valid certificates of the user's
        /// personal store would not find this one on this machine (the store does not list it, or the
        /// chain's status and the trust file), or null when it finds it.
        /// </summary>
        public static string SinConfianza(X509Certificate2 c)
        {
            var s = new X509Store(StoreName.My, StoreLocation.CurrentUser);
            s.Open(OpenFlags.ReadOnly);
            try
            {
                if (s.Certificates.Find(X509FindType.FindBySerialNumber, c.SerialNumber, true).Count > 0) return null;
                if (s.Certificates.Find(X509FindType.FindBySerialNumber, c.SerialNumber, false).Count == 0) return "el almacén personal no lo lista";
            }
            finally { s.Close(); }
            using (var chain = new X509Chain())
            {
                chain.Build(c);
                var estado = new System.Collections.Generic.List<string>();
                foreach (var x in chain.ChainStatus) estado.Add(x.Status + " " + x.StatusInformation.Trim());
                return string.Join("; ", estado) + " (" + RutaConfianza(c) + ")";
            }
        }

        /// <summary>Undoes <see cref="Instalar"/>.</summary>
        public static void Quitar(X509Certificate2 c)
        {
            foreach (var n in new[] { StoreName.My, StoreName.Root })
            {
                var s = new X509Store(n, StoreLocation.CurrentUser);
                s.Open(OpenFlags.ReadWrite); s.Remove(c); s.Close();
            }
            var ruta = RutaConfianza(c);
            if (File.Exists(ruta)) File.Delete(ruta);
        }

        static string RutaConfianza(X509Certificate2 c)
        {
            var config = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData);
            return Path.Combine(config, ".mono", "new-certs", "Trust", HashSujeto(c).ToString("x8") + ".0");
        }

        // OpenSSL's subject hash: the subject's RDN sets with their values as lower-case UTF-8
        // text with the spaces folded, each DER-encoded, SHA-1 over them all, first four bytes
        // read little-endian.
        static uint HashSujeto(X509Certificate2 c)
        {
            var bc = new X509CertificateParser().ReadCertificate(c.RawData);
            var nombre = (Asn1Sequence)bc.SubjectDN.ToAsn1Object();
            var buf = new MemoryStream();
            foreach (Asn1Encodable rdn in nombre)
            {
                var v = new Asn1EncodableVector();
                foreach (Asn1Encodable atv in (Asn1Set)rdn)
                {
                    var par = (Asn1Sequence)atv;
                    var texto = ((IAsn1String)par[1]).GetString().Trim().ToLowerInvariant();
                    texto = System.Text.RegularExpressions.Regex.Replace(texto, "\\s+", " ");
                    v.Add(new DerSequence(par[0], new DerUtf8String(texto)));
                }
                var der = new DerSet(v).GetDerEncoded();
                buf.Write(der, 0, der.Length);
            }
            byte[] h;
            using (var sha = System.Security.Cryptography.SHA1.Create()) h = sha.ComputeHash(buf.ToArray());
            return (uint)(h[0] | (h[1] << 8) | (h[2] << 16) | (h[3] << 24));
        }
    }
}
