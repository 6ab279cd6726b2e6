/*
 * Builds a CompleteRevocationRefs element inside a signed XML document from revocation data
 * fetched over the network. The constructor does all the work. It finds the signing certificate
 * and the UnsignedSignatureProperties node, and attaches an empty CompleteRevocationRefs to that
 * node. Then, for the signing certificate and for each chain certificate but the last, it tries
 * OCSP first and falls back to downloading a CRL. Results collect in two instance lists, which are
 * then turned into CRLRef and OCSPRef children. Each builder finds its parent node again by tag
 * name. The collected CRLs and OCSP responses stay readable through the two getters.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Xml;
using Org.BouncyCastle.Ocsp;
using Org.BouncyCastle.X509;
using System.Net;
using System.IO;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using Org.BouncyCastle.Asn1;
using Org.BouncyCastle.Asn1.X509;
using X509Certificate = Org.BouncyCastle.X509.X509Certificate;
using X509Extension = System.Security.Cryptography.X509Certificates.X509Extension;
namespace Xades
{
    /// <summary>
    /// Class CompleteRevocationRefs to create an element to XML 
    /// name Complete Revocation
    /// </summary>
    class CompleteRevocationRefs
    {

        /// <summary>
        /// Filled only by addCRLList, one CRL per certificate at most, during construction; read
        /// afterwards to emit CRLRef nodes and returned as the same live list by GetCRLList.
        /// </summary>
        private List<X509Crl> listaCRL = new List<X509Crl>();
        /// <summary>
        /// Filled only by addOCSPList with responses whose status is Successful; read afterwards to
        /// emit OCSPRef nodes and returned as the same live list by GetOCSPList.
        /// </summary>
        private List<OcspResp> listaOCSP = new List<OcspResp>();

        /// <summary>
        /// Creates the instance of CompleteRevocationRefs 
        /// check to list of intermediate certificates that contains the certificate.
        /// </summary>
        /// <param name="xmlDoc"></param>
        /// <param name="listaCertificados"></param>
        /// <exception cref="System.Exception"></exception>
        public CompleteRevocationRefs
            (XmlDocument xmlDoc, List<X509Certificate2> listaCertificados)
        {
            // Everything happens here, so a constructed instance already has its lists filled and
            // the document changed; network or lookup failures surface as exceptions from the
            // constructor.
            addCompleteRevocationRefs(xmlDoc, listaCertificados);
        }

        /// <summary>
        /// add node contains to CRL or OSCP
        /// </summary>
        /// <param name="xmlDoc"></param>
        /// <param name="listaCertificados"></param>
        /// <exception cref="System.Exception"></exception>
        private void addCompleteRevocationRefs
            (XmlDocument xmlDoc, List<X509Certificate2> listaCertificados)
        {
            XmlElement itemX509;
            string completeRevocationRefsUri;
            XmlElement completeRevocationRefs;
            XmlAttribute completeRevocationRefsId;
            XmlElement unsignedSignatureProperties;
            X509Certificate2 certificado;
            // Takes the first X509Certificate element anywhere under the root; its text is the
            // base64 signing certificate that gets checked first.
            itemX509 = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.X509Certificate).Item(0);
            if (itemX509 == null)
            {
                // Retried with the "ds:" prefix because GetElementsByTagName matches the qualified
                // name, so a prefixed element is not found by the bare local name.
                itemX509 = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("ds:" + Consts.X509Certificate).Item(0);
                if (itemX509 == null)
                {
                    throw new System.Exception(Consts.NodeX509CertificateNotExist);
                }
            }
            completeRevocationRefsUri = Consts.URI_ETSI;
            completeRevocationRefs = xmlDoc.CreateElement(Consts.CompleteRevocationRefs, completeRevocationRefsUri);
            completeRevocationRefsId = xmlDoc.CreateAttribute(Consts.Id);
            // The Id attribute value is the same constant as the element name.
            completeRevocationRefsId.InnerText = Consts.CompleteRevocationRefs;
            completeRevocationRefs.Attributes.Append(completeRevocationRefsId);
            unsignedSignatureProperties = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.UnsignedSignatureProperties).Item(0);
            if (unsignedSignatureProperties == null)
            {
                unsignedSignatureProperties = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.UnsignedSignatureProperties).Item(0);
                if (unsignedSignatureProperties == null)
                {
                    throw new System.Exception(Consts.NodeUnsignedSignaturePropertiesNotExist);
                }
            }
            // Attached before any revocation data is fetched because addCRLRef and addOCSPRef
            // locate this node by tag name in the document; if the fetch later fails, the empty
            // element stays in the document.
            unsignedSignatureProperties.AppendChild(completeRevocationRefs);
            // Decodes the text node of the X509Certificate element; a missing text child or
            // invalid base64 throws here, uncaught.
            certificado = new X509Certificate2(Convert.FromBase64String(itemX509.FirstChild.Value));
            addOCSPOrCRLList(certificado);

            // Stops at Count - 1, so the last certificate in the list is never checked; with zero
            // or one entries the loop does not run at all.
            for (int i = 0; i < listaCertificados.Count - 1; i++)
            {
                addOCSPOrCRLList(listaCertificados.ElementAt(i));
            }
            // Fails only when nothing at all was collected; a certificate that yielded neither
            // OCSP nor CRL does not fail the call by itself, as long as another certificate
            // produced something.
            if (!(listaCRL.Count >= 1 || listaOCSP.Count >= 1))
            {
                throw new System.Exception(Consts.ErrorCRLOCSPNotFound);
            }
            else
            {
                // CRLs are written before OCSP responses, so when both exist the CRLRefs container
                // is created first and precedes OCSPRefs inside CompleteRevocationRefs.
                for (int i = 0; i < listaCRL.Count; i++)
                {
                    addCRLRef(xmlDoc, listaCRL.ElementAt(i));
                }

                for (int i = 0; i < listaOCSP.Count; i++)
                {
                    addOCSPRef(xmlDoc, listaOCSP.ElementAt(i));
                }
            }
        }

        /// <summary>
        /// add certificate revocation list
        /// </summary>
        /// <param name="certificado"></param>
        private bool addCRLList(X509Certificate2 certificado)
        {
            List<string> listaHosting;
            byte[] crlBytes = null;
            try
            {
                // Any failure to read the URLs from the certificate makes getAIACRL throw, which
                // the outer catch turns into a false return.
                listaHosting = getAIACRL(certificado);

                // Tries the URLs in order and stops at the first one that downloads and parses;
                // for URLs A and B, if A times out and B succeeds, only B's CRL is added and true
                // is returned.
                for (int i = 0; i < listaHosting.Count; i++)
                {
                    try
                    {
                        WebRequest req = WebRequest.Create(listaHosting.ElementAt(i));
                        // Timeout is 25000 milliseconds per URL, so a certificate with three
                        // unreachable URLs can block for about 75 seconds.
                        req.Timeout = 25000;
                        using (WebResponse resp = req.GetResponse())
                        {
                            // Reads the whole response body through Utils.ReadFully before
                            // parsing, so the stream is closed before the CRL parser runs.
                            crlBytes = Utils.ReadFully(resp.GetResponseStream(), 0);
                        }
                        // A body that is not a parseable CRL throws here and falls to the empty
                        // catch, moving on to the next URL.
                        Org.BouncyCastle.X509.X509Crl crl = new X509CrlParser().ReadCrl(crlBytes);
                        listaCRL.Add(crl);
                        return true;
                    }
                    catch (Exception)
                    {

                    }
                }
                // Reached when the URL list is empty or every URL failed.
                return false;

            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>
        /// add node to Certificate Revocation List References
        /// </summary>
        /// <param name="xmlDoc"></param>
        /// <param name="crl"></param>
        /// <exception cref="System.Exception"></exception>
        private void addCRLRef(XmlDocument xmlDoc, X509Crl crl)
        {
            string uriETSI = Consts.URI_ETSI;
            string uriXmlSign = Consts.URI_XMLDSIGN;

            XmlElement crlRefEle = xmlDoc.CreateElement(Consts.CRLRef, uriETSI);
            XmlElement digestAlgAndValueEle = xmlDoc.CreateElement(Consts.DigestAlgAndValue, uriETSI);
            XmlElement digestMethodEle = xmlDoc.CreateElement(Consts.DigestMethod, uriXmlSign);
            XmlElement digestValueEle = xmlDoc.CreateElement(Consts.DigestValue, uriXmlSign);

            XmlElement crlIdentifierEle = xmlDoc.CreateElement(Consts.CRLIdentifier, uriETSI);
            XmlElement issuerEle = xmlDoc.CreateElement(Consts.Issuer, uriETSI);
            XmlElement issueTimeEle = xmlDoc.CreateElement(Consts.IssueTime, uriETSI);

            XmlAttribute atribute = xmlDoc.CreateAttribute(Consts.Algorithm);
            // The same algorithm URI constant is written for every CRLRef, and the digest value
            // below is produced by Utils.getSHA1.
            atribute.InnerText = Consts.URI_XMLDSIGNSHA1;

            try
            {
                // Uses the CRL issuer DN in its default string form, unlike addOCSPRef, which asks
                // for RFC2253 symbols; any failure in Utils.obtenerIssuerName becomes a DNNotValid
                // exception.
                issuerEle.InnerText = Utils.obtenerIssuerName(crl.IssuerDN.ToString());
            }
            catch
            {
                throw new System.Exception(Consts.DNNotValid);
            }
            // Formats the CRL's ThisUpdate with no fraction and no offset; 'T' is not a format
            // specifier in .NET custom formats, so it is written literally.
            issueTimeEle.InnerText = crl.ThisUpdate.ToString("yyyy-MM-ddTHH:mm:ss");
            digestMethodEle.Attributes.Append(atribute);

            crlRefEle.AppendChild(digestAlgAndValueEle);
            digestAlgAndValueEle.AppendChild(digestMethodEle);
            digestAlgAndValueEle.AppendChild(digestValueEle);

            crlRefEle.AppendChild(crlIdentifierEle);
            crlIdentifierEle.AppendChild(issuerEle);
            crlIdentifierEle.AppendChild(issueTimeEle);

            // The digest covers the full encoding of the CRL as fetched, so it must be computed
            // from the same X509Crl object that was downloaded.
            digestValueEle.InnerText = Convert.ToBase64String(Utils.getSHA1(crl.GetEncoded()));

            // Reuses the first CRLRefs found anywhere in the document, trying the bare name and
            // then the "xades:" prefix; only the first CRL creates the container, and later ones
            // append to it.
            XmlElement crlRefsEle = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.CRLRefs).Item(0);

            if (crlRefsEle == null)
            {
                crlRefsEle = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.CRLRefs).Item(0);
            }
            if (crlRefsEle != null)
            {
                crlRefsEle.AppendChild(crlRefEle);
            }
            else
            {
                // Created in the ETSI namespace and attached under CompleteRevocationRefs, which
                // must already be in the document or this throws
                // NodeCompleteRevocationRefsNotExist.
                crlRefsEle = xmlDoc.CreateElement(Consts.CRLRefs, uriETSI);
                crlRefsEle.AppendChild(crlRefEle);
                XmlElement completeRevocationRef = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.CompleteRevocationRefs).Item(0);
                if (completeRevocationRef == null)
                {
                    completeRevocationRef = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.CompleteRevocationRefs).Item(0);
                    if (completeRevocationRef == null)
                    {
                        throw new System.Exception(Consts.NodeCompleteRevocationRefsNotExist);
                    }
                }
                completeRevocationRef.AppendChild(crlRefsEle);
            }
        }

        /// <summary>
        /// add online certificate status protocol(OCSP) to list
        /// </summary>
        /// <param name="certificado"></param>
        private bool addOCSPList(X509Certificate2 certificado)
        {
            string url;
            // The certificate returned by Utils.BuscarCertificado is the one used to look up the
            // OCSP URL and as the issuer argument of the request, while the passed certificate
            // supplies the serial number.
            X509Certificate2 cert = Utils.BuscarCertificado(certificado);
            bool encontrado;
            X509Store root;
            // An exact match on one hard-coded issuer DN string swaps cert for a certificate with
            // a fixed subject and issuer taken from the current user's CertificateAuthority store.
            if (cert.Issuer == "OU=FNMT Clase 2 CA, O=FNMT, C=ES")
            {

                encontrado = false;
                try
                {
                    root = new X509Store(StoreName.CertificateAuthority);
                    root.Open(OpenFlags.ReadOnly);

                    X509Certificate2Enumerator enumerator = root.Certificates.GetEnumerator();
                    // Stops at the first store certificate whose Subject and Issuer both equal the
                    // fixed strings.
                    while (enumerator.MoveNext() && !encontrado)
                    {
                        if (enumerator.Current.Subject.Equals("CN=AC FNMT Usuarios, OU=Ceres, O=FNMT-RCM, C=ES")
                            && enumerator.Current.Issuer.Equals("OU=AC RAIZ FNMT-RCM, O=FNMT-RCM, C=ES"))
                        {
                            cert = enumerator.Current;
                            encontrado = true;
                        }
                    }
                    if (!encontrado)
                    {
                        root.Close();
                        throw new System.Exception("No se ha encontrado el certificado Raiz de CA FNMT");
                    }

                    root.Close();


                }
                catch (Exception)
                {
                    // Any failure in the store search, including the not-found exception thrown
                    // just above, surfaces as ErrorCheckCertificate, which makes the caller try a
                    // CRL instead.
                    throw new System.Exception(Consts.ErrorCheckCertificate);
                }
            }
            try
            {
                // getAIAOCSP returns null when no OCSP URL is present and throws ErrorOIDOCSP on
                // malformed extension data; the throw propagates and triggers the CRL fallback in
                // addOCSPOrCRLList.
                url = getAIAOCSP(cert);
            }
            catch (Exception e)
            {
                throw e;
            }

            // A null or empty URL returns false instead of throwing; addOCSPOrCRLList still tries
            // a CRL in that case.
            if (url != "" && url != null && certificado != null)
            {
                try
                {
                    OcspResp ocspResponse = null;
                    X509Certificate subjectCert = Utils.ReadCertificate(cert);
                    X509Certificate issuerCert = Utils.ReadCertificate(certificado);
                    // BouncyCastle's CertificateID takes the issuer certificate and the serial to
                    // query, so the looked-up certificate is passed as issuer and the input
                    // certificate's serial is queried, hashed with SHA-1.
                    CertificateID cID = new CertificateID(CertificateID.HashSha1, subjectCert, issuerCert.SerialNumber);
                    try
                    {
                        OcspReqGenerator ocspRequestGenerator = new OcspReqGenerator();
                        ocspRequestGenerator.AddRequest(cID);
                        byte[] requestBytes = ocspRequestGenerator.Generate().GetEncoded();
                        Uri url2 = new Uri(url);
                        // Sent as an HTTP POST with the DER-encoded request as the body and the
                        // OCSP request content type from Consts.
                        HttpWebRequest webRequest = (HttpWebRequest)WebRequest.Create(url2);

                        webRequest.ContentType = Consts.APLICACIONOCSPREQUEST;
                        webRequest.Method = Consts.POST;
                        Stream outputStream = webRequest.GetRequestStream();
                        outputStream.Write(requestBytes, 0, requestBytes.Length);
                        outputStream.Close();

                        MemoryStream mout = new MemoryStream();
                        using (WebResponse webResponse = webRequest.GetResponse())
                        using (Stream inputStream = webResponse.GetResponseStream())
                        {
                            // Copies the response body in 1024-byte chunks into memory until Read
                            // returns 0, so responses of any length are read in full.
                            byte[] requestBuffer = new byte[1024];
                            int responseSize = inputStream.Read(requestBuffer, 0, requestBuffer.Length);
                            while (responseSize > 0)
                            {
                                mout.Write(requestBuffer, 0, responseSize);
                                responseSize = inputStream.Read(requestBuffer, 0, requestBuffer.Length);
                            }
                        }
                        ocspResponse = new OcspResp(mout.ToArray());
                        // Only a Successful response status is stored; a parsed response with any
                        // other status is rejected like a network error.
                        if (ocspResponse.Status != OcspRespStatus.Successful)
                        {
                            throw new System.Exception(Consts.ErrorCheckOnLineOCSP);
                        }

                        listaOCSP.Add(ocspResponse);
                        return true;
                    }
                    catch (Exception)
                    {
                        // Every failure in building, sending, reading or parsing becomes
                        // ErrorCheckOnLineOCSP, so the caller cannot tell these causes apart.
                        throw new System.Exception(Consts.ErrorCheckOnLineOCSP);
                    }

                }
                catch (Exception ex)
                {
                    throw ex;
                }
            }

            else
            {
                return false;
            }
        }

        /// <summary>
        /// add ocsp or crl to certificate
        /// </summary>
        /// <param name="certificado"></param>
        private void addOCSPOrCRLList(X509Certificate2 certificado)
        {
            bool existeOCSP = false;
            try
            {
                // OCSP is preferred; a CRL is fetched only when OCSP throws or reports no URL, so
                // a certificate gets at most one of the two.
                existeOCSP = addOCSPList(certificado);
            }
            catch (Exception)
            {
                if (!addCRLList(certificado))
                {
                    // When both fail, the bare throw rethrows the original OCSP exception, not a
                    // CRL error, and the constructor aborts.
                    throw;
                }
                return;
            }
            if (!existeOCSP)
            {
                // The CRL result is ignored here, so a certificate with no OCSP URL and no
                // reachable CRL passes silently.
                addCRLList(certificado);
            }
        }

        /// <summary>
        /// add node to OCSP, required parameter OCSP response
        /// </summary>
        /// <param name="xmlDoc"></param>
        /// <param name="ocsp"></param>
        /// <exception cref="System.Exception"></exception>
        private void addOCSPRef(XmlDocument xmlDoc, OcspResp ocsp)
        {
            string uriETSI = Consts.URI_ETSI;
            string uriXmlSign = Consts.URI_XMLDSIGN;

            XmlElement ocspRefEle = xmlDoc.CreateElement(Consts.OCSPRef, uriETSI);
            XmlElement ocspIdentifierEle = xmlDoc.CreateElement(Consts.OCSPIdentifier, uriETSI);
            XmlElement responderIDEle = xmlDoc.CreateElement(Consts.ResponderID, uriETSI);
            XmlElement byNameEle = xmlDoc.CreateElement(Consts.ByName, uriETSI);
            XmlElement producedAtEle = xmlDoc.CreateElement(Consts.ProducedAt, uriETSI);
            XmlElement digestAlgAndValueEle = xmlDoc.CreateElement(Consts.DigestAlgAndValue, uriETSI);
            XmlElement digestMethodEle = xmlDoc.CreateElement(Consts.DigestMethod, uriXmlSign);
            XmlElement digestValueEle = xmlDoc.CreateElement(Consts.DigestValue, uriXmlSign);

            XmlAttribute atribute = xmlDoc.CreateAttribute(Consts.Algorithm);
            atribute.InnerText = Consts.URI_XMLDSIGNSHA1;
            digestMethodEle.Attributes.Append(atribute);

            ocspRefEle.AppendChild(ocspIdentifierEle);
            ocspRefEle.AppendChild(digestAlgAndValueEle);
            ocspIdentifierEle.AppendChild(responderIDEle);
            ocspIdentifierEle.AppendChild(producedAtEle);
            responderIDEle.AppendChild(byNameEle);
            digestAlgAndValueEle.AppendChild(digestMethodEle);
            digestAlgAndValueEle.AppendChild(digestValueEle);

            // The cast assumes the response body is a basic OCSP response.
            BasicOcspResp brp = (BasicOcspResp)ocsp.GetResponseObject();
            X509Certificate[] chainCerts = brp.GetCerts();

            try
            {
                // ByName takes the subject of the first certificate embedded in the basic
                // response, in RFC2253 symbol form without reversing; a response with no embedded
                // certificates throws on the index and ends as DNNotValid.
                byNameEle.InnerText = Utils.
                    obtenerIssuerName(chainCerts[0].SubjectDN.ToString(false, X509Name.RFC2253Symbols));
            }
            catch
            {
                throw new System.Exception(Consts.DNNotValid);
            }
            producedAtEle.InnerText = brp.ProducedAt.ToString("yyyy-MM-ddTHH:mm:ss");
            // The digest covers the whole encoded OCSP response, not only the basic response
            // inside it.
            digestValueEle.InnerText = Convert.ToBase64String(Utils.getSHA1(ocsp.GetEncoded()));


            // Same lookup-or-create pattern as addCRLRef: the first OCSP response creates OCSPRefs
            // under CompleteRevocationRefs, and later ones append to it.
            XmlElement ocspRefsEle = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.OCSPRefs).Item(0);

            if (ocspRefsEle == null)
            {
                ocspRefsEle = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.OCSPRefs).Item(0);
            }
            if (ocspRefsEle != null)
            {
                ocspRefsEle.AppendChild(ocspRefEle);
            }
            else
            {
                ocspRefsEle = xmlDoc.CreateElement(Consts.OCSPRefs, uriETSI);
                ocspRefsEle.AppendChild(ocspRefEle);

                XmlElement completeRevocationRef = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.CompleteRevocationRefs).Item(0);
                if (completeRevocationRef == null)
                {
                    completeRevocationRef = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.CompleteRevocationRefs).Item(0);
                    if (completeRevocationRef == null)
                    {
                        throw new System.Exception(Consts.NodeCompleteRevocationRefsNotExist);
                    }
                }
                completeRevocationRef.AppendChild(ocspRefsEle);
            }

        }

        /// <summary>
        /// Get List to certificate revocation list (CRL) from Authority Information Access
        /// </summary>
        /// <param name="cert"></param>
        /// <returns>List<string></returns>
        /// <exception cref="System.Exception"></exception>
        private List<string> getAIACRL(X509Certificate2 cert)
        {
            List<string> listaRetorno;
            X509Extension x509Certificate_extStub = null;
            X509ExtensionEnumerator enumerator;
            X509Extension currentExtension;

            try
            {
                enumerator = cert.Extensions.GetEnumerator();
                // Scans every extension and keeps the last one with the matching OID; with none,
                // the empty exception below is converted to ErrorOIDCRL.
                while (enumerator.MoveNext())
                {
                    currentExtension = enumerator.Current;
                    if (currentExtension.Oid.Value == "2.5.29.31")
                    {
                        x509Certificate_extStub = currentExtension;
                    }
                }
                if (x509Certificate_extStub == null)
                {
                    throw new Exception();
                }
                new DerSequence(Org.BouncyCastle.Asn1.Asn1Object.FromByteArray(x509Certificate_extStub.RawData));

                // ASCIIEncoding turns every byte above 0x7F into '?', so splitting on '?'
                // separates the printable runs of the DER data; a '?' inside a URL would split it
                // as well.
                string ocsp2 = ASCIIEncoding.ASCII.GetString(x509Certificate_extStub.RawData);
                listaRetorno = new List<string>();
                for (int i = 0; i < ocsp2.Split('?').Length; i++)
                {
                    // Keeps only segments longer than 7 characters and drops their first
                    // character, the byte that follows the non-ASCII byte. With bytes 0x86 0x1A
                    // followed by 26 URL bytes, the text is "?" plus a control character plus the
                    // URL, and removing that first character leaves the bare URL.
                    if (ocsp2.Split('?')[i].Length > 7)
                    {
                        listaRetorno.Add(ocsp2.Split('?')[i].Substring(+1));
                    }
                }
                return listaRetorno;
            }
            catch (Exception)
            {
                throw new System.Exception(Consts.ErrorOIDCRL);
            }
        }

        /// <summary>
        /// Get OCSP from Authority Information Access
        /// </summary>
        /// <param name="cert"></param>
        /// <returns>string</returns>
        ///  <exception cref="System.Exception"></exception>
        private string getAIAOCSP(X509Certificate2 cert)
        {
            X509Extension x509Certificate_extStub = null;
            X509ExtensionEnumerator enumerator;
            X509Extension currentExtension;
            try
            {
                enumerator = cert.Extensions.GetEnumerator();
                // Keeps the last extension with the matching OID and returns null when none is
                // present, so the caller treats that as "no OCSP".
                while (enumerator.MoveNext())
                {
                    currentExtension = enumerator.Current;
                    if (currentExtension.Oid.Value == "1.3.6.1.5.5.7.1.1")
                    {
                        x509Certificate_extStub = currentExtension;
                    }
                }
                if (x509Certificate_extStub == null)
                    return null;
                // Wrapping the parsed value in a DerSequence makes the outer loop run once over
                // the extension value itself, and the inner loop walks its entries.
                DerSequence derSequence = new DerSequence(Org.BouncyCastle.Asn1.Asn1Object.FromByteArray(x509Certificate_extStub.RawData));
                DerObjectIdentifier ocsp = new DerObjectIdentifier("1.3.6.1.5.5.7.48.1");
                string ocspUrl;

                foreach (Org.BouncyCastle.Asn1.Asn1Encodable el in derSequence)
                {

                    foreach (Org.BouncyCastle.Asn1.Asn1Encodable asn1 in Asn1Sequence.GetInstance(el.ToAsn1Object()))
                    {
                        Asn1Sequence seq = Asn1Sequence.GetInstance(asn1.ToAsn1Object());
                        // Each entry must have two or three elements; any other count ends the
                        // search with null even if a later entry would match.
                        if (seq.Count < 2 || seq.Count > 3)
                            return null;
                        DerObjectIdentifier identifier = DerObjectIdentifier.GetInstance(seq[0].ToAsn1Object());
                        if (seq.Count == 3)
                        {
                            bool r = DerBoolean.GetInstance(seq[1].ToAsn1Object()).IsTrue;
                        }
                        // The last element of the entry is read as octet bytes and decoded as
                        // ASCII to form the URL candidate.
                        Asn1OctetString obj = Asn1OctetString.GetInstance(seq[seq.Count - 1].ToAsn1Object());
                        ocspUrl = new ASCIIEncoding().GetString(obj.GetOctets());
                        // Returns the URL of the first entry whose identifier equals the fixed OID
                        // built above; entries with other identifiers are skipped.
                        if (identifier.Equals(ocsp))
                        {
                            return ocspUrl;
                        }
                    }
                }
            }
            catch (Exception)
            {
                // Malformed extension data throws from the ASN.1 parsing calls and becomes
                // ErrorOIDOCSP; a clean scan with no match falls through to the null return below.
                throw new System.Exception(Consts.ErrorOIDOCSP);
            }
            return null;
        }

        /// <summary>
        /// Return list to CRL 
        /// </summary>
        /// <returns>List<X509Crl></returns>
        public List<X509Crl> GetCRLList()
        {
            // Returns the live list, not a copy, so changes made by a caller affect this instance.
            return listaCRL;
        }

        /// <summary>
        /// Retur list to OCSP
        /// </summary>
        /// <returns>List<OcspResp></returns>
        public List<OcspResp> GetOCSPList()
        {
            // Returns the live list of Successful responses, not a copy.
            return listaOCSP;
        }
    }

}
