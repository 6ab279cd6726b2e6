/*
 * Signs an XML document with a XAdES-EPES style XML-DSig signature. Each constructor gets a
 * certificate, builds its KeyInfo, then builds the signed qualifying properties twice: signing
 * time, certificate digest and issuer/serial, signature policy hash and claimed role. It wraps the
 * second copy in a DataObject and passes the first copy, that object and the certificate to a sign
 * overload. That overload adds four references and an extra Object holding the application or
 * entity text, computes the signature and appends it to the root element (enveloped) or to the
 * document node (detached). The field fecha carries the signing time from the first properties
 * build to the second within one constructor call.
 */
using System;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography.Xml;
using System.Xml;
using System.Net;
using Org.BouncyCastle.X509;
using System.IO;
using Org.BouncyCastle.Asn1.X509;
using Org.BouncyCastle.Math;
using Org.BouncyCastle.Utilities.Encoders;

namespace Xades
{
    class SignatureXadesEpes
    {
        /// <summary>
        /// Signing time text shared between the two properties builds of one constructor call;
        /// every constructor resets it to empty first, so a value never carries over from an
        /// earlier instance or call.
        /// </summary>
        string fecha;
        private bool b;

        /// <summary>
        /// Signs with the certificate returned by Utils.GetCertificate. If the application check
        /// fails, nothing is signed and Correcto stays false without an exception; otherwise
        /// Correcto becomes true only after sign returns.
        /// </summary>
        public SignatureXadesEpes(XmlDocument xmlDoc, string uriDoc, string role, bool detached, string aplicacion)
        {
            fecha = string.Empty;
            try
            {
                // A failed check is reported only through Correcto, so callers must read it rather
                // than rely on an exception.
                if (!Utils.comprobarAplicaicon(aplicacion))
                {
                    Correcto = false;
                }
                else
                {
                    // Only a detached signature needs uriDoc to name an existing local file,
                    // because its first reference points outside xmlDoc; an enveloped signature
                    // skips this check.
                    if (detached)
                    {
                        if (!System.IO.File.Exists(uriDoc))
                        {
                            throw new Exception(Consts.ErrorFileNotFound);
                        }
                    }

                    X509Certificate2 certificado = Utils.GetCertificate();

                    if (certificado == null)
                    {
                        throw new Exception(Consts.ErrorCertificateNull);
                    }

                    // KeyInfo is built before the properties so a certificate whose key cannot be
                    // read fails early with ErrorKeyInfo, before the policy document is
                    // downloaded.
                    KeyInfo keyInfo = getKeyInfo(certificado);

                    XmlDocument docSignedProperties1 = new XmlDocument();
                    // The first copy is built with namespaces true only when enveloped; that pass,
                    // or a detached one that finds fecha empty, stamps the signing time and keeps
                    // it in fecha. The second copy is always built with namespaces false, so it
                    // reuses fecha and its SigningTime matches the first copy.
                    XmlElement xadesSignedProperties1 = getXmlSignedProperties_Epes(docSignedProperties1, certificado, role, !detached, xmlDoc);
                    // Appending makes the element the document's only child, which
                    // getObjectSignedProperties later takes through ChildNodes.
                    docSignedProperties1.AppendChild(xadesSignedProperties1);

                    XmlDocument docSignedProperties2 = new XmlDocument();
                    XmlElement xadesSignedProperties2 = getXmlSignedProperties_Epes(docSignedProperties2, certificado, role, false, xmlDoc);
                    docSignedProperties2.AppendChild(xadesSignedProperties2);

                    // Only the second copy, which never has the root attributes copied onto
                    // SignedProperties, goes into the output Object; the first copy travels to
                    // sign separately.
                    DataObject obj = getObjectSignedProperties(docSignedProperties2);

                    // Passing aplicacion before detached selects the overload that writes the
                    // application text into the first Object and uses the Consts identifiers.
                    sign(xmlDoc, uriDoc, docSignedProperties1, certificado, keyInfo, obj, aplicacion, detached);
                    Correcto = true;
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        /// <summary>
        /// Same flow as the first constructor, but the caller supplies the certificate, and no null
        /// check is made on it here.
        /// </summary>
        public SignatureXadesEpes(XmlDocument xmlDoc, string uriDoc, string role, bool detached, X509Certificate2 certificado, string aplicacion)
        {
            fecha = string.Empty;
            try
            {
                if (!Utils.comprobarAplicaicon(aplicacion))
                {
                    Correcto = false;
                }
                else
                {
                    if (detached)
                    {
                        if (!System.IO.File.Exists(uriDoc))
                        {
                            throw new Exception(Consts.ErrorFileNotFound);
                        }
                    }
                   
                    KeyInfo keyInfo = getKeyInfo(certificado);

                    XmlDocument docSignedProperties1 = new XmlDocument();
                    XmlElement xadesSignedProperties1 = getXmlSignedProperties_Epes(docSignedProperties1, certificado, role, !detached, xmlDoc);
                    docSignedProperties1.AppendChild(xadesSignedProperties1);

                    XmlDocument docSignedProperties2 = new XmlDocument();
                    XmlElement xadesSignedProperties2 = getXmlSignedProperties_Epes(docSignedProperties2, certificado, role, false, xmlDoc);
                    docSignedProperties2.AppendChild(xadesSignedProperties2);

                    DataObject obj = getObjectSignedProperties(docSignedProperties2);

                    sign(xmlDoc, uriDoc, docSignedProperties1, certificado, keyInfo, obj, aplicacion, detached);
                    Correcto = true;
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        /// <summary>
        /// FIRMA TIPO ESPECIAL BASADA EN EPES
        /// </summary>
        public SignatureXadesEpes(XmlDocument xmlDoc, string uriDoc, string role, bool detached, X509Certificate2 certificado, string entidad, string politca)
        {
            // Unlike the other constructors, this one skips the application check and the detached
            // file check, takes the policy hash from politca instead of downloading it, and never
            // sets Correcto, which therefore reads false even after a successful signature.
            fecha = string.Empty;
            try
            {
                KeyInfo keyInfo = getKeyInfo(certificado);

                XmlDocument docSignedProperties1 = new XmlDocument();
                // The _Especial builder writes politca verbatim as the policy DigestValue, so no
                // network access happens on this path.
                XmlElement xadesSignedProperties1 = getXmlSignedProperties_Epes_Especial(docSignedProperties1, certificado, role, !detached, xmlDoc, politca);
                docSignedProperties1.AppendChild(xadesSignedProperties1);

                XmlDocument docSignedProperties2 = new XmlDocument();
                XmlElement xadesSignedProperties2 = getXmlSignedProperties_Epes_Especial(docSignedProperties2, certificado, role, false, xmlDoc, politca);
                docSignedProperties2.AppendChild(xadesSignedProperties2);

                DataObject obj = getObjectSignedProperties(docSignedProperties2);

                // Passing detached before entidad selects the overload with hard-coded identifiers
                // that writes entidad into the first Object.
                sign(xmlDoc, uriDoc, docSignedProperties1, certificado, keyInfo, obj, detached, entidad);
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        /// <summary>
        /// Loads the signing certificate from a file protected by a password, such as a PKCS#12
        /// file, instead of from a store.
        /// </summary>
        public SignatureXadesEpes(XmlDocument xmlDoc, string uriDoc, string role, bool detached, string uriCertificate, string password, string aplicacion)
        {
            fecha = string.Empty;
            try
            {
                if (!Utils.comprobarAplicaicon(aplicacion))
                {
                    Correcto = false;
                }
                else
                {
                    if (detached)
                    {
                        if (!System.IO.File.Exists(uriDoc))
                        {
                            throw new Exception(Consts.ErrorFileNotFound);
                        }
                    }

                    // This constructor throws a CryptographicException when the file cannot be
                    // read or the password is wrong; the catch below passes it on unchanged.
                    X509Certificate2 certificado = new X509Certificate2(uriCertificate, password);

                    KeyInfo keyInfo = getKeyInfo(certificado);

                    XmlDocument docSignedProperties1 = new XmlDocument();
                    XmlElement xadesSignedProperties1 = getXmlSignedProperties_Epes(docSignedProperties1, certificado, role, !detached, xmlDoc);
                    docSignedProperties1.AppendChild(xadesSignedProperties1);

                    XmlDocument docSignedProperties2 = new XmlDocument();
                    XmlElement xadesSignedProperties2 = getXmlSignedProperties_Epes(docSignedProperties2, certificado, role, false, xmlDoc);
                    docSignedProperties2.AppendChild(xadesSignedProperties2);

                    DataObject obj = getObjectSignedProperties(docSignedProperties2);

                    sign(xmlDoc, uriDoc, docSignedProperties1, certificado, keyInfo, obj, aplicacion, detached);
                    Correcto = true;
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }
        /// <summary>
        /// Downloads the policy document at uriPolicy and returns the Base64 text of its SHA-1
        /// digest. A SHA-1 digest is 20 bytes, so the result is always 28 characters. Any failure,
        /// whether network, timeout or reading, is replaced by an exception carrying
        /// ErrorCheckPolicy, and the original cause is dropped.
        /// </summary>
        private string getHashPolicyUrl(string uriPolicy)
        {
            string hashPolicy;
            try
            {
                WebRequest httpreq = System.Net.WebRequest.Create(uriPolicy);
                // The timeout is in milliseconds, so a request waits at most 25 seconds for a
                // response.
                httpreq.Timeout = 25000;

                byte[] myFile = Utils.ReadFully(httpreq.GetResponse().GetResponseStream(), 0);
                SHA1Managed sh = new SHA1Managed();
                // This digest goes into SigPolicyHash. getXmlSignedProperties_Epes calls this
                // method on every build, so each signing constructor downloads the policy twice.
                hashPolicy = Convert.ToBase64String(sh.ComputeHash(myFile));
            }
            catch (Exception ex)
            {
               throw new Exception(Consts.ErrorCheckPolicy);
            }

            return hashPolicy;
        }

        /// <summary>
        /// Builds a KeyInfo with two clauses: the certificate as X509Data and the raw RSA public
        /// key as RSAKeyValue. A key that is not RSA fails the cast to RsaKeyParameters, and that
        /// failure, like any other here, becomes ErrorKeyInfo.
        /// </summary>
        private KeyInfo getKeyInfo(X509Certificate2 certificado)
        {
            KeyInfo keyInfo;
            try
            {
                keyInfo = new KeyInfo();
                // The third reference in sign addresses KeyInfo by a fragment URI, so this Id is
                // what that reference has to resolve against.
                keyInfo.Id = Consts.OBJECTKEYINFO;

                Org.BouncyCastle.X509.X509Certificate cert = Utils.ReadCertificate(certificado);
                Org.BouncyCastle.Crypto.Parameters.RsaKeyParameters publicKey = (Org.BouncyCastle.Crypto.Parameters.RsaKeyParameters)cert.GetPublicKey();
                RSAParameters seq = new RSAParameters();

                // ToByteArrayUnsigned drops the sign byte. For example, exponent 65537 gives the
                // three bytes 01 00 01, and a 2048-bit modulus gives 256 bytes with no leading
                // zero, which is the big-endian form RSAParameters expects.
                seq.Exponent = publicKey.Exponent.ToByteArrayUnsigned();
                seq.Modulus = publicKey.Modulus.ToByteArrayUnsigned();

                RSAKeyValue rsaKeyValue = new RSAKeyValue();
                // Only the public exponent and modulus are imported, so this key object can verify
                // but cannot sign.
                rsaKeyValue.Key.ImportParameters(seq);

                // Clause order sets output order: X509Data is written before KeyValue.
                keyInfo.AddClause(new KeyInfoX509Data(certificado));
                keyInfo.AddClause(rsaKeyValue);
            }
            catch (Exception ex)
            {
                throw new Exception(Consts.ErrorKeyInfo);
            }

            return keyInfo;
        }

        /// <summary>
        /// Wraps the properties document's top-level nodes in a DataObject. The Id set here is
        /// overwritten by both sign overloads with the second object's Id before signing.
        /// </summary>
        private DataObject getObjectSignedProperties(XmlDocument xmlSignedProperties)
        {
            DataObject dataObject;
            try
            {
                dataObject = new DataObject();
                dataObject.Id = Consts.OBJECT_1;
                // After the AppendChild in the constructors, ChildNodes holds just the
                // QualifyingProperties element; an empty document would yield an Object with no
                // content.
                dataObject.Data = xmlSignedProperties.ChildNodes;	
            }
            catch (Exception ex)
            {
                throw new Exception(Consts.ErrorDataObjectSignedProperies);
            }

            return dataObject;
        }

        /// <summary>
        /// Builds the skeleton QualifyingProperties, then SignedProperties, then
        /// SignedSignatureProperties, all in the ETSI namespace and each with its Id attribute,
        /// plus Target on the outer element. The builders reach SignedSignatureProperties through
        /// ChildNodes[0].ChildNodes[0], which depends on each element here being the first child of
        /// its parent.
        /// </summary>
        private XmlElement getQualifyingProperties(XmlDocument doc, bool namespaces, XmlDocument xmlDoc)
        {
            string uriEtsi = Consts.URI_ETSI;

            XmlElement qualifyingProperties = doc.CreateElement(Consts.QualifyingProperties, uriEtsi);
            XmlElement signedProperties = doc.CreateElement(Consts.SignedProperties, uriEtsi); 
            XmlElement signedSignatureProperties = doc.CreateElement(Consts.SignedSignatureProperties, uriEtsi);
    
            XmlAttribute qualifyingProperties_att1 = doc.CreateAttribute(Consts.Id);
            XmlAttribute qualifyingProperties_att2 = doc.CreateAttribute(Consts.Target);
            XmlAttribute signedProperties_att1 = doc.CreateAttribute(Consts.Id);
            XmlAttribute signedSignatureProperties_att1 = doc.CreateAttribute(Consts.Id);

            qualifyingProperties_att2.InnerText = Consts.URI_SIGNATURE_1;
            qualifyingProperties_att1.InnerText = Consts.OBJECTQUALIFYINGPROPERTIES;
            signedProperties_att1.InnerText = Consts.OBJECTSIGNEDPROPERTIES;
            signedSignatureProperties_att1.InnerText = Consts.OBJECTSIGNEDSIGNATUREPROPERTIES;

            qualifyingProperties.Attributes.Append(qualifyingProperties_att1);
            qualifyingProperties.Attributes.Append(qualifyingProperties_att2);
            signedProperties.Attributes.Append(signedProperties_att1);
            signedSignatureProperties.Attributes.Append(signedSignatureProperties_att1);

            // When namespaces is true, every attribute of xmlDoc's root except a plain default
            // xmlns is copied onto SignedProperties. For example, a root with xmlns="urn:a"
            // xmlns:ds="…" version="1" passes xmlns:ds and version and skips xmlns. xmlDoc must
            // have a root element, or DocumentElement is null here.
            if (namespaces)
            {
                for (int i = 0; i < xmlDoc.DocumentElement.Attributes.Count; i++)
                {
                    if (!xmlDoc.DocumentElement.Attributes[i].Name.Equals("xmlns"))
                    {
                        XmlAttribute attribut = doc.CreateAttribute((xmlDoc.DocumentElement.Attributes[i].Name));
                        attribut.Value = xmlDoc.DocumentElement.Attributes[i].Value;
                        signedProperties.Attributes.Append(attribut);
                    }
                }
            }
            // The nesting is done after the attributes are attached, so the structure returned
            // always has exactly one SignedProperties holding one SignedSignatureProperties.
            signedProperties.AppendChild(signedSignatureProperties);
            qualifyingProperties.AppendChild(signedProperties);

            return qualifyingProperties;
        }

        //Version  Best 1 o 2
        private XmlElement getXmlSignedProperties_Best_1_Or_2(XmlDocument doc, X509Certificate2 certificado, bool namespaces, XmlDocument xmlDoc)
        {
            // Adds SigningTime and SigningCertificate to the skeleton's SignedSignatureProperties.
            // SigningCertificate holds the certificate digest and its issuer name and serial
            // number.
            string uriEtsi = Consts.URI_ETSI;
            string uriXmlDSign = Consts.URI_XMLDSIGN;

            XmlElement qualifyingProperties = getQualifyingProperties(doc, namespaces, xmlDoc);

            XmlElement signingCertificate = doc.CreateElement(Consts.SigningCertificate, uriEtsi);
            XmlElement cert = doc.CreateElement(Consts.Cert, uriEtsi);
            XmlElement certDigest = doc.CreateElement(Consts.CertDigest, uriEtsi);
            XmlElement digestMethod = doc.CreateElement(Consts.DigestMethod, uriXmlDSign);
            XmlElement digestValue = doc.CreateElement(Consts.DigestValue, uriXmlDSign);
            XmlElement issuerSerial = doc.CreateElement(Consts.IssuerSerial, uriEtsi);
            XmlElement x509IssuerName = doc.CreateElement(Consts.X509IssuerName, uriXmlDSign);
            XmlElement x509serialNumber = doc.CreateElement(Consts.X509SerialNumber, uriXmlDSign);

            XmlElement signingTime = doc.CreateElement(Consts.SigningTime, uriEtsi);

            XmlAttribute digestMethod_att1 = doc.CreateAttribute(Consts.Algorithm);
            // With namespaces true, or when no time is stored yet, the time is taken fresh and
            // stored. Otherwise the stored value is reused, so both copies share one time. The
            // format gives local time with its offset, in the form
            // yyyy-MM-ddTHH:mm:ss+hh:mm.
            if (namespaces || string.IsNullOrEmpty(fecha))
            {
                signingTime.InnerText = System.DateTime.Now.ToString("yyyy-MM-ddTHH:mm:sszzz");
                fecha = signingTime.InnerText;
            }
            else
            {
                signingTime.InnerText = fecha;
            }

            digestMethod_att1.InnerText = Consts.URI_XMLDSIGNSHA1;
            // GetCertHash returns the SHA-1 hash of the encoded certificate, which matches the
            // SHA-1 DigestMethod written alongside it; its 20 bytes encode to 28 Base64
            // characters.
            digestValue.InnerText = Convert.ToBase64String(certificado.GetCertHash());
            
            Org.BouncyCastle.X509.X509Certificate cert1 = Utils.ReadCertificate(certificado);
            try
            {
                // The issuer DN is rendered with RFC 2253 symbols in unreversed order, then passed
                // through Utils.obtenerIssuerName; any failure in either step becomes DNNotValid.
                x509IssuerName.InnerText = Utils.obtenerIssuerName(cert1.IssuerDN.ToString(false, X509Name.RFC2253Symbols));
            }
            catch (Exception ex)
            {
                throw new Exception(Consts.DNNotValid);
            }

            // The hexadecimal serial string is decoded to bytes and read as a big-endian
            // BigInteger so the element holds a decimal number. For example, "0A1B" becomes the
            // bytes 0A 1B and then 2587.
            x509serialNumber.InnerText = new BigInteger(Hex.Decode(certificado.GetSerialNumberString())).ToString();

            digestMethod.Attributes.Append(digestMethod_att1);

            certDigest.AppendChild(digestMethod);
            certDigest.AppendChild(digestValue);

            issuerSerial.AppendChild(x509IssuerName);
            issuerSerial.AppendChild(x509serialNumber);

            cert.AppendChild(certDigest);
            cert.AppendChild(issuerSerial);

            signingCertificate.AppendChild(cert);

            // SigningTime goes in first and SigningCertificate second. The EPES builders then
            // append the policy and the role after them, which keeps the order the XAdES schema
            // sequence expects.
            qualifyingProperties.ChildNodes[0].ChildNodes[0].AppendChild(signingTime);
            qualifyingProperties.ChildNodes[0].ChildNodes[0].AppendChild(signingCertificate);

            return qualifyingProperties;
        }

        //Version Epes

        private XmlElement getXmlSignedProperties_Epes(XmlDocument doc, X509Certificate2 certificado, string role, bool namespaces, XmlDocument xmlDoc)
        {
            // Extends the base properties with a SignaturePolicyIdentifier and a SignerRole. The
            // identifier text comes from URI_POLICY_OLD, qualified as OIDAsURI, while the hash is
            // computed over the document downloaded from the separate URI_POLICY, so the two
            // constants can differ.
            string uriEtsi = Consts.URI_ETSI;
            string uriXmlDSign = Consts.URI_XMLDSIGN;
            string uriPolicy = Consts.URI_POLICY;
            string uriData1 = Consts.URI_POLICY_OLD;
            string descriptionData = Consts.DESCRIPCION;

            XmlElement qualifyingProperties = getXmlSignedProperties_Best_1_Or_2(doc, certificado, namespaces, xmlDoc);
            XmlElement signaturePolicyIdentifier = doc.CreateElement(Consts.SignaturePolicyIdentifier, uriEtsi);
            XmlElement signaturePolicyId = doc.CreateElement(Consts.SignaturePolicyId, uriEtsi);
            XmlElement sigPolicyId = doc.CreateElement(Consts.SigPolicyId, uriEtsi);
            XmlElement identifier = doc.CreateElement(Consts.Identifier, uriEtsi);
            XmlAttribute identifier_att1 = doc.CreateAttribute(Consts.Qualifier);
            XmlElement description = doc.CreateElement(Consts.Description, uriEtsi);
            XmlElement sigPolicyHash = doc.CreateElement(Consts.SigPolicyHash, uriEtsi);
            XmlElement digestMethod = doc.CreateElement(Consts.DigestMethod, uriXmlDSign);
            XmlAttribute digestMethod_att1 = doc.CreateAttribute(Consts.Algorithm);
            XmlElement digestValue = doc.CreateElement(Consts.DigestValue, uriXmlDSign);
            XmlElement signerRole = doc.CreateElement(Consts.SignerRole, uriEtsi);
            XmlElement claimedRoles = doc.CreateElement(Consts.ClaimedRoles, uriEtsi);
            XmlElement claimedRole = doc.CreateElement(Consts.ClaimedRole, uriEtsi);

            identifier_att1.InnerText = Consts.OIDAsURI;
            identifier.InnerText = uriData1;
            description.InnerText = descriptionData;
            digestMethod_att1.InnerText = Consts.URI_XMLDSIGNSHA1;

            // This network call runs once per build; a download failure surfaces as
            // ErrorCheckPolicy and aborts the constructor.
            digestValue.InnerText = getHashPolicyUrl(uriPolicy);
            // The role text is written as given; exactly one ClaimedRole is produced per
            // signature.
            claimedRole.InnerText = role;

            identifier.Attributes.Append(identifier_att1);
            digestMethod.Attributes.Append(digestMethod_att1);

            sigPolicyId.AppendChild(identifier);
            sigPolicyId.AppendChild(description);

            sigPolicyHash.AppendChild(digestMethod);
            sigPolicyHash.AppendChild(digestValue);

            signaturePolicyId.AppendChild(sigPolicyId);
            signaturePolicyId.AppendChild(sigPolicyHash);

            signaturePolicyIdentifier.AppendChild(signaturePolicyId);

            claimedRoles.AppendChild(claimedRole);
            signerRole.AppendChild(claimedRoles);

            // These are appended after SigningTime and SigningCertificate because the base builder
            // has already placed those two in the same parent.
            qualifyingProperties.ChildNodes[0].ChildNodes[0].AppendChild(signaturePolicyIdentifier);
            qualifyingProperties.ChildNodes[0].ChildNodes[0].AppendChild(signerRole);

            return qualifyingProperties;
        }

        private XmlElement getXmlSignedProperties_Epes_Especial(XmlDocument doc, X509Certificate2 certificado, string role, bool namespaces, XmlDocument xmlDoc, string politica)
        {
            // Same structure as getXmlSignedProperties_Epes, except that the policy digest is the
            // caller's politica string and the digest algorithm URI is written as a literal here.
            string uriEtsi = Consts.URI_ETSI;
            string uriXmlDSign = Consts.URI_XMLDSIGN;
            string uriData1 = Consts.URI_POLICY_OLD;
            string descriptionData = Consts.DESCRIPCION;

            XmlElement qualifyingProperties = getXmlSignedProperties_Best_1_Or_2(doc, certificado, namespaces, xmlDoc);
            XmlElement signaturePolicyIdentifier = doc.CreateElement(Consts.SignaturePolicyIdentifier, uriEtsi);
            XmlElement signaturePolicyId = doc.CreateElement(Consts.SignaturePolicyId, uriEtsi);
            XmlElement sigPolicyId = doc.CreateElement(Consts.SigPolicyId, uriEtsi);
            XmlElement identifier = doc.CreateElement(Consts.Identifier, uriEtsi);
            XmlAttribute identifier_att1 = doc.CreateAttribute(Consts.Qualifier);
            XmlElement description = doc.CreateElement(Consts.Description, uriEtsi);
            XmlElement sigPolicyHash = doc.CreateElement(Consts.SigPolicyHash, uriEtsi);
            XmlElement digestMethod = doc.CreateElement(Consts.DigestMethod, uriXmlDSign);
            XmlAttribute digestMethod_att1 = doc.CreateAttribute(Consts.Algorithm);
            XmlElement digestValue = doc.CreateElement(Consts.DigestValue, uriXmlDSign);
            XmlElement signerRole = doc.CreateElement(Consts.SignerRole, uriEtsi);
            XmlElement claimedRoles = doc.CreateElement(Consts.ClaimedRoles, uriEtsi);
            XmlElement claimedRole = doc.CreateElement(Consts.ClaimedRole, uriEtsi);

            identifier_att1.InnerText = Consts.OIDAsURI;
            identifier.InnerText = uriData1;
            description.InnerText = descriptionData;
            digestMethod_att1.InnerText = "http://www.w3.org/2000/09/xmldsig#sha1";
            // politica is not checked, so the caller must supply Base64 text of a SHA-1 digest of
            // the policy for the hash to match the declared algorithm.
            digestValue.InnerText = politica;
            claimedRole.InnerText = role;
            identifier.Attributes.Append(identifier_att1);
            digestMethod.Attributes.Append(digestMethod_att1);

            sigPolicyId.AppendChild(identifier);
            sigPolicyId.AppendChild(description);

            sigPolicyHash.AppendChild(digestMethod);
            sigPolicyHash.AppendChild(digestValue);

            signaturePolicyId.AppendChild(sigPolicyId);
            signaturePolicyId.AppendChild(sigPolicyHash);

            signaturePolicyIdentifier.AppendChild(signaturePolicyId);

            claimedRoles.AppendChild(claimedRole);
            signerRole.AppendChild(claimedRoles);

            qualifyingProperties.ChildNodes[0].ChildNodes[0].AppendChild(signaturePolicyIdentifier);
            qualifyingProperties.ChildNodes[0].ChildNodes[0].AppendChild(signerRole);

            return qualifyingProperties;
        }
       
        /// <summary>
        /// Signs with hard-coded identifiers and puts entidad into the first Object. Reference 1
        /// covers the document at uriDoc, reference 2 the SignedProperties typed as ETSI
        /// SignedProperties, reference 3 the KeyInfo, and reference 4 the first Object. The second
        /// Object, which holds the qualifying properties, is not referenced directly; only its
        /// inner SignedProperties is.
        /// </summary>
        private void sign(XmlDocument xmlDoc, string uriDoc, XmlDocument xmlSignedProperties, X509Certificate2 certificado, KeyInfo keyInfo, DataObject obj,  bool detached, string entidad)
        {
            try
            {
                //Version Epes
                DataObject objetoData = new DataObject();
                Reference reference1 = new Reference();
                Reference reference2 = new Reference();
                Reference reference3 = new Reference();
                Reference reference4 = new Reference();

                reference1.Id = "Signature_1_Reference_1";
                reference1.Uri = uriDoc;

                reference2.Id = "Signature_1_Reference_2";
                reference2.Type = "http://uri.etsi.org/01903#SignedProperties";
                reference2.Uri = "#Signature_1_SignedProperties_1";

                reference3.Id = "Signature_1_Reference_3";
                reference3.Uri = "#Signature_1_KeyInfo_1";

                reference4.Id = "Signature_1_Object_4";
                reference4.Uri = "#Signature_1_Object_1";

                objetoData.Id = "Signature_1_Object_1";
                // The Entidad element is only a container: Data receives its child nodes, so the
                // Object holds the entidad text and not an Entidad element.
                XmlElement dataObject = xmlDoc.CreateElement("Entidad");
                dataObject.InnerText = entidad;
                objetoData.Data = dataObject.ChildNodes;

                // This replaces the Id given in getObjectSignedProperties, so the output carries
                // this identifier for the properties Object.
                obj.Id = "Signature_1_Object_2";

                MySignXml signedXml = new MySignXml(xmlDoc);

                signedXml.SignedInfo.Id = "Signature_1_SignedInfo_1";
                signedXml.Signature.Id = "Signature_1";

                // PrivateKey is null when the certificate carries no private key, which the next
                // check turns into ErrorPrivateKey.
                signedXml.SigningKey = certificado.PrivateKey;

                if (signedXml.SigningKey == null)
                {
                    throw new Exception(Consts.ErrorPrivateKey);
                }

                // doc2 receives the first properties copy, which in the enveloped case carries the
                // copied root attributes; the copy written into the output Object never has them.
                signedXml.doc2 = xmlSignedProperties;
                signedXml.KeyInfo = keyInfo;

                //Version Epes
                signedXml.AddObject(objetoData);
                signedXml.AddObject(obj);

                signedXml.AddReference(reference1);
                signedXml.AddReference(reference2);
                signedXml.AddReference(reference3);
                signedXml.AddReference(reference4);

                // The enveloped transform removes the Signature element from the digest of the
                // document it will sit in; a detached reference has no transform, because the
                // signature is not inside the signed file.
                if (!detached)
                {
                    //is enveloped
                    XmlDsigEnvelopedSignatureTransform tenv = new XmlDsigEnvelopedSignatureTransform();
                    reference1.AddTransform(tenv);
                }
                try
                {
                    // ComputeSignature resolves all four references and signs SignedInfo, so every
                    // referenced Id must exist by this point.
                    signedXml.ComputeSignature();
                }
                catch (Exception ex)
                {
                    // The three known messages pass through unchanged; any other failure, whatever
                    // its cause, is reported as ErrorCertificateNull.
                    if (!(ex.Message.Equals(Consts.ErrorSignatureSignedProperties) || ex.Message.Equals(Consts.ErrorSignatureKeyInfo) || ex.Message.Equals(Consts.ErrorUnknowElementToSign)))
                    {
                        throw new Exception(Consts.ErrorCertificateNull);
                    }
                    else
                    {
                        throw ex;
                    }
                }

                // GetXml builds the Signature element in a document other than xmlDoc, so it must
                // be deep-imported before it can be appended to xmlDoc.
                XmlElement xmlSignature = signedXml.GetXml();
                XmlNode nodoFirma = xmlDoc.ImportNode(xmlSignature, true);
                // Enveloped signatures become the root's last child; detached ones are appended to
                // the document node itself rather than inside the root.
                if (!detached)
                {
                    xmlDoc.DocumentElement.AppendChild(nodoFirma);

                }
                else
                {
                    xmlDoc.AppendChild(nodoFirma);
                }

            }
            catch (Exception ex)
            {
                // Five known messages, including the ErrorCertificateNull produced just above,
                // pass through; anything else becomes ErrorToSign. For example, an unrelated error
                // inside ComputeSignature is first turned into ErrorCertificateNull and then kept
                // as that.
                if (ex.Message.Equals(Consts.ErrorPrivateKey) || ex.Message.Equals(Consts.ErrorSignatureSignedProperties) || ex.Message.Equals(Consts.ErrorSignatureKeyInfo) || ex.Message.Equals(Consts.ErrorUnknowElementToSign) || ex.Message.Equals(Consts.ErrorCertificateNull))
                {
                    throw ex;
                }
                else
                {
                    throw new Exception(Consts.ErrorToSign);
                }
            }
        }

        /// <summary>
        /// Same flow as the other overload, but every identifier comes from Consts and the first
        /// Object wraps aplicacion in an element named by Consts.Aplicacion, of which again only
        /// the text nodes are kept.
        /// </summary>
        private void sign(XmlDocument xmlDoc, string uriDoc, XmlDocument xmlSignedProperties, X509Certificate2 certificado, KeyInfo keyInfo, DataObject obj, string aplicacion, bool detached)
        {
            try
            {
                //Version Epes
                DataObject objetoData = new DataObject();
                Reference reference1 = new Reference();
                Reference reference2 = new Reference();
                Reference reference3 = new Reference();
                Reference reference4 = new Reference();

                reference1.Id = Consts.REFERENCE_1;
                reference1.Uri = uriDoc;

                reference2.Id = Consts.REFERENCE_2;
                reference2.Type = Consts.URI_ETSI_SIGNEDPROPERTIES;
                reference2.Uri = Consts.URI_SIGNEDPROPERTIES_1;

                reference3.Id = Consts.REFERENCE_3;
                reference3.Uri = Consts.URI_KEYINFO_1;

                reference4.Id = Consts.REFERENCE_4;
                reference4.Uri = Consts.URI_OBJECT_1;

                objetoData.Id = Consts.OBJECT_1;
                XmlElement dataObject = xmlDoc.CreateElement(Consts.Aplicacion);
                dataObject.InnerText = aplicacion;
                objetoData.Data = dataObject.ChildNodes;
              
                // As in the other overload, the Id from getObjectSignedProperties is overwritten
                // here.
                obj.Id = Consts.OBJECT_2;

                MySignXml signedXml = new MySignXml(xmlDoc);

                signedXml.SignedInfo.Id = Consts.OBJECT_SIGNEDINFO_1;
                signedXml.Signature.Id = Consts.OBJECT_SIGNATURE_1;

                signedXml.SigningKey = certificado.PrivateKey;

                if (signedXml.SigningKey == null)
                {
                    throw new Exception(Consts.ErrorPrivateKey);
                }

                // As in the other overload, doc2 gets the first properties copy while obj carries
                // the second.
                signedXml.doc2 = xmlSignedProperties;
                signedXml.KeyInfo = keyInfo;

                signedXml.AddObject(objetoData);
                signedXml.AddObject(obj);

                signedXml.AddReference(reference1);
                signedXml.AddReference(reference2);
                signedXml.AddReference(reference3);
                signedXml.AddReference(reference4);

                if (!detached)
                {
                    //is enveloped
                    XmlDsigEnvelopedSignatureTransform tenv = new XmlDsigEnvelopedSignatureTransform();
                    reference1.AddTransform(tenv);
                }
                try
                {
                    // Failures are filtered by the same two-level message checks as in the other
                    // overload, so the caller sees the same set of error messages.
                    signedXml.ComputeSignature();
                }
                catch (Exception ex)
                {
                    if (!(ex.Message.Equals(Consts.ErrorSignatureSignedProperties) || ex.Message.Equals(Consts.ErrorSignatureKeyInfo) || ex.Message.Equals(Consts.ErrorUnknowElementToSign)))
                    {
                        throw new Exception(Consts.ErrorCertificateNull);
                    }
                    else
                    {
                        throw ex;
                    }
                }

                XmlElement xmlSignature = signedXml.GetXml();
                XmlNode nodoFirma = xmlDoc.ImportNode(xmlSignature, true);
                if (!detached)
                {
                    xmlDoc.DocumentElement.AppendChild(nodoFirma);

                }
                else
                {
                    xmlDoc.AppendChild(nodoFirma);
                }
            }
            catch (Exception ex)
            {
                if (ex.Message.Equals(Consts.ErrorPrivateKey) || ex.Message.Equals(Consts.ErrorSignatureSignedProperties) || ex.Message.Equals(Consts.ErrorSignatureKeyInfo) || ex.Message.Equals(Consts.ErrorUnknowElementToSign) || ex.Message.Equals(Consts.ErrorCertificateNull))
                {
                    throw ex;
                }
                else
                {
                    throw new Exception(Consts.ErrorToSign);
                }
            }
        }

        /// <summary>
        /// Backed by b. It is true only after one of the three application-checked constructors
        /// finishes signing, false when the application check fails, and never set by the
        /// constructor that takes entidad and politca.
        /// </summary>
        public bool Correcto { get => b; set => b = value; }
    }
}
