/*
 * Adds a XAdES SigAndRefsTimeStamp to a signed XML document while the object is being constructed;
 * the instance keeps no state and the XmlDocument passed in is changed directly. The code first
 * builds an empty SigAndRefsTimeStamp skeleton. It then rebuilds SignatureValue,
 * SignatureTimeStamp, CompleteCertificateRefs and CompleteRevocationRefs as standalone fragments,
 * canonicalizes each one and concatenates the results. The SHA-1 digest of that text goes to a
 * time-stamping authority through Utils, and the returned token is stored Base64 encoded. The new
 * element is attached under UnsignedSignatureProperties, so nothing appears in the document unless
 * that element already exists.
 */
using System;

using System.Xml;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography.Xml;
using System.Collections.Generic;
using Org.BouncyCastle.Asn1;
using System.Text;
using Org.BouncyCastle.Tsp;
using Org.BouncyCastle.Cms;
using Org.BouncyCastle.X509;
using Org.BouncyCastle.Math;
using System.IO;

namespace Xades{
    internal class SigAndRefsTimeStamp{
        /// <summary>
        /// Construction does the whole insertion, so the instance is not needed afterwards; urlTSA,
        /// user and password are only passed on to Utils.getTSResponse.
        /// </summary>
        public SigAndRefsTimeStamp(XmlDocument xmlDoc, string urlTSA, string user, string password){
            this.addSigAndRefsTimeStamp(xmlDoc,urlTSA,user,password);
        }

