using System;
using System.Linq;
using System.Security.Cryptography;
using System.Security.Cryptography.Xml;
using System.Xml;

namespace Xades
{
    /// <summary>
    /// Clase que hereda de SignedXml, y que añadimos atributos extra como el GetIdElement.
    /// </summary>
    class MySignXml : SignedXml
    {
        /// <summary>
        /// The base constructor binds this instance to the document it signs; lookups for other Ids
        /// go through GetIdElement below.
        /// </summary>
        public MySignXml(XmlDocument doc)
            : base(doc)
        {

        }

        /// <summary>
        /// Metodo sobreescrito para la resolución de las referencias internas
        /// </summary>
        /// <param name="doc">Documento XML que contiene el objeto a resolver la referencia</param>
        /// <param name="id">El valor del atributo Id del elemento que contiene a la referencia o nula si no existe.</param>
        /// <returns>El elemento identificado por el fragmento de la referencia</returns>
        public override XmlElement GetIdElement(XmlDocument doc, string id)
        {
            try
            {
                //Para montar la referencia del QualifyingProperties. Es el XmlDocument object donde residirá el elemento firmado
                //En este punto se crea el Doc con toda la firma añadida (URI ETSI, Claves...)
                //Si la referencia es SignedProperties
                if (id.Equals(Consts.OBJECTSIGNEDPROPERTIES))
                {
                    try
                    {
                        //Devolvemos SignedProperties
                        return base.GetIdElement(doc2, id);
                    }
                    catch (Exception)
                    {
                        throw new Exception(Consts.ErrorSignatureSignedProperties);
                    }
                }
                //Si la referencia es KeyInfo añadido a mano
                if (id.Equals(Consts.OBJECTKEYINFO))
                {
                    try
                    {
                        //Con el prefijo xmldsig
                        string prefix = Consts.URI_XMLDSIGN;
                        //Montamos el KeyInfo a parte
                        XmlDocument xmlKeyInfo = new XmlDocument();
                        // KeyInfo is built in a separate document, so its digest is computed over
                        // a detached element whose namespace context comes only from the
                        // attributes copied below.
                        XmlElement KeyInfoNode = xmlKeyInfo.CreateElement(Consts.KeyInfo, prefix);

                        //Si el documento no es nulo
                        if (doc != null)
                        {
                            // Only prefixed namespace declarations of the root are copied; the
                            // default "xmlns" and all non-namespace attributes are skipped, so the
                            // detached KeyInfo canonicalizes with the same prefixes it has once
                            // embedded.
                            for (int i = 0; i < doc.DocumentElement.Attributes.Count; i++)
                            {
                                //Si el atributo es xmlns= skip
                                if (doc.DocumentElement.Attributes[i].Name.Equals("xmlns") || !doc.DocumentElement.Attributes[i].Name.Contains("xmlns")) continue;
                                //Añadimos los atributos de byte del documento
                                XmlAttribute xmlAtributoByte = xmlKeyInfo.CreateAttribute(doc.DocumentElement.Attributes[i].Name ?? string.Empty);
                                xmlAtributoByte.Value = doc.DocumentElement.Attributes[i].Value;
                                KeyInfoNode.Attributes.Append(xmlAtributoByte);
                            }
                        }

                        //Añadimos el Id del objeto del KeyInfo
                        XmlAttribute xmlAtributoID = xmlKeyInfo.CreateAttribute(Consts.Id);
                        xmlAtributoID.Value = Consts.OBJECTKEYINFO;
                        KeyInfoNode.Attributes.Append(xmlAtributoID);

                        xmlKeyInfo.AppendChild(KeyInfoNode);

                        //Creamos su estructura propia de firma
                        XmlElement X509DataNode = xmlKeyInfo.CreateElement(Consts.X509Data, prefix);
                        XmlElement X509CertificateNode = xmlKeyInfo.CreateElement(Consts.X509Certificate, prefix);

                        // Needs base.KeyInfo already holding an X509 certificate element; without
                        // one, Item(0) is null and the catch below reports a KeyInfo error.
                        X509CertificateNode.InnerText = base.KeyInfo.GetXml().GetElementsByTagName(Consts.X509Certificate).Item(0).InnerText;
                        X509DataNode.AppendChild(X509CertificateNode);

                        xmlKeyInfo.DocumentElement.AppendChild(X509DataNode);

                        XmlElement KeyValueNode = xmlKeyInfo.CreateElement(Consts.KeyValue, prefix);
                        XmlElement RSAKeyValue = xmlKeyInfo.CreateElement(Consts.RSAKeyValue, prefix);

                        XmlElement ModulusNode = xmlKeyInfo.CreateElement(Consts.Modulus, prefix);
                        XmlElement ExponentNode = xmlKeyInfo.CreateElement(Consts.Exponent, prefix);

                        // Only RSA keys are handled: the modulus and exponent are copied from the
                        // key's RSAKeyValue, so a non-RSA key fails here.
                        ModulusNode.InnerText = base.KeyInfo.GetXml().GetElementsByTagName(Consts.Modulus).Item(0).InnerText;
                        ExponentNode.InnerText = base.KeyInfo.GetXml().GetElementsByTagName(Consts.Exponent).Item(0).InnerText;

                        RSAKeyValue.AppendChild(ModulusNode);
                        RSAKeyValue.AppendChild(ExponentNode);
                        KeyValueNode.AppendChild(RSAKeyValue);

                        xmlKeyInfo.DocumentElement.AppendChild(KeyValueNode);

                        // The returned element must match, node for node, the KeyInfo later placed
                        // in the signature, or the reference digest will not validate.
                        return xmlKeyInfo.DocumentElement;
                    }
                    catch (Exception)
                    {
                        throw new Exception(Consts.ErrorSignatureKeyInfo);
                    }
                }
                // Any other Id falls back to the standard lookup in the passed document; failures
                // there are replaced by a generic unknown-element error.
                try
                {
                    return base.GetIdElement(doc, id);
                }
                catch (Exception e)
                {
                    throw new Exception(Consts.ErrorUnknowElementToSign);
                }
            }
            catch (Exception e)
            {
                throw e;
            }
        }

        /// <summary>
        /// Documento XML en el que se realizará la referencia
        /// </summary>
        public XmlDocument doc2 { get; set; } // Factura xml final
    }
}
