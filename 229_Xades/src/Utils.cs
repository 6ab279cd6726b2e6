/*
 * Helpers for XAdES signatures. They find issuer certificates in the Windows stores and read CRL
 * and OCSP addresses from certificate extensions. They fetch and judge CRLs, OCSP responses and
 * RFC 3161 timestamps over HTTP, and they rank a signed XML document by the XAdES nodes it holds.
 * ValidarCertificado joins the checks: it finds the issuer with BuscarCertificado, verifies the
 * signature and validity period, tries OCSP through ComprobarOSCP and getOCSPStatus, and falls
 * back to ComprobarCRL for most OCSP failures. Failures are thrown as plain Exception objects
 * whose Message is a Consts string, and callers branch on those messages.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Management;
using System.Net;
using System.Reflection;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using System.Threading;
using System.Xml;
using Org.BouncyCastle.Asn1;
using Org.BouncyCastle.Asn1.X509;
using Org.BouncyCastle.Math;
using Org.BouncyCastle.Ocsp;
using Org.BouncyCastle.Security;
using Org.BouncyCastle.Tsp;
using Org.BouncyCastle.X509;
using X509Certificate = Org.BouncyCastle.X509.X509Certificate;
using X509Extension = System.Security.Cryptography.X509Certificates.X509Extension;

namespace Xades
{
    /// <summary>
    /// Static helpers with no fields, so a call depends only on its arguments, the certificate
    /// stores, WMI and the network.
    /// </summary>
    internal class Utils
    {
        /// <summary>
        /// Tries each CRL address from getAIACRL in order, downloads it and parses it, then appends
        /// the first CRL that parses and returns true. A failure on one address is swallowed and
        /// the next is tried. Returns false when no address yields a CRL, or when getAIACRL throws
        /// because the certificate has no CRL extension. The CRL's signature and content are not
        /// checked here.
        /// </summary>
        public static bool addCRLList(X509Certificate2 certificado, List<X509Crl> listaCRL)
        {
            try
            {
                var itemsList = getAIACRL(certificado);

                byte[] crldata = null;

                for (var i = 0; i < itemsList.Count; i++)
                    try
                    {
                        var req =
                            WebRequest.Create(itemsList.ElementAt(i));
                        // WebRequest.Timeout is in milliseconds, so each download gets 25 seconds.
                        req.Timeout = 25000;
                        using (var resp = req.GetResponse())
                        {
                            // An initial length of 0 makes ReadFully start from its default
                            // 51200-byte buffer.
                            crldata = ReadFully(resp.GetResponseStream(), 0);
                        }
                        var parser = new X509CrlParser();
                        X509Crl crl = parser.ReadCrl(crldata);
                        listaCRL.Add(crl);
                        return true;
                    }
                    catch (Exception)
                    {
                    }
                return false;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>
        /// Builds an OCSP request for the certificate, posts it to the responder named in its
        /// Authority Information Access extension, and appends the response when its status is
        /// Successful. Returns false with no network call when there is no responder address or no
        /// issuer is found in the store. Any failure while sending or reading becomes
        /// ErrorCheckOnLineOCSP. Unlike getOCSPStatus, it does not look at the certificate status
        /// inside the response or at the response signature.
        /// </summary>
        public static bool addOCSPList(X509Certificate2 certificado,
            List<OcspResp> listaOCSP)
        {
            // The issuer lookup runs before the address is read; store errors come out of
            // BuscarCertificado as ErrorCheckCertificate.
            var certIssuer = BuscarCertificado(certificado);
            string serviceAddr;
            try
            {
                serviceAddr = getAIAOCSP(certificado);
            }
            catch (Exception e)
            {
                throw e;
            }

            if (serviceAddr != "" && serviceAddr != null && certificado != null && certIssuer != null)
                try
                {
                    OcspResp ocspResp = null;
                    var issuer = ReadCertificate(certIssuer);
                    var cert = ReadCertificate(certificado);
                    // The OID is SHA-1, the hash used for the issuer name and key in the CertID;
                    // together with the serial number, the CertID tells the responder which
                    // certificate is meant.
                    var CertID = new CertificateID("1.3.14.3.2.26", issuer, cert.SerialNumber);


                    try
                    {
                        var ocspReqGen = new OcspReqGenerator();
                        ocspReqGen.AddRequest(CertID);
                        byte[] requestBytes = ocspReqGen.Generate().GetEncoded();
                        var requestUri = new Uri(serviceAddr);
                        var webRequest = (HttpWebRequest) WebRequest.Create(requestUri);
                        webRequest.ContentType = Consts.APLICACIONOCSPREQUEST;
                        webRequest.Method = Consts.POST;
                        Stream requestStream = webRequest.GetRequestStream();
                        requestStream.Write(requestBytes, 0, requestBytes.Length);
                        requestStream.Close();
                        // The body is read in 1 KB pieces until Read returns 0, because OcspResp
                        // is built from the whole byte array.
                        var ms = new MemoryStream();
                        using (var webResponse = webRequest.GetResponse())
                        using (var responseStream = webResponse.GetResponseStream())
                        {
                            var buffer = new byte[1024];
                            var size = responseStream.Read(buffer, 0, buffer.Length);
                            while (size > 0)
                            {
                                ms.Write(buffer, 0, size);
                                size = responseStream.Read(buffer, 0, buffer.Length);
                            }
                        }
                        ocspResp = new OcspResp(ms.ToArray());
                        // Only the response status is checked; a Successful response can still
                        // report the certificate as revoked.
                        if (ocspResp.Status != OcspRespStatus.Successful)
                            throw new Exception(Consts.ErrorCheckOnLineOCSP);
                        listaOCSP.Add(ocspResp);
                        return true;
                    }
                    catch (Exception)
                    {
                        throw new Exception(Consts.ErrorCheckOnLineOCSP);
                    }
                }
                catch (Exception er)
                {
                    throw er;
                }

            return false;
        }

        /// <summary>
        /// Finds the issuer by exact string equality between a store certificate's Subject and the
        /// certificate's Issuer. It searches the intermediate CA store first and then Root, and
        /// returns the first match or null. Matching is by name only, so when several certificates
        /// share that subject, the first one enumerated wins. A self-signed certificate finds
        /// itself if it is in Root. Store errors close the store and are rethrown as
        /// ErrorCheckCertificate.
        /// </summary>
        public static X509Certificate2 BuscarCertificado(X509Certificate2 certificado)
        {
            var encontrado = false;
            X509Certificate2 certificadoInterm = null;

            var store = new X509Store(StoreName.CertificateAuthority);

            try
            {
                store.Open(OpenFlags.ReadOnly);

                var coleccion = store.Certificates.GetEnumerator();
                // The !encontrado test ends the enumeration right after the first match.
                while (coleccion.MoveNext() && !encontrado)
                    if (coleccion.Current.Subject.Equals(certificado.Issuer))
                    {
                        certificadoInterm = coleccion.Current;
                        encontrado = true;
                    }

                // The Root store is searched only when the intermediate store had no match.
                if (!encontrado)
                {
                    store.Close();
                    store = new X509Store(StoreName.Root);
                    store.Open(OpenFlags.ReadOnly);
                    coleccion = store.Certificates.GetEnumerator();
                    while (coleccion.MoveNext() && !encontrado)
                        if (coleccion.Current.Subject.Equals(certificado.Issuer))
                        {
                            certificadoInterm = coleccion.Current;
                            encontrado = true;
                        }
                }
                store.Close();
                return certificadoInterm;
            }
            catch (Exception)
            {
                store.Close();
                throw new Exception(Consts.ErrorCheckCertificate);
            }
        }

        /// <summary>
        /// Same exact Subject string match, but against the personal (My) store with the DN given;
        /// returns null when nothing matches.
        /// </summary>
        public static X509Certificate2 BuscarCertificadoPorDN(string dn)
        {
            var encontrado = false;
            X509Certificate2 certificadoInterm = null;

            var store = new X509Store(StoreName.My);

            try
            {
                store.Open(OpenFlags.ReadOnly);

                var coleccion = store.Certificates.GetEnumerator();
                while (coleccion.MoveNext() && !encontrado)
                    if (coleccion.Current.Subject.Equals(dn))
                    {
                        certificadoInterm = coleccion.Current;
                        encontrado = true;
                    }
                store.Close();
                return certificadoInterm;
            }
            catch (Exception)
            {
                throw new Exception(Consts.ErrorCheckCertificate);
            }
        }

        /// <summary>
        /// Returns true at once when aplicacion equals Consts.FACTOFFICE. Otherwise it takes the
        /// MAC address from LeerMACAddress, Base64-encodes its ASCII bytes, and sends that value
        /// both as query parameter a and as the POST body to Consts.URI_APLICATION over HTTP/1.0.
        /// The result turns false only when the two characters after the first "&lt;p&gt;" in the
        /// reply are "0K". Any exception, such as a network error or a reply too short for
        /// Substring, leaves it true.
        /// </summary>
        public static bool comprobarAplicaicon(string aplicacion)
        {
            var puedoFirmar = true;
            if (!aplicacion.Equals(Consts.FACTOFFICE))
            {
                try
                {
                    var macAddr = LeerMACAddress();
                    var base64Macaddr = Convert.ToBase64String(Encoding.ASCII.GetBytes(macAddr));
                    var req = (HttpWebRequest) WebRequest.Create(Consts.URI_APLICATION + "?a=" + base64Macaddr);
                    req.ContentType = Consts.APLICACIONFACTOFFICE;
                    req.Method = Consts.POST;
                    req.ProtocolVersion = new Version(1, 0);
                    // Base64 output is pure ASCII, so its character count equals the number of
                    // bytes written below.
                    req.ContentLength = base64Macaddr.Length;
                    var reqStream = req.GetRequestStream();
                    var buffer = Encoding.ASCII.GetBytes(base64Macaddr);
                    reqStream.Write(buffer, 0, base64Macaddr.Length);
                    reqStream.Flush();
                    reqStream.Close();
                    var respuesta = new StreamReader(req.GetResponse().GetResponseStream()).ReadToEnd();

                    // When "<p>" is absent, IndexOf gives -1 and the two characters are read from
                    // index 2, so a reply "xx0K" would also give false.
                    if (respuesta.Substring(respuesta.IndexOf("<p>") + 3, 2).Equals("0K")) puedoFirmar = false;
                }
                catch (Exception)
                {
                    puedoFirmar = true;
                }
            }
            return puedoFirmar;
        }

        /// <summary>
        /// Walks the CRL addresses from getAIACRL. For each one it downloads the CRL, verifies the
        /// CRL signature with the issuer key found by BuscarCertificado, and looks for the
        /// certificate in it. An unrevoked certificate with a current NextUpdate returns normally.
        /// A revoked one always ends in an exception, with the kind chosen by comparing the
        /// revocation date to the signing time and to now. An empty address list skips the loop,
        /// and the method returns without throwing.
        /// </summary>
        public static void ComprobarCRL(X509Certificate2 certificado, XmlDocument xmlDoc)
        {
            List<string> itemsList = null;
            try
            {
                itemsList = getAIACRL(certificado);
            }
            catch (Exception e)
            {
                throw e;
            }

            byte[] crldata = null;

            for (var i = 0; i < itemsList.Count; i++)
                try
                {
                    var req = WebRequest.Create(itemsList.ElementAt(i));
                    req.Timeout = 25000;
                    using (var resp = req.GetResponse())
                    {
                        crldata = ReadFully(resp.GetResponseStream(), 0);
                    }

                    try
                    {
                        var parser = new X509CrlParser();
                        var crl = parser.ReadCrl(crldata);
                        crl.Verify(ReadCertificate(BuscarCertificado(certificado)).GetPublicKey());

                        var isRevoked = crl.IsRevoked(ReadCertificate(certificado));
                        var fechaFirma = ObtenerfechaFirma(xmlDoc);
                        var fechaActual = DateTime.Now;
                        if (isRevoked)
                        {
                            // Without a SigningTime node, ObtenerfechaFirma returns MinValue and a
                            // revoked certificate is rejected outright.
                            if (fechaFirma == DateTime.MinValue)
                                throw new Exception(Consts.ErrorCertificateRevoked);
                            var fechaRevocacion = crl.GetRevokedCertificate(ReadCertificate(certificado).SerialNumber)
                                .RevocationDate;
                            // Example: signed on day 10 and revoked on day 5 gives RevokedDate
                            // here; revoked on day 15 while today is day 20 passes the next test
                            // and fails the third with ErrorCertificateRevoked.
                            if (fechaRevocacion < fechaFirma)
                                throw new Exception(Consts.ErrorCertificateRevokedDate);
                            if (fechaRevocacion > fechaActual)
                                throw new Exception(Consts.ErrorCertificateRevokedDate);
                            if (fechaActual > fechaRevocacion && fechaRevocacion > fechaFirma)
                                throw new Exception(Consts.ErrorCertificateRevoked);
                        }
                        else
                        {
                            // A CRL without a next update value makes reading Value throw; that
                            // message is none of the three verdicts, so the next address is tried.
                            if (crl.NextUpdate.Value < fechaActual)
                                throw new Exception(Consts.ErrorNextUpdateCRL);
                            return;
                        }
                    }
                    catch (Exception er)
                    {
                        throw er;
                    }
                }
                catch (Exception ex)
                {
                    // Only these three messages count as a verdict on the certificate; any other
                    // failure (download, parse, CRL signature) just marks this address as
                    // unusable.
                    if (ex.Message.Equals(Consts.ErrorCertificateRevokedDate) ||
                        ex.Message.Equals(Consts.ErrorCertificateRevoked) ||
                        ex.Message.Equals(Consts.ErrorNextUpdateCRL))
                        throw ex;
                    // Reaching the last index means no address gave a verdict.
                    if (i == itemsList.Count - 1)
                        throw new Exception(Consts.ErrorCheckOnLineCRL);
                }
        }

        /// <summary>
        /// The effective and expiration strings are rendered in local time using the current
        /// culture and parsed back with Convert.ToDateTime; the certificate counts as valid only
        /// strictly between the two.
        /// </summary>
        public static bool comprobarFecha(System.Security.Cryptography.X509Certificates.X509Certificate certificado)
        {
            DateTime fechaInicio = Convert.ToDateTime(certificado.GetEffectiveDateString());
            DateTime fechaFin = Convert.ToDateTime(certificado.GetExpirationDateString());
            DateTime fechaActual = DateTime.Now;
            var control = fechaActual > fechaInicio && fechaActual < fechaFin;
            return control;
        }

        /// <summary>
        /// Reads the OCSP responder address; a null or empty address throws ErrorCheckOnLineOCSP,
        /// which ValidarCertificado treats as a reason to fall back to CRLs. Otherwise it passes to
        /// getOCSPStatus, whose parameter order is issuer first, then the certificate.
        /// </summary>
        public static void ComprobarOSCP(X509Certificate2 certificado, X509Certificate2 certificadoAlmacen,
            XmlDocument xmlDoc)
        {
            string serviceAddr;
            try
            {
                serviceAddr = getAIAOCSP(certificado);
            }
            catch (Exception e)
            {
                throw e;
            }

            if (serviceAddr != "" && serviceAddr != null && certificado != null && certificado != null)
                try
                {
                    getOCSPStatus(certificadoAlmacen, certificado, serviceAddr, xmlDoc);
                }
                catch (Exception e)
                {
                    throw e;
                }
            else
                throw new Exception(Consts.ErrorCheckOnLineOCSP);
        }

        public static List<string> getAIACRL(X509Certificate2 cert)
        {
            try
            {
                X509Extension ext = null;
                var enume = cert.Extensions.GetEnumerator();
                while (enume.MoveNext())
                {
                    var extension = enume.Current;
                    // A later match overwrites an earlier one, so a repeated extension resolves to
                    // the last.
                    if (extension.Oid.Value == "2.5.29.31")
                        ext = extension;
                }
                if (ext == null)
                    throw new Exception();

                var seq = new DerSequence(Asn1Object.FromByteArray(ext.RawData));

                var array = Encoding.ASCII.GetString(ext.RawData).Split(new[] {'?'});
                var lista = new List<string>();

                for (var i = 0; i < array.Length; i++)
                    if (array[i].Length > 7)
                        lista.Add(array[i].Substring(1));
                return lista;
            }
            catch (Exception)
            {
                throw new Exception(Consts.ErrorOIDCRL);
            }
        }

        /// <summary>
        /// Reads the Authority Information Access extension (1.3.6.1.5.5.7.1.1) and returns the
        /// location of the first access description whose method is id-ad-ocsp
        /// (1.3.6.1.5.5.7.48.1). Returns null when the extension is absent, when an entry does not
        /// have 2 or 3 elements, or when no entry is for OCSP. Any parse exception becomes
        /// ErrorOIDOCSP.
        /// </summary>
        public static string getAIAOCSP(X509Certificate2 cert)
        {
            try
            {
                X509Extension ext = null;
                var enume = cert.Extensions.GetEnumerator();
                while (enume.MoveNext())
                {
                    var extension = enume.Current;
                    if (extension.Oid.Value == "1.3.6.1.5.5.7.1.1")
                        ext = extension;
                }
                if (ext == null)
                    return null;

                // The DerSequence wraps the parsed extension value as its single element, so the
                // outer loop runs once and the inner loop walks the access descriptions.
                var seq = new DerSequence(Asn1Object.FromByteArray(ext.RawData));

                var oid = new DerObjectIdentifier("1.3.6.1.5.5.7.48.1");

                var enuma = seq.GetEnumerator();
                while (enuma.MoveNext())
                {
                    var encode = (Asn1Encodable) enuma.Current;

                    var enum1 = Asn1Sequence.GetInstance(encode.ToAsn1Object()).GetEnumerator();
                    while (enum1.MoveNext())
                    {
                        var encodeinterno = (Asn1Encodable) enum1.Current;

                        var seqin = Asn1Sequence.GetInstance(encodeinterno.ToAsn1Object());

                        if (seqin.Count < 2 || seqin.Count > 3)
                            return null;

                        // The first element is the access method OID; it is compared only after
                        // the address has been decoded.
                        var identifierOCSP = DerObjectIdentifier.GetInstance(seqin[0].ToAsn1Object());

                        if (seqin.Count == 3)
                            DerBoolean.GetInstance(seqin[1].ToAsn1Object()).IsTrue.ToString();

                        // The last element is the location; its bytes are decoded as ASCII to give
                        // the responder URL.
                        var derO = Asn1OctetString.GetInstance(seqin[seqin.Count - 1].ToAsn1Object());

                        var serviceAddr = new ASCIIEncoding().GetString(derO.GetOctets());

                        if (identifierOCSP.Equals(oid))
                            return serviceAddr;
                    }
                }
            }
            catch (Exception)
            {
                throw new Exception(Consts.ErrorOIDOCSP);
            }

            return null;
        }

        public static X509Certificate2Collection GetAll()
        {
            try
            {
                var store = new X509Store(StoreName.My, StoreLocation.CurrentUser);
                store.Open(OpenFlags.OpenExistingOnly);
                var certs = store.Certificates;
                var listCertChain = new X509Certificate2Collection();

                for (var i = 0; i < certs.Count; i++)
                {
                    var enume = certs[i].Extensions.GetEnumerator();
                    while (enume.MoveNext())
                    {
                        var extension = enume.Current;
                        if (extension.Oid.Value == "2.5.29.15")
                        {
                            var keyUsage = (X509KeyUsageExtension) extension;

                            if ((keyUsage.KeyUsages & X509KeyUsageFlags.DigitalSignature) != 0)
                                listCertChain.Add(certs[i]);
                        }
                    }
                }
                store.Close();

                return listCertChain;
            }
            catch (CryptographicException)
            {
                return null;
            }
        }

        /// <summary>
        /// GetElementsByTagName matches the qualified name literally, so the unprefixed name is
        /// tried first and then the "ds:" form. The first match's first child text is
        /// Base64-decoded into an X509Certificate2. Throws NodeX509CertificateNotExist when neither
        /// name is found.
        /// </summary>
        public static X509Certificate2 getCertificado(XmlDocument xmlDoc)
        {
            var x509DataNode =
                (XmlElement) xmlDoc.DocumentElement.GetElementsByTagName(Consts.X509Certificate).Item(0);
            X509Certificate2 certificado = null;

            if (x509DataNode == null)
                x509DataNode =
                    (XmlElement) xmlDoc.DocumentElement.GetElementsByTagName("ds:" + Consts.X509Certificate).Item(0);

            if (x509DataNode == null)
                throw new Exception(Consts.NodeX509CertificateNotExist);

            try
            {
                var certificadoBytes = Convert.FromBase64String(x509DataNode.FirstChild.Value);
                var certificateParser = new X509CertificateParser();

                certificado = new X509Certificate2(certificadoBytes);
            }
            catch (Exception e)
            {
                throw e;
            }
            return certificado;
        }

        /// <summary>
        /// Shows the Windows selection dialog over the signing-capable certificates from GetAll,
        /// and returns the chosen certificate or null when nothing is picked.
        /// </summary>
        public static X509Certificate2 GetCertificate()
        {
            X509Certificate2 certificateSeleccionado = null;

            var certificados = X509Certificate2UI.SelectFromCollection(GetAll(), "Certificados",
                "Seleccione el certificado para firmar", X509SelectionFlag.SingleSelection);

            if (certificados.Count > 0)
            {
                var certEnumerator = certificados.GetEnumerator();
                certEnumerator.MoveNext();
                certificateSeleccionado = certEnumerator.Current;
            }
            return certificateSeleccionado;
        }

        /// <summary>
        /// Reads the signer certificate the same way as getCertificado, then climbs through issuers
        /// with BuscarCertificado until it reaches a certificate whose Issuer equals its Subject.
        /// Example: signer, intermediate, root gives [intermediate, root]. The signer itself is
        /// never added, so a self-signed signer yields an empty list. A missing link throws
        /// CertificateIsNotTrust.
        /// </summary>
        public static List<X509Certificate2> GetCertificatesList(XmlDocument xmlDoc)
        {
            var certificates_List = new List<X509Certificate2>();

            var x509DataNode =
                (XmlElement) xmlDoc.DocumentElement.GetElementsByTagName(Consts.X509Certificate).Item(0);

            if (x509DataNode == null)
            {
                x509DataNode =
                    (XmlElement) xmlDoc.DocumentElement.GetElementsByTagName("ds:" + Consts.X509Certificate).Item(0);
                if (x509DataNode == null)
                    throw new Exception(Consts.NodeX509CertificateNotExist);
            }

            var certificadoUsuario = new X509Certificate2(Convert.FromBase64String(x509DataNode.FirstChild.Value));

            while (!certificadoUsuario.Issuer.Equals(certificadoUsuario.Subject))
            {
                certificadoUsuario = BuscarCertificado(certificadoUsuario);

                if (certificadoUsuario == null)
                    throw new Exception(Consts.CertificateIsNotTrust);

                certificates_List.Add(certificadoUsuario);
            }

            return certificates_List;
        }

        /// <summary>
        /// Sends a SHA-1 based OCSP request for cert to serviceAddr and reads the whole reply; any
        /// failure up to parsing becomes ErrorCheckOnLineOCSP. For a Successful response, it checks
        /// the signature with VerificarFirmaOCSP and then examines only the first SingleResponse.
        /// The method returns normally only for a good status whose CertID matches the request;
        /// every other outcome throws.
        /// </summary>
        public static void getOCSPStatus(X509Certificate2 issuer, X509Certificate2 cert, string serviceAddr,
            XmlDocument xmlDoc)
        {
            OcspResp ocspResp = null;

            var issuerCert = ReadCertificate(issuer);
            var certificado = ReadCertificate(cert);

            var CertID =
                new CertificateID("1.3.14.3.2.26", issuerCert, certificado.SerialNumber);

            try
            {
                var ocspReqGen = new OcspReqGenerator();
                ocspReqGen.AddRequest(CertID);
                byte[] requestBytes = ocspReqGen.Generate().GetEncoded();
                var requestUri = new Uri(serviceAddr);
                var webRequest = (HttpWebRequest) WebRequest.Create(requestUri);
                webRequest.ContentType = Consts.APLICACIONOCSPREQUEST;
                webRequest.Method = Consts.POST;

                Stream requestStream = webRequest.GetRequestStream();
                requestStream.Write(requestBytes, 0, requestBytes.Length);
                requestStream.Close();

                var ms = new MemoryStream();
                using (var webResponse = webRequest.GetResponse())
                using (var responseStream = webResponse.GetResponseStream())
                {
                    var buffer = new byte[1024];
                    var size = responseStream.Read(buffer, 0, buffer.Length);
                    while (size > 0)
                    {
                        ms.Write(buffer, 0, size);
                        size = responseStream.Read(buffer, 0, buffer.Length);
                    }
                }
                ocspResp = new OcspResp(ms.ToArray());
            }
            catch (Exception)
            {
                throw new Exception(Consts.ErrorCheckOnLineOCSP);
            }

            switch (ocspResp.Status)
            {
                case OCSPRespGenerator.Successful: // ok, we're good to go            
                    var basicResp = (BasicOcspResp) ocspResp.GetResponseObject();

                    if (!VerificarFirmaOCSP(basicResp, issuerCert))
                        throw new Exception(Consts.ErrorCheckOnLineOCSP);

                    var resp = basicResp.Responses[0];
                    var respCertID = resp.GetCertID();

                    var singleValue = resp.GetCertStatus();

                    // In BouncyCastle, a good status is returned as null; the echoed CertID must
                    // equal the one sent, or ErrorCertificateId is thrown.
                    if (singleValue == null)
                    {
                        if (CertID.Equals(respCertID) == false)
                            throw new Exception(Consts.ErrorCertificateId);
                    }
                    else if (singleValue is RevokedStatus)
                    {
                        var fechaFirma = ObtenerfechaFirma(xmlDoc);
                        if (fechaFirma == DateTime.MinValue)
                            throw new Exception(Consts.ErrorCertificateRevoked);
                        // Example: signed on day 10 and revoked on day 12 gives the warning, which
                        // ValidarCertificado passes on as-is; revoked on day 8 gives
                        // ErrorCertificateRevoked.
                        if (((RevokedStatus) singleValue).RevocationTime > fechaFirma)
                            throw new Exception(Consts.WarningSignatureValidCertificateRevoked);
                        throw new Exception(Consts.ErrorCertificateRevoked);
                    }
                    else if (singleValue is UnknownStatus)
                    {
                        throw new Exception(Consts.ErrorUnknownCertificate);
                    }
                    break;
                case OCSPRespGenerator.MalformedRequest:
                    throw new Exception(Consts.ErrorCheckOnLineOCSP);
                case OCSPRespGenerator.InternalError:
                    throw new Exception(Consts.ErrorCheckOnLineOCSP);
                case OCSPRespGenerator.TryLater:
                    throw new Exception(Consts.ErrorCheckOnLineOCSP);
                case OCSPRespGenerator.SigRequired:
                    throw new Exception(Consts.ErrorCheckOnLineOCSP);
                case OCSPRespGenerator.Unauthorized:
                    throw new Exception(Consts.ErrorCheckOnLineOCSP);
                default:
                    throw new Exception(Consts.ErrorCheckOnLineOCSP);
            }
        }

        /// <summary>
        /// First tries the issuer key, for responses signed directly by the CA. If that fails or
        /// throws, it tries each embedded responder certificate, which must be signed by the
        /// issuer, valid at ProducedAt, carry the OCSP-signing extended key usage, and have a key
        /// that verifies the response. An exception for one responder moves on to the next. Returns
        /// false when no key verifies.
        /// </summary>
        internal static bool VerificarFirmaOCSP(BasicOcspResp basicResp, X509Certificate issuerCert)
        {
            try
            {
                if (basicResp.Verify(issuerCert.GetPublicKey()))
                    return true;
            }
            catch (Exception)
            {
            }

            var responderCerts = basicResp.GetCerts();
            if (responderCerts == null)
                return false;

            foreach (var responder in responderCerts)
                try
                {
                    responder.Verify(issuerCert.GetPublicKey());
                    responder.CheckValidity(basicResp.ProducedAt);
                    var eku = responder.GetExtendedKeyUsage();
                    if (eku == null || !eku.Contains(KeyPurposeID.IdKPOcspSigning.Id))
                        continue;
                    if (basicResp.Verify(responder.GetPublicKey()))
                        return true;
                }
                catch (Exception)
                {
                }

            return false;
        }

        /// <summary>
        /// ComputeHash also stores the digest in Hash, so this returns the 20-byte SHA-1 of the
        /// input.
        /// </summary>
        public static byte[] getSHA1(byte[] signedValue)
        {
            var objHash = SHA1.Create();
            objHash.ComputeHash(signedValue);
            var arrHash = objHash.Hash;
            return arrHash;
        }

        /// <summary>
        /// Builds an RFC 3161 request for hash, declared as SHA-1, so callers pass a SHA-1 digest
        /// such as getSHA1's output. It asks the TSA to include its certificate, names a fixed
        /// request policy, and adds a random 64-bit nonce. Basic credentials are sent, and
        /// Validate(request) checks that the reply matches this request. Any failure becomes
        /// ErrorCheckOnLineTimeStamp.
        /// </summary>
        public static TimeStampResponse getTSResponse(byte[] hash, string user, string password,
            string serverTimestamp)
        {
            TimeStampResponse timeStampResponse = null;
            try
            {
                var httpRequest = new Uri(serverTimestamp);
                var webRequest = (HttpWebRequest) WebRequest.Create(httpRequest);
                webRequest.ContentType = Consts.APLICACIONTIMESTAMPQUERY;
                webRequest.Method = Consts.POST;

                var credentialsCache = new CredentialCache();
                // With a CredentialCache, HttpWebRequest sends the Basic credentials only after
                // the server challenges for them.
                credentialsCache.Add(httpRequest, "Basic", new NetworkCredential(user, password));
                webRequest.Credentials = credentialsCache;

                // The request stream is opened before the request body is generated; the body is
                // written and the stream closed before GetResponse.
                Stream requestStream = webRequest.GetRequestStream();

                var timeStampGenerator = new TimeStampRequestGenerator();
                timeStampGenerator.SetCertReq(true);
                timeStampGenerator.SetReqPolicy("0.4.0.2023.1.1");
                var nonce = new BigInteger(64, new SecureRandom());
                var request = timeStampGenerator.Generate(X509ObjectIdentifiers.IdSha1.Id, hash, nonce);
                var content = request.GetEncoded();
                requestStream.Write(content, 0, content.Length);
                requestStream.Close();

                Stream responseStream = webRequest.GetResponse().GetResponseStream();

                var ms = new MemoryStream();
                var buffer = new byte[1024];
                var size = responseStream.Read(buffer, 0, buffer.Length);
                while (size > 0)
                {
                    ms.Write(buffer, 0, size);
                    size = responseStream.Read(buffer, 0, buffer.Length);
                }
                timeStampResponse = new TimeStampResponse(ms.ToArray());

                // Validate throws when the token's message imprint or nonce differs from the
                // request, and that lands in the catch below.
                timeStampResponse.Validate(request);
            }
            catch (Exception)
            {
                throw new Exception(Consts.ErrorCheckOnLineTimeStamp);
            }
            return timeStampResponse;
        }

        /// <summary>
        /// Enumerates the WMI network adapter configurations and returns the MAC address of the
        /// first IP-enabled one, or an empty string when none is IP-enabled.
        /// </summary>
        public static string LeerMACAddress()
        {
            var networkInterfaces = new ManagementClass(Consts.Win32_NetworkAdapterConfiguration)
                .GetInstances();

            var macAddress = string.Empty;

            foreach (ManagementObject networkInterface in networkInterfaces)
            {
                // Once an address has been found, the remaining adapters are skipped without being
                // read or disposed.
                if (!string.IsNullOrEmpty(macAddress))
                    continue;

                if ((bool) networkInterface[Consts.IPEnabled])
                    macAddress = networkInterface[Consts.MacAddress].ToString();

                networkInterface.Dispose();
            }

            return macAddress;
        }

        /// <summary>
        /// Reads the first SigningTime element, unprefixed first and then "xades:", and parses its
        /// text with DateTime.Parse. MinValue is returned as a sentinel when the node is missing;
        /// both revocation checks treat it as no signing time.
        /// </summary>
        public static DateTime ObtenerfechaFirma(XmlDocument xmlDoc)
        {
            var signingTimeNode =
                (XmlElement) xmlDoc.DocumentElement.GetElementsByTagName(Consts.SigningTime).Item(0);

            if (signingTimeNode == null)
                signingTimeNode =
                    (XmlElement) xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.SigningTime).Item(0);

            if (signingTimeNode != null)
                return DateTime.Parse(signingTimeNode.InnerText);
            return DateTime.MinValue;
        }

        /// <summary>
        /// Splits a DN on '=' and rebuilds each attribute=value pair, then joins the pairs in
        /// reverse order with commas. Example: "CN=A, O=B, C=C" splits into ["CN","A, O","B,
        /// C","C"], which gives "CN=A", " O=B", " C=C", and the result is " C=C, O=B,CN=A", keeping
        /// the leading spaces. A single pair is returned unchanged. A name with no '=' leaves the
        /// list empty, and ElementAt(0) throws.
        /// </summary>
        public static string obtenerIssuerName(string name)
        {
            var str = name;
            var array = str.Split('=');
            var lista = new List<string>();
            var aux = "";
            for (var i = 0; i < array.Length - 1; i++)
            {
                if (i == 0)
                    aux = array[i] + "=" + (array.Length == 2 ? array[i + 1] : array[i + 1].Substring(0, array[i + 1].IndexOf(',')));
                else if (i == array.Length - 2)
                    aux = array[i].Substring(array[i].LastIndexOf(',') + 1) + "=" + array[i + 1];
                else
                    aux = array[i].Substring(array[i].LastIndexOf(',') + 1) + "=" +
                          array[i + 1].Substring(0, array[i + 1].LastIndexOf(','));

                lista.Add(aux);
            }

            var con = lista.Count - 1;
            var issuerName = "";
            while (con > 0)
            {
                issuerName = issuerName + lista.ElementAt(con) + ",";
                con--;
            }

            // The first pair is added last and without a trailing comma, which closes the reversed
            // list.
            issuerName = issuerName + lista.ElementAt(0);
            return issuerName;
        }

        /// <summary>
        /// Converts the .NET certificate to a BouncyCastle one by reparsing its DER RawData.
        /// </summary>
        public static X509Certificate ReadCertificate(X509Certificate2 certMS)
        {
            var certificateParser = new X509CertificateParser();
            X509Certificate certificado = certificateParser.ReadCertificate(certMS.RawData);
            return certificado;
        }

        /// <summary>
        /// Reads the stream in 51200-byte chunks into a buffer that doubles when the next chunk
        /// won't fit, then returns a copy trimmed to the bytes read. Example: length 0 becomes
        /// 51200; a stream yielding 51200 and then 10 bytes fills the buffer, grows it to 102400
        /// and returns 51210 bytes.
        /// </summary>
        public static byte[] ReadFully(Stream stream, int initialLength)
        {
            if (initialLength < 1)
                initialLength = 51200;

            var buffer = new byte[initialLength];
            var read = 0;

            var chunk = new byte[51200];
            int bytesRead;
            while ((bytesRead = stream.Read(chunk, 0, 51200)) > 0)
            {
                if (read + bytesRead > buffer.Length)
                {
                    var nextchunk = new byte[buffer.Length * 2];
                    Array.Copy(buffer, nextchunk, buffer.Length);
                    buffer = nextchunk;
                    Array.Copy(chunk, 0, buffer, read, bytesRead);
                    read += bytesRead;
                }
                else
                {
                    Array.Copy(chunk, 0, buffer, read, bytesRead);
                    read += bytesRead;
                }
            }

            // The working buffer is usually larger than the data, so only the first read bytes are
            // copied out.
            var ret = new byte[read];
            Array.Copy(buffer, ret, read);
            return ret;
        }

        /// <summary>
        /// Each check also runs the checks below it (XL calls X, X calls C, C calls T), so the
        /// nested tries fall through from the richest form and the first that passes names the
        /// result. EPES is returned when even the signature timestamp is missing, without checking
        /// for any EPES element.
        /// </summary>
        public static string StructureValidation(XmlDocument xmlDoc)
        {
            string structure;
            try
            {
                ValidationXLStructure(xmlDoc);
                structure = "XADES-XL";
            }
            catch (Exception)
            {
                try
                {
                    ValidationXStructure(xmlDoc);
                    structure = "XADES-X";
                }
                catch (Exception)
                {
                    try
                    {
                        ValidationCStructure(xmlDoc);
                        structure = "XADES-C";
                    }
                    catch (Exception)
                    {
                        try
                        {
                            ValidationTStructure(xmlDoc);
                            structure = "XADES-T";
                        }
                        catch (Exception)
                        {
                            structure = "XADES-EPES";
                        }
                    }
                }
            }
            return structure;
        }

        /// <summary>
        /// Runs the checks in this order: the issuer must be in the store
        /// (ErrorCertificateNotStored), the issuer key must verify the certificate
        /// (ErrorCertificateVerify), and it must be within its validity period
        /// (ErrorCertificateExpired). Then OCSP is tried. Unknown, revoked and
        /// revoked-after-signing OCSP results are final and rethrown; any other OCSP failure,
        /// including a missing responder address, falls back to ComprobarCRL, whose exceptions
        /// propagate. A normal return means OCSP or the CRL reported the certificate as good.
        /// </summary>
        public static void ValidarCertificado(X509Certificate2 certificado, XmlDocument xmlDoc)
        {
            var usuarioCertificate = ReadCertificate(certificado);

            X509Certificate2 certificadoIssuer;
            try
            {
                certificadoIssuer = BuscarCertificado(certificado);
            }
            catch (Exception e)
            {
                throw e;
            }


            if (certificadoIssuer == null)
                throw new Exception(Consts.ErrorCertificateNotStored);

            var issuer = ReadCertificate(certificadoIssuer);

            try
            {
                usuarioCertificate.Verify(issuer.GetPublicKey());
            }
            catch (Exception)
            {
                throw new Exception(Consts.ErrorCertificateVerify);
            }


            if (!comprobarFecha(certificado))
                throw new Exception(Consts.ErrorCertificateExpired);

            try
            {
                ComprobarOSCP(certificado, certificadoIssuer, xmlDoc);
            }
            catch (Exception e)
            {
                // These three messages are verdicts from the responder; anything else means OCSP
                // could not decide, so CRLs are consulted.
                if (!e.Message.Equals(Consts.ErrorUnknownCertificate) &&
                    !e.Message.Equals(Consts.ErrorCertificateRevoked) &&
                    !e.Message.Equals(Consts.WarningSignatureValidCertificateRevoked))
                    try
                    {
                        ComprobarCRL(certificado, xmlDoc);
                    }
                    catch (Exception ex)
                    {
                        throw ex;
                    }
                else
                    throw e;
            }
        }

        /// <summary>
        /// XADES-C needs the T elements plus CompleteCertificateRefs and CompleteRevocationRefs,
        /// each looked up unprefixed and then with "xades:".
        /// </summary>
        private static void ValidationCStructure(XmlDocument xmlDocument)
        {
            ValidationTStructure(xmlDocument);
            var completeCertificateRefsNode =
                (XmlElement) xmlDocument.DocumentElement.GetElementsByTagName(Consts.CompleteCertificateRefs)
                    .Item(0);

            if (completeCertificateRefsNode == null)
                completeCertificateRefsNode =
                    (XmlElement)
                    xmlDocument.DocumentElement.GetElementsByTagName("xades:" + Consts.CompleteCertificateRefs).Item(0);

            if (completeCertificateRefsNode == null)
                throw new Exception(Consts.NodeCompleteCertificateRefsNotExist);

            var completeRevocationRefsNode =
                (XmlElement) xmlDocument.DocumentElement.GetElementsByTagName(Consts.CompleteRevocationRefs).Item(0);

            if (completeRevocationRefsNode == null)
                completeRevocationRefsNode =
                    (XmlElement) xmlDocument.DocumentElement.GetElementsByTagName("xades:" +
                                                                                  Consts.CompleteRevocationRefs).Item(0);

            if (completeRevocationRefsNode == null)
                throw new Exception(Consts.NodeCompleteRevocationRefsNotExist);
        }

        /// <summary>
        /// XADES-T needs only a SignatureTimeStamp element, unprefixed or "xades:"-prefixed.
        /// </summary>
        private static void ValidationTStructure(XmlDocument xmlDocument)
        {
            var signatureTimeStampNode =
                (XmlElement) xmlDocument.DocumentElement.GetElementsByTagName(Consts.SignatureTimeStamp).Item(0);

            if (signatureTimeStampNode == null)
                signatureTimeStampNode =
                    (XmlElement) xmlDocument.DocumentElement.GetElementsByTagName("xades:" + Consts.SignatureTimeStamp)
                        .Item(0);

            if (signatureTimeStampNode == null)
                throw new Exception(Consts.NodeSignatureTimeStampNotExist);
        }

        /// <summary>
        /// XADES-XL needs everything X needs plus CertificateValues and RevocationValues.
        /// </summary>
        private static void ValidationXLStructure(XmlDocument xmlDocument)
        {
            ValidationXStructure(xmlDocument);

            var certificateValuesNode =
                (XmlElement) xmlDocument.DocumentElement.GetElementsByTagName(Consts.CertificateValues).Item(0);

            if (certificateValuesNode == null)
                certificateValuesNode =
                    (XmlElement) xmlDocument.DocumentElement.GetElementsByTagName("xades:" + Consts.CertificateValues)
                        .Item(0);

            if (certificateValuesNode == null)
                throw new Exception(Consts.NodeCertificateValuesNotExist);

            var revocationValuesNode =
                (XmlElement) xmlDocument.DocumentElement.GetElementsByTagName(Consts.RevocationValues).Item(0);

            if (revocationValuesNode == null)
                revocationValuesNode =
                    (XmlElement) xmlDocument.DocumentElement.GetElementsByTagName("xades:" + Consts.RevocationValues)
                        .Item(0);

            if (revocationValuesNode == null)
                throw new Exception(Consts.NodeRevocationValuesNotExist);
        }

        /// <summary>
        /// XADES-X needs the C elements plus either SigAndRefsTimeStamp or RefsOnlyTimeStamp.
        /// </summary>
        private static void ValidationXStructure(XmlDocument xmlDocument)
        {
            ValidationCStructure(xmlDocument);

            var SigAndRefsTimeStampNode =
                (XmlElement) xmlDocument.DocumentElement.GetElementsByTagName(Consts.SigAndRefsTimeStamp).Item(0);

            if (SigAndRefsTimeStampNode == null)
                SigAndRefsTimeStampNode =
                    (XmlElement) xmlDocument.DocumentElement.GetElementsByTagName("xades:" + Consts.SigAndRefsTimeStamp)
                        .Item(0);

            // RefsOnlyTimeStamp is accepted in place of SigAndRefsTimeStamp; when both are
            // missing, the same NodeSigAndRefsTimeStampNotExist error is thrown.
            if (SigAndRefsTimeStampNode == null)
            {
                SigAndRefsTimeStampNode =
                    (XmlElement) xmlDocument.DocumentElement.GetElementsByTagName(Consts.RefsOnlyTimeStamp).Item(0);

                if (SigAndRefsTimeStampNode == null)
                    SigAndRefsTimeStampNode =
                        (XmlElement) xmlDocument.DocumentElement.GetElementsByTagName("xades:" +
                                                                                      Consts.RefsOnlyTimeStamp).Item(0);

                if (SigAndRefsTimeStampNode == null)
                    throw new Exception(Consts.NodeSigAndRefsTimeStampNotExist);
            }
        }
    }
}
