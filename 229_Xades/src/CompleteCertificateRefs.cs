using System;
using System.Collections.Generic;
using System.Linq;
using System.Security.Cryptography.X509Certificates;
using System.Xml;
using Org.BouncyCastle.X509;
using Org.BouncyCastle.X509.Store;

namespace Xades
{
    /// <summary>
    /// Walks the signer's chain from the certificate in the signature and records a reference per
    /// chain certificate; the collected list is then available for CertificateValues.
    /// </summary>
    class CompleteCertificateRefs
    {
        //Lista de certificados que tenemos
        private List<X509Certificate2> listaCertificados = new List<X509Certificate2>();

        /// <summary>
        /// The constructor does all the work; the document must already contain the signing
        /// certificate and an UnsignedSignatureProperties element.
        /// </summary>
        public CompleteCertificateRefs(XmlDocument xmlDoc)
        {
            addCompleteCertificateRefs(xmlDoc);
        }
        /// <summary>
        /// Añade un nodo de CompleteCertificateRef para la refencia del certificado pasado por parametro
        /// </summary>
        /// <param name="xmlDoc">Documento XML del Compro</param>
        /// <param name="certificado">Certificado a añadir</param>
        private void addCompleteCertificateRef(XmlDocument xmlDoc, X509Certificate2 certificado)
        {
            //Con el prefijo xades
            string prefix = Consts.URI_ETSI;
            //Con el prefijo xmldsig
            string prefixDs = Consts.URI_XMLDSIGN;
            //Leemoms el certificado actual
            Org.BouncyCastle.X509.X509Certificate certificateBC = Utils.ReadCertificate(certificado);

            //Creamos los nodos de CompleteCertificateRef
            XmlElement CertificateRefNode = xmlDoc.CreateElement(Consts.Cert, prefix);
            XmlElement CertDigestNode = xmlDoc.CreateElement(Consts.CertDigest, prefix);
            XmlElement DigestMethodNode = xmlDoc.CreateElement(Consts.DigestMethod, prefixDs);
            XmlElement DigestValueNode = xmlDoc.CreateElement(Consts.DigestValue, prefixDs);
            XmlElement IssuerSerialNode = xmlDoc.CreateElement(Consts.IssuerSerial, prefix);
            XmlElement X509IssuerNameNode = xmlDoc.CreateElement(Consts.X509IssuerName, prefixDs);
            XmlElement X509SerialNumberNode = xmlDoc.CreateElement(Consts.X509SerialNumber, prefixDs);

            XmlAttribute xmlAlgoritmoAtributo = xmlDoc.CreateAttribute(Consts.Algorithm);
            // The digest is declared as SHA-1 because GetCertHash below always returns the SHA-1
            // thumbprint; changing one without the other makes the reference wrong.
            xmlAlgoritmoAtributo.InnerText = Consts.URI_XMLDSIGNSHA1;
            DigestMethodNode.Attributes.Append(xmlAlgoritmoAtributo);

            CertificateRefNode.AppendChild(CertDigestNode);
            CertDigestNode.AppendChild(DigestMethodNode);
            CertDigestNode.AppendChild(DigestValueNode);
            CertificateRefNode.AppendChild(IssuerSerialNode);
            IssuerSerialNode.AppendChild(X509IssuerNameNode);
            IssuerSerialNode.AppendChild(X509SerialNumberNode);



            try
            {
                //Leemos el issuerName formateado
                X509IssuerNameNode.InnerText = Utils.obtenerIssuerName(certificateBC.IssuerDN.ToString(false, Org.BouncyCastle.Asn1.X509.X509Name.RFC2253Symbols));
            }
            catch (Exception)
            {
                // Any failure formatting the issuer DN is reported as an invalid DN, hiding the
                // original error.
                throw new Exception(Consts.DNNotValid);
            }
            //Ponemos el numero de serie 
            X509SerialNumberNode.InnerText = new Org.BouncyCastle.Math.BigInteger(Org.BouncyCastle.Utilities.Encoders.Hex.Decode(certificado.GetSerialNumberString())).ToString();
            //Algoritmo SHA1 del certificado
            DigestValueNode.InnerText = Convert.ToBase64String(certificado.GetCertHash());

            //Si existe el nodo donde se guarda el CompleteCertificateRef
            XmlElement nodoElement = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.CertRefs).Item(0);
            if (nodoElement == null)
            {
                //Con el prefijo de xades
                nodoElement = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.CertRefs).Item(0);
                if (nodoElement == null)
                {//Si no existen estos nodos lanzamos una excepción controlada
                    throw new Exception(Consts.NodeCertRefsNotExist);
                }
            }
            //Añadimos el CertificateRefNode al documento
            nodoElement.AppendChild(CertificateRefNode);
        }

        /// <summary>
        /// Añadir CompleteCertificateRef a nuestro xml, buscando los certificados correspondientes para esta referencia
        /// </summary>
        /// <param name="xmlDoc">Documento XML del Compro</param>
        private void addCompleteCertificateRefs(XmlDocument xmlDoc)
        {
            XmlElement x509CertificateNodo = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.X509Certificate).Item(0);
            if (x509CertificateNodo == null)
            {
                x509CertificateNodo = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("ds:" + Consts.X509Certificate).Item(0);
                if (x509CertificateNodo == null)
                {
                    throw new Exception(Consts.NodeX509CertificateNotExist);
                }
            }
            // The signing certificate itself is never added to the list; only the certificates
            // found by walking up from it are.
            X509Certificate2 cert = new X509Certificate2(Convert.FromBase64String(x509CertificateNodo.FirstChild.Value));

            //Buscamos la cadena de certificación y la vamos recibiendo
            while (!cert.Issuer.Equals(cert.Subject))
            {
                cert = Utils.BuscarCertificado(cert);
                if (cert == null)
                {
                    //No hemos encontrado nada :) , hay un error!! La cadena de certificación no es correcta
                    throw new Exception(Consts.CertificateIsNotTrust);
                }
                //Lo añadimos a la lista de certificados
                listaCertificados.Add(cert);
            }

            //Creamos el nodo de CompleteCertificateRefs
            string prefix = Consts.URI_ETSI;

            //Creamos los elementos asociados a los CompleteCertificateRefs
            XmlElement xmlCompleteCertificateRefs = xmlDoc.CreateElement(Consts.CompleteCertificateRefs, prefix);
            XmlElement xmlCertRefs = xmlDoc.CreateElement(Consts.CertRefs, prefix);

            XmlAttribute xmlID = xmlDoc.CreateAttribute(Consts.Id);
            xmlID.InnerText = Consts.CompleteCertificationRefs;
            xmlCompleteCertificateRefs.Attributes.Append(xmlID);

            xmlCompleteCertificateRefs.AppendChild(xmlCertRefs);

            //Si el nodo de UnsignedSignatureProperties no existe
            XmlElement nodoElement = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.UnsignedSignatureProperties).Item(0);
            if (nodoElement == null)
            {
                //Usaremos el prefijo de xades
                nodoElement = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.UnsignedSignatureProperties).Item(0);
                if (nodoElement == null)
                {//Si no existen estos nodos lanzamos una excepción controlada
                    throw new Exception(Consts.NodeUnsignedSignaturePropertiesNotExist);
                }
            }
            //Añadimos el nodo de CompleteCertificateRefs
            nodoElement.AppendChild(xmlCompleteCertificateRefs);
            //Obtenemos los certificados de nuestra lista de certificados, y obtenemos sus CompleteCertificateRefs
            //El value siempre son los bytes del certificado en SHA-1...
            for (int i = 0; i < listaCertificados.Count; i++)
            {
                // References are appended in chain order, from the signer's issuer up to the root.
                addCompleteCertificateRef(xmlDoc, listaCertificados.ElementAt(i));
            }
        }

        public List<X509Certificate2> GetCertificatesList()
        {
            // Returns the live list, not a copy, so callers share and can change it.
            return listaCertificados;
        }
    }
}
