/*
 * Appends an UnsignedProperties element in the XAdES namespace, holding one empty
 * UnsignedSignatureProperties child, to the first QualifyingProperties element of the document;
 * SignatureTimeStamp later fills that child. The lookup tries the unprefixed name first, then the
 * xades: prefixed one, and throws when neither exists.
 */
using System;
using System.Xml;

namespace Xades
{
    internal class UnsignedProperties
    {
        public UnsignedProperties(XmlDocument xmlDoc, string urlTSA)
        {

            //Añadir el UnsignedProperties
            addUnsignedProperties(xmlDoc, urlTSA);
        }

        private void addUnsignedProperties(XmlDocument xmlDoc, string urlTSA)
        {
            string xades_ns = Consts.URI_ETSI;

            //Crear el elemento UnsignedProperties XML
            XmlElement unsignedProperties = xmlDoc.CreateElement(Consts.UnsignedProperties, xades_ns);
            XmlElement unsignedSignatureProperties = xmlDoc.CreateElement(Consts.UnsignedSignatureProperties, xades_ns);
            unsignedProperties.AppendChild(unsignedSignatureProperties);            

            //Añadir el elemento UnsignedProperties a QualifyingProperties
            XmlElement ManQualifyingProperties = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.QualifyingProperties).Item(0);
            if(ManQualifyingProperties == null)
            {
                ManQualifyingProperties = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.QualifyingProperties).Item(0);
                if(ManQualifyingProperties == null)
                {
                    throw new Exception (Consts.NodeQualifyingPropertiesNotExist);
                }
            }
            // Appended as the last child, after any properties already present.
            ManQualifyingProperties.AppendChild(unsignedProperties);
        }
    }

    
}
