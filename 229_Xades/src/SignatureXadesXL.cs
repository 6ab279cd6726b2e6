using System;
using System.Collections.Generic;
using System.Linq;
using System.Security.Cryptography.X509Certificates;
using System.Xml;
using Org.BouncyCastle.Ocsp;
using Org.BouncyCastle.X509;

namespace Xades
{
    /// <summary>
    /// XAdES-X-L: a XAdES-X signature (SignatureXadesX) to which the values behind its references
    /// are added, the certificates of the chain (CertificateValues) and the CRLs and OCSP
    /// responses (RevocationValues), so the signature can be checked without going online.
    /// </summary>
    class SignatureXadesXL
    {
        private bool correcto;

        /// <summary>
        /// Only for ExtendSignature, on a document that already holds a signature.
        /// </summary>
        public SignatureXadesXL()
        {
        }

        public SignatureXadesXL(XmlDocument xmlDoc, string uriDoc, string role, string urlTSA, string user, string password, bool dechated, string aplicacion)
        {
            SignatureXadesX signatureXadesX = new SignatureXadesX(xmlDoc, uriDoc, role, urlTSA, user, password, dechated, aplicacion);
            addValues(xmlDoc, signatureXadesX);
        }

        public SignatureXadesXL(XmlDocument xmlDoc, string uriDoc, string role, string urlTSA, string user, string password, bool dechated, X509Certificate2 certificado, string aplicacion)
        {
            SignatureXadesX signatureXadesX = new SignatureXadesX(xmlDoc, uriDoc, role, urlTSA, user, password, dechated, certificado, aplicacion);
            addValues(xmlDoc, signatureXadesX);
        }

        public SignatureXadesXL(XmlDocument xmlDoc, string uriDoc, string role, string urlTSA, string user, string password, bool dechated, string uriCertificate, string passwordCertificate, string aplicacion)
        {
            SignatureXadesX signatureXadesX = new SignatureXadesX(xmlDoc, uriDoc, role, urlTSA, user, password, dechated, uriCertificate, passwordCertificate, aplicacion);
            addValues(xmlDoc, signatureXadesX);
        }

        /// <summary>
        /// Adds the -XL values to a document already signed: the chain of the signing certificate
        /// and, for each certificate of it, its OCSP response or else its CRL.
        /// </summary>
        public void ExtendSignature(XmlDocument xmlDoc)
        {
            List<X509Certificate2> listaCertificados = Utils.GetCertificatesList(xmlDoc);
            List<X509Crl> listaCRL = new List<X509Crl>();
            List<OcspResp> listaOCSP = new List<OcspResp>();

            for (int i = 0; i < listaCertificados.Count; i++)
            {
                X509Certificate2 certificado = listaCertificados.ElementAt(i);
                // A self-signed root has no issuer to answer for it.
                if (certificado.Issuer.Equals(certificado.Subject))
                    continue;
                bool encontrado = false;
                try
                {
                    encontrado = Utils.addOCSPList(certificado, listaOCSP);
                }
                catch (Exception)
                {
                    encontrado = false;
                }
                if (!encontrado && !Utils.addCRLList(certificado, listaCRL))
                {
                    throw new Exception(Consts.ErrorCRLOCSPNotFound);
                }
            }

            new CertificateValues(xmlDoc, listaCertificados);
            addRevocationValues(xmlDoc, listaCRL, listaOCSP);
            Correcto = true;
        }

        private void addValues(XmlDocument xmlDoc, SignatureXadesX signatureXadesX)
        {
            // As in the other levels, a failed inner signature adds nothing and leaves Correcto
            // false.
            if (!signatureXadesX.Correcto)
            {
                Correcto = false;
                return;
            }
            new CertificateValues(xmlDoc, signatureXadesX.GetCertificatesList());
            addRevocationValues(xmlDoc, signatureXadesX.GetCRLList(), signatureXadesX.GetOCSPList());
            Correcto = true;
        }

        /// <summary>
        /// Adds RevocationValues under UnsignedSignatureProperties: an OCSPValues element with one
        /// EncapsulatedOCSPValue per response and a CRLValues element with one EncapsulatedCRLValue
        /// per CRL, each the base64 of its DER encoding (what SignatureValidation reads back).
        /// </summary>
        private void addRevocationValues(XmlDocument xmlDoc, List<X509Crl> listaCRL, List<OcspResp> listaOCSP)
        {
            string prefix = Consts.URI_ETSI;
            XmlElement xmlRevocationValues = xmlDoc.CreateElement(Consts.RevocationValues, prefix);
            XmlAttribute xmlID = xmlDoc.CreateAttribute(Consts.Id);
            xmlID.InnerText = Consts.RevocationValues;
            xmlRevocationValues.Attributes.Append(xmlID);

            XmlElement nodoElement = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.UnsignedSignatureProperties).Item(0);
            if (nodoElement == null)
            {
                nodoElement = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.UnsignedSignatureProperties).Item(0);
                if (nodoElement == null)
                {
                    throw new Exception(Consts.NodeUnsignedSignaturePropertiesNotExist);
                }
            }

            if (listaOCSP != null && listaOCSP.Count > 0)
            {
                XmlElement xmlOCSPValues = xmlDoc.CreateElement(Consts.OCSPValues, prefix);
                foreach (OcspResp ocsp in listaOCSP)
                {
                    XmlElement xmlValue = xmlDoc.CreateElement(Consts.EncapsulatedOCSPValue, prefix);
                    xmlValue.InnerText = Convert.ToBase64String(ocsp.GetEncoded());
                    xmlOCSPValues.AppendChild(xmlValue);
                }
                xmlRevocationValues.AppendChild(xmlOCSPValues);
            }
            if (listaCRL != null && listaCRL.Count > 0)
            {
                XmlElement xmlCRLValues = xmlDoc.CreateElement(Consts.CRLValues, prefix);
                foreach (X509Crl crl in listaCRL)
                {
                    XmlElement xmlValue = xmlDoc.CreateElement(Consts.EncapsulatedCRLValue, prefix);
                    xmlValue.InnerText = Convert.ToBase64String(crl.GetEncoded());
                    xmlCRLValues.AppendChild(xmlValue);
                }
                xmlRevocationValues.PrependChild(xmlCRLValues);
            }
            nodoElement.AppendChild(xmlRevocationValues);
        }

        public bool Correcto
        {
            get
            {
                return correcto;
            }

            set
            {
                correcto = value;
            }
        }
    }
}