        private void addSigAndRefsTimeStamp(XmlDocument xmlDoc, string urlTSA,string user, string password){
            //Primero construimos el espacio de nombre que se utilizará para crear los nodos del "SigAndRefsTimeStamp"...
            XmlElement sigandrefsElement = xmlDoc.CreateElement(Consts.SigAndRefsTimeStamp, Consts.URI_ETSI);
            // The new elements stay detached from xmlDoc until the end, so the lookups below never
            // pick up the node being built.
            XmlElement canonicalizationMethodElement = xmlDoc.CreateElement(Consts.CanonicalizationMethod, Consts.URI_XMLDSIGN);
            XmlElement encapsultedTimeStampElement = xmlDoc.CreateElement(Consts.EncapsulatedTimeStamp, Consts.URI_ETSI);

            XmlAttribute idAttribute = xmlDoc.CreateAttribute(Consts.Id);
            XmlAttribute algorithmAttribute = xmlDoc.CreateAttribute(Consts.Algorithm);
            XmlAttribute encodingAttribute = xmlDoc.CreateAttribute(Consts.Encoding);
            // The Id is set to the SigAndRefsTimeStamp constant itself; the Algorithm declares
            // C14N to match the XmlDsigC14NTransform used below, and the Encoding attribute marks
            // the stored token as DER.
            idAttribute.InnerText = Consts.SigAndRefsTimeStamp;
            algorithmAttribute.InnerText = Consts.URI_C14N;
            encodingAttribute.InnerText = Consts.URI_ETSI_DER;

            //Añadimos a los elementos los atributos correspondientes....
            sigandrefsElement.Attributes.Append(idAttribute);
            canonicalizationMethodElement.Attributes.Append(algorithmAttribute);
            encapsultedTimeStampElement.Attributes.Append(encodingAttribute);
            //Añadimos cada uno de los nodos creados al nodo SigAndRefsTimeStamp...
            sigandrefsElement.AppendChild(canonicalizationMethodElement);
            sigandrefsElement.AppendChild(encapsultedTimeStampElement);
            //Ahora comenzamos a construir el string que se pasará al TSA para que haga el sello...
            //para ello cogemos los valores que necesitamos
            //SignatureValue
            //IdSignatureTime
            //CompleteCertificationRefs
            string strSigValue = string.Empty;
            // Each string stays empty when its source element is missing, so an absent part simply
            // drops out of the hashed concatenation.
            string strSigTS = string.Empty;
            string strSigCompleteCert = string.Empty;
            string strSigRevocation = string.Empty;
            //Añadimos al Envelooped los atributos que tenga, los ordenamos y los añadimos 
            //en el string final
            XmlDocument doc = new XmlDocument();
            XmlDsigC14NTransform t = new XmlDsigC14NTransform();
            List<string> atts = new List<string>();
            // Collects the root's prefixed namespace declarations, such as xmlns:ds or
            // xmlns:xades, and skips the default xmlns. The test is a substring match, so any
            // attribute whose name contains xmlns is taken. Each entry is stored preformatted as a
            // leading space, the name, an equals sign and the quoted value, ready to be appended
            // to a start tag.
            for (int i = 0; i < xmlDoc.DocumentElement.Attributes.Count; i++)
            {
                if (xmlDoc.DocumentElement.Attributes[i].Name.Equals("xmlns") == false
                    && xmlDoc.DocumentElement.Attributes[i].Name.Contains("xmlns"))
                {
                    atts.Add(
                        " " + xmlDoc.DocumentElement.Attributes[i].Name +
                        "=\"" + xmlDoc.DocumentElement.Attributes[i].Value + "\"");
                }
            }
            // Sorting gives every rebuilt fragment its declarations in the same order, whatever
            // order the root lists them in.
            atts.Sort();
            //Obtenemos el elemento SigantureValue para hacer la cuenta y cogemos el valor
            XmlElement elemtmp = (XmlElement)xmlDoc.GetElementsByTagName(Consts.SignatureValue).Item(0);
            // GetElementsByTagName matches the qualified name as written, so the lookup falls back
            // to the ds: prefix; only the first match is used.
            if (elemtmp == null)
            {
                elemtmp = (XmlElement)xmlDoc.GetElementsByTagName("ds:" + Consts.SignatureValue).Item(0);
            }
            if (elemtmp != null)
            {
                // The fragment declares the XML-DSig default namespace plus the root's prefixed
                // declarations so that the canonical text resembles the element in its original
                // context. Only ChildNodes[0].Value is copied, so the element's first child must
                // be its Base64 text node.
                string xml = "<SignatureValue xmlns=\"http://www.w3.org/2000/09/xmldsig#\"";
                for (int i = 0; i < atts.Count; i++)
                    xml += atts[i];
                xml +=
                    ">" + elemtmp.ChildNodes[0].Value + "</SignatureValue>";
                // doc and t are shared by all four fragments: LoadXml replaces the previous
                // content and LoadInput reloads the transform, so each GetOutput reflects only the
                // current fragment.
                doc.LoadXml(xml);
                t.LoadInput(doc);
                Stream s = (Stream)t.GetOutput();
                using (StreamReader readerstring = new StreamReader(s))
                {
                    strSigValue = readerstring.ReadToEnd();
                }
            }
            //Obtenemos el SignatureTimeStamp si es que existe
            elemtmp = (XmlElement)xmlDoc.GetElementsByTagName(Consts.SignatureTimeStamp).Item(0);
            if (elemtmp == null)
            {
                elemtmp = (XmlElement)xmlDoc.GetElementsByTagName("xades:" + Consts.SignatureTimeStamp).Item(0);
            }
            if (elemtmp != null)
            {
                // The Id is a fixed literal and is not copied from the source element; InnerXml
                // brings across all child markup, including the encapsulated token.
                string xml = "<SignatureTimeStamp Id=\"SignatureTimeStamp\" xmlns=\"http://uri.etsi.org/01903/v1.3.2#\"";
                for (int i = 0; i < atts.Count; i++)
                    xml += atts[i];
                xml +=
                    ">" + elemtmp.InnerXml + "</SignatureTimeStamp>";
                doc.LoadXml(xml);
                t.LoadInput(doc);
                Stream s = (Stream)t.GetOutput();
                using (StreamReader readerstring = new StreamReader(s))
                {
                    strSigTS = readerstring.ReadToEnd();
                }
            }
            //Obtenemos el CompleteCertificateRefs
            elemtmp = (XmlElement)xmlDoc.GetElementsByTagName(Consts.CompleteCertificateRefs).Item(0);
            if (elemtmp == null)
            {
                elemtmp = (XmlElement)xmlDoc.GetElementsByTagName("xades:" + Consts.CompleteCertificateRefs).Item(0);
            }
            if (elemtmp != null)
            {
                // Unlike the other fragments, only the first child's OuterXml is copied, so any
                // later children of CompleteCertificateRefs are not part of the digest.
                string xml = "<CompleteCertificateRefs Id=\"CompleteCertificationRefs\" "
                    + "xmlns=\"http://uri.etsi.org/01903/v1.3.2#\"";
                for (int i = 0; i < atts.Count; i++)
                    xml += atts[i];
                xml +=
                    ">" + elemtmp.ChildNodes[0].OuterXml + "</CompleteCertificateRefs>";
                doc.LoadXml(xml);
                t.LoadInput(doc);
                Stream s = (Stream)t.GetOutput();
                using (StreamReader readerstring = new StreamReader(s))
                {
                    strSigCompleteCert = readerstring.ReadToEnd();
                }
            }
            //Obtenemos el CompleteRevocationRefs
            elemtmp = (XmlElement)xmlDoc.GetElementsByTagName(Consts.CompleteRevocationRefs).Item(0);
            if (elemtmp == null)
            {
                elemtmp = (XmlElement)xmlDoc.GetElementsByTagName("xades:" + Consts.CompleteRevocationRefs).Item(0);
            }
            if (elemtmp != null)
            {
                string xml = "<CompleteRevocationRefs Id=\"CompleteRevocationRefs\" "
                    + "xmlns=\"http://uri.etsi.org/01903/v1.3.2#\"";
                for (int i = 0; i < atts.Count; i++)
                    xml += atts[i];
                xml +=
                    ">" + elemtmp.InnerXml + "</CompleteRevocationRefs>";
                doc.LoadXml(xml);
                t.LoadInput(doc);
                Stream s = (Stream)t.GetOutput();
                using (StreamReader readerstring = new StreamReader(s))
                {
                    strSigRevocation = readerstring.ReadToEnd();
                }
            }
            //Ya tenemos el string, entonces hacemos la llamada al timestamp
            string comp = strSigValue + strSigTS + strSigCompleteCert + strSigRevocation;
            UTF8Encoding utf8Encoding = new UTF8Encoding(false);
            // Only the SHA-1 digest of the UTF-8 bytes is sent, not the text itself; the
            // credentials and the URL go to Utils.getTSResponse unchanged.
            TimeStampResponse tsr = Utils.getTSResponse(Utils.getSHA1(utf8Encoding.GetBytes(comp)),user,password,urlTSA);
            // When no response comes back, EncapsulatedTimeStamp stays empty but the element is
            // still attached below.
            if (tsr != null)
            {
                // The stored value is the encoded CMS SignedData of the token in Base64, which is
                // the form that SignatureValidation decodes with CmsSignedData.
                encapsultedTimeStampElement.InnerText = Convert.ToBase64String(tsr.TimeStampToken.ToCmsSignedData().GetEncoded());
            }
            
            //Ya tenemos creado el nodo completo, por lo que solo nos queda añadirlo al 
            //nodo Unsigned que se encuentra en la firma del documento...
            XmlElement elemUnsigned = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.UnsignedSignatureProperties).Item(0);
            // Only the first UnsignedSignatureProperties is used; when neither the plain name nor
            // the xades: name is found, the built element is discarded and the document stays
            // unchanged.
            if (elemUnsigned == null){
                elemUnsigned = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.UnsignedSignatureProperties).Item(0);
            }
            if (elemUnsigned != null){
                elemUnsigned.AppendChild(sigandrefsElement);
            }
            
        }
    }
}
