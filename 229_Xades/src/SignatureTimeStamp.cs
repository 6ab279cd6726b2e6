/*
 * Adds a signature time stamp to an already signed XML document in place, and the constructor does
 * all the work. It finds the SignatureValue element and rebuilds its markup as text, together with
 * the root's prefixed namespace declarations. It hashes that text with Utils.getSHA1 and asks a
 * time-stamping authority for a token over the digest through Utils.getTSResponse. The base64
 * token goes into an EncapsulatedTimeStamp inside a new SignatureTimeStamp element. That element
 * is appended to the first UnsignedSignatureProperties element, so that element must already
 * exist.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Xml;
using System.Security.Cryptography;
using Org.BouncyCastle.Tsp;
using Org.BouncyCastle.Crypto;
using Org.BouncyCastle.Crypto.Parameters;
using Org.BouncyCastle.Math;
using Org.BouncyCastle.Utilities;
using Org.BouncyCastle.Security;
using Org.BouncyCastle.Asn1;

namespace Xades
{
    class SignatureTimeStamp
    {
        public SignatureTimeStamp(XmlDocument xmlDoc, string urlTSA, string user, string password)
        {

            //Añadir TimeStamp

            addSignatureTimeStamp(xmlDoc, urlTSA, user, password);
        }

        private void addSignatureTimeStamp(XmlDocument xmlDoc, string urlTSA, string user, string password)
        {
            string xades_ns = Consts.URI_ETSI;

            //Crear el SignatureTimeStamp XML 
            XmlElement signatureTimeStamp = xmlDoc.CreateElement(Consts.SignatureTimeStamp, xades_ns); 
            XmlElement signatureEncapsulatedTimeStamp = xmlDoc.CreateElement(Consts.EncapsulatedTimeStamp, xades_ns);
            XmlAttribute encapsulatedTimeStampAttribute = xmlDoc.CreateAttribute(Consts.Id);
            XmlAttribute codification = xmlDoc.CreateAttribute(Consts.Encoding);

            encapsulatedTimeStampAttribute.InnerText = Consts.SignatureTimeStamp;
            codification.InnerText = Consts.URI_ETSI_DER;

            // The time-stamping request runs here, before anything is attached to the document, so
            // if it throws, this method leaves the document unchanged.
            signatureEncapsulatedTimeStamp.InnerText = ObtenerTimeStamp(xmlDoc, urlTSA, user, password);
            // The Id attribute ends up on the outer SignatureTimeStamp element and the Encoding
            // attribute on the inner EncapsulatedTimeStamp.
            signatureTimeStamp.Attributes.Append(encapsulatedTimeStampAttribute);
            signatureEncapsulatedTimeStamp.Attributes.Append(codification);
            signatureTimeStamp.AppendChild(signatureEncapsulatedTimeStamp);

            //Añadir el SignatureTimeStamp XML en el QualifyingProperties UnsignedSignatureProperties
            XmlElement manUnsignedSignatureProperties = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.UnsignedSignatureProperties).Item(0);
            // GetElementsByTagName matches the qualified name, so the lookup first tries the
            // unprefixed name and then the xades: prefixed one; Item(0) yields null when nothing
            // matches.
            if(manUnsignedSignatureProperties == null)
            {
                manUnsignedSignatureProperties = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.UnsignedSignatureProperties).Item(0);
                if(manUnsignedSignatureProperties == null)
                {
                    throw new Exception(Consts.NodeUnsignedSignaturePropertiesNotExist);
                }
            }
            manUnsignedSignatureProperties.AppendChild(signatureTimeStamp);
        }

        private string ObtenerTimeStamp(XmlDocument xmlDocument, string urlTSA, string user, string password)
        {
            TimeStampResponse result = null;
            bool haveXadesNamespace = false;

            // Same two-step lookup, with ds: as the fallback prefix; haveXadesNamespace is set
            // only when the element was found through the ds: prefix.
            XmlElement signatureValue = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName(Consts.SignatureValue).Item(0);
            if (signatureValue == null)
            {
                signatureValue = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName("ds:" + Consts.SignatureValue).Item(0);
                if (signatureValue == null)
                {
                    throw new Exception(Consts.NodeSignatureValueNotExist);
                }
                haveXadesNamespace = true;
            }

            //tenemos que obtener los atributos del nodo Signature para posteriormente obtener la traza del Signature para componer la traza del SignatureValue y generar el TimeStamp
            List<string> attributes = new List<string>();
            for (int i = 0; i < xmlDocument.DocumentElement.Attributes.Count; i++)
            {
                // Keeps only the prefixed namespace declarations of the root element, such as
                // xmlns:ds or xmlns:xades, and skips the default xmlns declaration; each is stored
                // with a leading space, ready to paste into a start tag.
                if (!xmlDocument.DocumentElement.Attributes[i].Name.Equals("xmlns") && xmlDocument.DocumentElement.Attributes[i].Name.Contains("xmlns"))
                {
                    attributes.Add(" " + xmlDocument.DocumentElement.Attributes[i].Name + "=\"" + xmlDocument.DocumentElement.Attributes[i].Value + "\"");
                }
            }
            // Sorted with the default string comparer, so a declaration starting with xmlns:ds
            // comes before one starting with xmlns:xades.
            attributes.Sort(); //ordenar en orden alfabetico los atributos. Estos atributos suelen ser de la forma xmlns:prefijo="uri"

            string traza1SignatureValue = string.Empty;
            if (haveXadesNamespace == true)
            {
                // For a prefixed element the serialized markup is kept, and every collected
                // declaration not already found in it is inserted just before the first '>', which
                // places it at the end of the start tag.
                traza1SignatureValue = signatureValue.OuterXml;
                int index = traza1SignatureValue.IndexOf(">");
                string insertText = "";
                for(int i = 0; i < attributes.Count; i++)
                {
                    if (!traza1SignatureValue.Contains(attributes[i]))
                        insertText += attributes[i];
                }
                traza1SignatureValue = traza1SignatureValue.Insert(index, insertText);
            }
            else
            {
                // For an unprefixed element the start tag is written out by hand with the XML-DSig
                // default namespace, followed by all collected declarations and the text of its
                // first child node; other attributes of the element are not carried over.
                traza1SignatureValue = "<SignatureValue xmlns=\"http://www.w3.org/2000/09/xmldsig#\"";

                for (int i = 0; i < attributes.Count; i++)
                {
                    traza1SignatureValue += attributes[i];
                }
                traza1SignatureValue += ">" + signatureValue.ChildNodes[0].Value + "</SignatureValue>";

            }

            ASCIIEncoding byteConverter = new ASCIIEncoding();
            // The text is turned into ASCII bytes before hashing, so the digest depends on this
            // exact string, including the order and spacing of the declarations.
            byte[] messageImprint = Utils.getSHA1(byteConverter.GetBytes(traza1SignatureValue));
            try
            {
                result = Utils.getTSResponse(messageImprint, user, password, urlTSA);
            }
            catch (Exception ex)
            {
                throw ex;
            }
            
            // The encoded CMS SignedData form of the token is what gets base64-encoded into the
            // document; a null response leads to a null return.
            if (result != null)
            {
                //retorno el TimeStampToken
                return Convert.ToBase64String(((TimeStampResponse)result).TimeStampToken.ToCmsSignedData().GetEncoded());
            }
            return null;
        }
    }
}
