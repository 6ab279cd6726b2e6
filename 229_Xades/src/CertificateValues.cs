using System;
using System.Collections.Generic;
using System.Linq;
using System.Security.Cryptography.X509Certificates;
using System.Xml;


namespace Xades
{
    /// <summary>
    /// Inclusión de CertificateValues en la factura
    /// </summary>
    class CertificateValues
    {
        private XmlElement certificateValuesNode;

        /// <summary>
        /// La "invocación" a un CertificateValues, añadiendo todos los certificados de la cadena de certificación, lo añadimos 
        /// </summary>
        /// <param name="xmlDoc">Documento XML del Compro</param>
        /// <param name="listaCertificados">Certificados de la cadena de certificación</param>
        public CertificateValues(XmlDocument xmlDoc, List<X509Certificate2> listaCertificados)
        {
            // The constructor does all the work: after it returns, the CertificateValues element
            // and one encapsulated certificate per list entry are already in the document.
            addCertificateValues(xmlDoc, listaCertificados);
        }
        /// <summary>
        /// Añade los nodos correspondientes de CertificateValues a la factura
        /// </summary>
        /// <param name="xmlDoc">Documento XML del Compro</param>
        /// <param name="listaCertificados">Certificados de la cadena de certificación</param>
        private void addCertificateValues(XmlDocument xmlDoc, List<X509Certificate2> listaCertificados)
        {
            //Con el prefijo xades
            string prefix = Consts.URI_ETSI;
            //Elemento CertificateValues
            XmlElement xmlCertificateValues = xmlDoc.CreateElement(Consts.CertificateValues, prefix);
            certificateValuesNode = xmlCertificateValues;
            //Se asigna a Id CertificateValues
            XmlAttribute xmlID = xmlDoc.CreateAttribute(Consts.Id);
            // The Id value equals the element's local name, so every call gives the same Id;
            // calling this twice on one document yields duplicate Ids.
            xmlID.InnerText = Consts.CertificateValues;
            xmlCertificateValues.Attributes.Append(xmlID);

            //Si en el documento existe el nodo el nodo de xades:UnsignedSignatureProperties
            XmlElement nodoElement = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.UnsignedSignatureProperties).Item(0);
            // The bare-name lookup matches only an unprefixed element; a prefixed one is found
            // only by its qualified "xades:" name, hence the second lookup.
            if (nodoElement == null)
            {
                nodoElement = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.UnsignedSignatureProperties).Item(0);
                if (nodoElement == null)
                {//Si no existen estos nodos lanzamos una excepción controlada
                    throw new Exception(Consts.NodeUnsignedSignaturePropertiesNotExist);
                }
            }
            //Añadimos el nodo CertificateValues
            nodoElement.AppendChild(xmlCertificateValues);

            //Añadimos cada uno de los certificados a los nodos CertificateValues
            for (int i = 0; i < listaCertificados.Count; i++)
            {
                // Certificates are appended in list order, each as the base64 of its DER encoding;
                // an empty list leaves an empty CertificateValues element.
                addEncapsulateX509Certificate(xmlDoc, Convert.ToBase64String(listaCertificados.ElementAt(i).Export(X509ContentType.Cert)));
            }
        }

        /// <summary>
        /// Añade un nodo de EncapsulateX509Certificate con su certificado
        /// </summary>
        /// <param name="xmlDoc">Documento XML del Compro</param>
        /// <param name="value">Certificado del emisor</param>
        private void addEncapsulateX509Certificate(XmlDocument xmlDoc, string value)
        {
            //Con el prefijo xades
            string prefix = Consts.URI_ETSI;
            //Elemento EncapsulatedX509Certificate
            XmlElement xmlEncapsulateX509Certificate = xmlDoc.CreateElement(Consts.EncapsulatedX509Certificate, prefix);
            xmlEncapsulateX509Certificate.InnerText = value;

            //Si en el documento existe el nodo de CertificateValues
            XmlElement nodoElement = certificateValuesNode;
            // This uses the CertificateValues element created in addCertificateValues; the
            // lookup below runs only if none was created.
            if (nodoElement == null)
            {
                nodoElement = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.CertificateValues).Item(0);
                if (nodoElement == null)
                {//Si no existen estos nodos lanzamos una excepción controlada
                    throw new Exception(Consts.NodeCertificateValuesNotExist);
                }
            }
            //Añadimos el nodo de EncapsulateX509Certificate
            nodoElement.AppendChild(xmlEncapsulateX509Certificate);
        }
    }
}
