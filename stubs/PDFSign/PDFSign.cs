// Stand-in for PDFSignDll's PDFSign (the PDF signing component 029 FactElecCorreo signs its PDF
// invoices with; no registry serves it). It checks a certificate's status (its dates and its
// private key), and signs a loaded PDF the plain way: it appends to the document, after its end,
// a PDF comment block (which readers skip) holding the signer's data, the certificate and an
// RSA SHA-256 signature of the original bytes, so the signed file stays a readable PDF whose
// signature can be checked. It signs whatever the document holds (the report stand-in's PDF export
// is a text description), draws no visible signature and reaches no timestamp server: the server's
// URL is written in the block. Only the members the program uses.
using System;
using System.IO;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Text;

namespace PDFSignDll
{
    /// <summary>How the signature certifies the document (the program signs with None or Person).</summary>
    public enum CertifyMethod
    {
        None = 0,
        Person = 1,
        NoChangesAllowed = 2,
        FormFilling = 3
    }

    /// <summary>A certificate's status as VerifyDigitalCertificate sees it.</summary>
    public enum DigitalCertificateStatus
    {
        Trusted = 0,
        TimeStamped = 1,
        NoProblem = 2,
        CertificateAboutToBeExpired = 3,
        CertificateExpired = 4,
        CertificateNotYetValid = 5,
        NoPrivateKey = 6,
        NoCertificate = 7
    }

    /// <summary>The timestamp server a signature asks for its time.</summary>
    public class TimeStamping
    {
        public Uri ServerURL { get; set; }
    }

    /// <summary>The layout of the signature block PDFSign appends to a PDF.</summary>
    public static class PDFFunctions
    {
        public const string SignatureStart = "%PDFSign-Signature";
        public const string SignatureEnd = "%PDFSign-End";
        /// <summary>Days before its expiry from which a certificate is about to expire.</summary>
        public const int DiasAvisoCaducidad = 30;
    }

    public class PDFSign
    {
        private byte[] documento;

        public X509Certificate2 DigitalSignatureCertificate { get; set; }
        public string SignedBy { get; set; }
        public string SigningReason { get; set; }
        public string SigningLocation { get; set; }
        public bool VisibleSignature { get; set; }
        public CertifyMethod CertifySignature { get; set; }
        public TimeStamping TimeStamping { get; } = new TimeStamping();

        public void LoadPDFDocument(string path)
        {
            documento = File.ReadAllBytes(path);
        }

        /// <summary>Trusted: a certificate in its dates with its private key, or about to expire within DiasAvisoCaducidad days.</summary>
        public DigitalCertificateStatus VerifyDigitalCertificate(X509Certificate2 cert)
        {
            if (cert == null) return DigitalCertificateStatus.NoCertificate;
            DateTime now = DateTime.Now;
            if (now > cert.NotAfter) return DigitalCertificateStatus.CertificateExpired;
            if (now < cert.NotBefore) return DigitalCertificateStatus.CertificateNotYetValid;
            if (!cert.HasPrivateKey) return DigitalCertificateStatus.NoPrivateKey;
            if (cert.NotAfter < now.AddDays(PDFFunctions.DiasAvisoCaducidad)) return DigitalCertificateStatus.CertificateAboutToBeExpired;
            return DigitalCertificateStatus.Trusted;
        }

        /// <summary>The loaded PDF with its signature block appended.</summary>
        public byte[] ApplyDigitalSignature()
        {
            if (documento == null) throw new InvalidOperationException("No se ha cargado ningún documento PDF.");
            X509Certificate2 cert = DigitalSignatureCertificate;
            if (cert == null) throw new InvalidOperationException("No se ha indicado el certificado de la firma.");
            DigitalCertificateStatus status = VerifyDigitalCertificate(cert);
            if (status != DigitalCertificateStatus.Trusted && status != DigitalCertificateStatus.CertificateAboutToBeExpired)
                throw new CryptographicException("El certificado " + cert.Subject + " no es válido para firmar: " + status + ".");
            byte[] firma;
            using (RSA rsa = cert.GetRSAPrivateKey())
            {
                if (rsa == null) throw new CryptographicException("El certificado " + cert.Subject + " no tiene una clave RSA.");
                firma = rsa.SignData(documento, HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1);
            }
            StringBuilder sb = new StringBuilder();
            sb.Append('\n').Append(PDFFunctions.SignatureStart).Append('\n');
            sb.Append("%Subject: ").Append(Linea(cert.Subject)).Append('\n');
            sb.Append("%SignedBy: ").Append(Linea(SignedBy)).Append('\n');
            sb.Append("%Reason: ").Append(Linea(SigningReason)).Append('\n');
            sb.Append("%Location: ").Append(Linea(SigningLocation)).Append('\n');
            sb.Append("%Certify: ").Append(CertifySignature).Append('\n');
            sb.Append("%Date: ").Append(DateTime.Now.ToString("s")).Append('\n');
            if (TimeStamping.ServerURL != null) sb.Append("%TimeStampServer: ").Append(TimeStamping.ServerURL).Append('\n');
            sb.Append("%Length: ").Append(documento.Length).Append('\n');
            sb.Append("%Certificate: ").Append(Convert.ToBase64String(cert.Export(X509ContentType.Cert))).Append('\n');
            sb.Append("%Signature: ").Append(Convert.ToBase64String(firma)).Append('\n');
            sb.Append(PDFFunctions.SignatureEnd).Append('\n');
            byte[] bloque = Encoding.UTF8.GetBytes(sb.ToString());
            byte[] result = new byte[documento.Length + bloque.Length];
            Buffer.BlockCopy(documento, 0, result, 0, documento.Length);
            Buffer.BlockCopy(bloque, 0, result, documento.Length, bloque.Length);
            return result;
        }

        private static string Linea(string s)
        {
            return (s ?? string.Empty).Replace('\r', ' ').Replace('\n', ' ');
        }
    }
}
