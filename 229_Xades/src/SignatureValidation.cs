/*
 * Validates a XAdES signature in two stages, both run from the constructor, and reports every
 * failure by throwing an exception. First the XML signature is checked with SignedXml, and the
 * first embedded X509Certificate is passed to Utils.ValidarCertificado. Utils.StructureValidation
 * then names the signature form, and the matching level routine runs. The level routines nest: XL
 * calls X, X calls C and C calls T, so each higher form also gets the lower checks. The list
 * fields are created inside XadesCValidation and XadesXLValidation and filled during the checks,
 * so methods that read them depend on those routines having run first.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Xml;
using System.Security.Cryptography.Xml;
using System.Security.Cryptography.X509Certificates;
using Org.BouncyCastle.Ocsp;
using Org.BouncyCastle.Tsp;
using Org.BouncyCastle.X509;
using Org.BouncyCastle.X509.Store;
using Org.BouncyCastle.Cms;
using Org.BouncyCastle.Asn1.X509;

namespace Xades{
    internal class SignatureValidation{
        /// <summary>
        /// Issuer certificates found by Utils.BuscarCertificado while walking from the signer up to
        /// a self-signed root; the signer itself is never added.
        /// </summary>
        private List<X509Certificate2> listaCertificados;
        /// <summary>
        /// The signer certificate, when present, followed by each certificate in CertificateValues
        /// in document order; the revocation checks search this list.
        /// </summary>
        private List<X509Certificate2> listaCertificateValues;

        /// <summary>
        /// CRLs and OCSP responses decoded from RevocationValues; these lists and
        /// listaCertificateValues are created fresh in XadesXLValidation.
        /// </summary>
        private List<X509Crl> listaCRLRevocationValues;
        private List<OcspResp> listaOCSPRevocationValues;

        /// <summary>
        /// Leaves every list null, so ValidarCompleteCertificateRefs cannot be used on an instance
        /// built this way.
        /// </summary>
        public SignatureValidation(){ }
        //Creamos un documento xml de la firma...
        public SignatureValidation(XmlDocument xmlDocument, bool detached){
            try{
                this.CheckSignatureAndCertificate(xmlDocument,detached);
            } catch (Exception ex){
                throw ex;
            }
            #region "Min.Level.XAdES"
            ///Una vez ya comprobado que está todo correcto con la esctructura de la 
            ///firma  lo que vamos a hacer, es comprobar el nivel de validación de la misma...
            ///Para comprobar que nivel de validación tenmos, invocaremos una función "Utils.StructureValidation" 
            ///que nos devuelve un un string en concreto y así obtener el nivel de validación 
            String strValidation = Utils.StructureValidation(xmlDocument);
            // A null or unrecognised level string skips all level checks and leaves only the
            // signature and certificate validation above; the comparisons are exact and
            // case-sensitive.
            if (strValidation != null){
                if (strValidation.Equals("XADES-XL"))
                {
                    try
                    {
                        this.XadesXLValidation(xmlDocument);
                    }
                    catch (Exception ex) { throw ex; }
                }
                else if (strValidation.Equals("XADES-X"))
                {
                    try
                    {
                        this.XadesXValidation(xmlDocument);
                    }
                    catch (Exception ex) { throw ex; }
                }
                else if (strValidation.Equals("XADES-C"))
                {
                    try
                    {
                        this.XadesCValidation(xmlDocument);
                    }
                    catch (Exception ex) { throw ex; }
                }
                else if (strValidation.Equals("XADES-T"))
                {
                    try
                    {
                        this.XadesTValidation(xmlDocument);
                    }
                    catch (Exception ex) { throw ex; }
                }
            }
            #endregion
        }

        #region "CheckSignAndCertificate" 
        /// <summary>
        /// When detached is false, the document element itself is loaded as the Signature.
        /// Otherwise the first Signature element inside it is used, with a retry under the ds:
        /// prefix when nothing is found. SignedXml is built over the whole document so that
        /// references resolve against it, and the parameterless CheckSignature verifies with the
        /// key taken from the signature's KeyInfo.
        /// </summary>
        public void CheckSignatureAndCertificate(XmlDocument xmlDocument,bool detached){
            //En primer lugar comprobamos la firma del documento...
            XmlElement element;
            if (detached == false)
            {
                element = xmlDocument.DocumentElement;
            }
            else
            {
                element = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName(Consts.Signature).Item(0);
            }
            if (element == null)
            {
                element = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName("ds:" + Consts.Signature).Item(0);
            }
            if (element == null)
            {
                throw new Exception(Consts.ErrorSignNotExist);
            }
            SignedXml signedXml = new SignedXml(xmlDocument);
            // Any failure while loading the element is reported as MalformedSignatureElement, and
            // the original exception is dropped.
            try {
                signedXml.LoadXml(element);
            } catch (Exception ex) {
                throw new Exception("MalformedSignatureElement");
            }
            if (!signedXml.CheckSignature())
            {
                throw new Exception(Consts.ErrorCheckSignature);
            }
            //Una vez que ya la firma está OK, ahora comprobamos que el certificado...
            XmlElement element2 = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName(Consts.X509Certificate).Item(0);
            if (element2 == null)
            {
                element2 = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName("ds:" + Consts.X509Certificate).Item(0);
            }
            if (element2 == null) {
                throw new Exception(Consts.NodeX509CertificateNotExist);
            }
            // Only the first X509Certificate in the document is validated, and its FirstChild must
            // be the Base64 text; the decoded certificate goes to Utils.ValidarCertificado
            // together with the document.
            string certificado = element2.FirstChild.Value;
            try
            {
                byte[] byteCert = Convert.FromBase64String(certificado);
                X509CertificateParser cer = new X509CertificateParser();
                X509Certificate2 x509 = new X509Certificate2(byteCert);
                Utils.ValidarCertificado(x509, xmlDocument);
            }
            catch(Exception ex) { throw ex; }
        }
        #endregion

        #region "CertificateValues"
        /// <summary>
        /// Fills listaCertificateValues and checks that it forms an issuer chain. Every failure
        /// inside the chain step is reported as ErrorCertificateValues, whatever its original
        /// cause. A missing CertificateValues element gives NodeCertificateValuesNotExist instead.
        /// </summary>
        private void ComprobarCertificatesValue(XmlDocument xmlDocument){
            //Cogemos el node del certificado dentro de la firma...
            XmlElement certificateNode = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName(Consts.X509Certificate).Item(0);
            if (certificateNode == null){
                certificateNode = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName("ds:" + Consts.X509Certificate).Item(0);
            }
            if (certificateNode != null)
            {
                //y en la siguiente línea sacamos uno a uno los certificados que se encuentran en la lista...
                try{
                    listaCertificateValues.Add(new X509Certificate2(Convert.FromBase64String(certificateNode.FirstChild.Value)));
                }
                catch (Exception ex){
                    throw new Exception(Consts.CertificateNotValid);
                }
            }
            //Cogemos el nodo del CertificateValues dentro del Unsigned del xml...
            XmlElement certificateValuesElement = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName(Consts.CertificateValues).Item(0);
            if (certificateValuesElement == null){
                certificateValuesElement = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName("xades:" + Consts.CertificateValues).Item(0);
            }
            if (certificateValuesElement != null){
                try {
                    string certificado = string.Empty;
                    // Every child node is decoded as a certificate, so CertificateValues is
                    // expected to contain only certificate elements; any other child ends in
                    // ErrorCertificateValues.
                    for (int i = 0; i < certificateValuesElement.ChildNodes.Count; i++)
                    {
                        certificado = certificateValuesElement.ChildNodes.Item(i).InnerText;
                        listaCertificateValues.Add(new X509Certificate2(Convert.FromBase64String(certificado)));
                    }
                    int index = 0;
                    bool encontrado = true;
                    int cont = 1;
                    // Starting at index 0, the loop follows Issuer to Subject until it reaches a
                    // certificate whose Issuer equals its Subject. Each pass scans from index 1
                    // and moves index to a certificate whose Subject matches the current Issuer; a
                    // pass with no match rejects the chain. Example: [signer, root, intermediate]
                    // moves from 0 to 2 (the intermediate), then from 2 to 1 (the root), where the
                    // loop stops.
                    while (encontrado && (listaCertificateValues.ElementAt(index).Issuer.Equals(listaCertificateValues.ElementAt(index).Subject)) == false)
                    {
                        encontrado = false;
                        for (int i = 1; i < listaCertificateValues.Count; i++)
                        {
                            if (listaCertificateValues.ElementAt(index).Issuer.Equals(listaCertificateValues.ElementAt(i).Subject))
                            {
                                encontrado = true;
                                index = i;
                                cont++;
                            }
                        }
                    }
                    if (!encontrado)
                    {
                        throw new Exception(Consts.ErrorCertificateValues);
                    }
                }
                catch (Exception ex)
                {
                    throw new Exception(Consts.ErrorCertificateValues);
                }
            }
            else{
                throw new Exception(Consts.NodeCertificateValuesNotExist);
            }
        }
        #endregion

        #region "Revocation"
        /// <summary>
        /// Decodes RevocationValues into the OCSP and CRL lists and checks them against
        /// listaCertificateValues, which must already be filled. Every failure raised inside the
        /// try, including a revoked certificate or a date error, reaches the caller as
        /// ErrorRevocaionsRefs; only a missing RevocationValues element gives
        /// NodeRevocationValuesNotExist.
        /// </summary>
        private void ComprobarRevocationValues(XmlDocument xmlDocument){
            //Buscamos el nodo "RevocationValues" que se encuentra dentro de la firma...
            XmlElement revocationElement = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName(Consts.RevocationValues).Item(0);
            if (revocationElement == null){
                revocationElement = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName("xades:" + Consts.RevocationValues).Item(0);
            }
            if (revocationElement != null) {
                try {
                    // A RevocationValues element with no children is rejected through the catch
                    // below.
                    if (revocationElement.ChildNodes.Count < 1)
                    {
                        throw new Exception();
                    }
                    //Obtenemos todos los nodos que tengan el OCSP o el CRL...
                    //Lo primero que hacemos es recorrernos todos y comprobar que tipo de revocación es...
                    String revocationValue = string.Empty;
                    for (int i = 0; i < revocationElement.ChildNodes.Count; i++)
                    {
                        // A child named OCSPValues, with or without the xades: prefix, is read as
                        // OCSP responses; every other child, whatever its name, is read as a set
                        // of CRLs.
                        if (revocationElement.ChildNodes.Item(i).Name.Equals(Consts.OCSPValues) || revocationElement.ChildNodes.Item(i).Name.Equals("xades:" + Consts.OCSPValues)) {
                            for (int j = 0; j < revocationElement.ChildNodes.Item(i).ChildNodes.Count; j++){
                                //Obtenemos el valor dentro del OCSPValues...
                                revocationValue = revocationElement.ChildNodes.Item(i).ChildNodes.Item(j).InnerText;
                                listaOCSPRevocationValues.Add(new OcspResp(Convert.FromBase64String(revocationValue)));
                            }
                        } else {
                            //En cambio si el valor es CRL, tenemos que obtenervlo de forma diferente
                            X509CrlParser crlParser = new X509CrlParser();
                            X509Crl x509Crl = null;
                            
                            for (int j = 0; j < revocationElement.ChildNodes.Item(i).ChildNodes.Count; j++){
                                //Obtenemos el valor dentro del xml...
                                revocationValue = revocationElement.ChildNodes.Item(i).ChildNodes.Item(j).InnerText;
                                x509Crl = crlParser.ReadCrl(Convert.FromBase64String(revocationValue));
                                listaCRLRevocationValues.Add(x509Crl);
                            }
                        }
                    }
                    //Una vez almacenados todos los datos en sus respectivas listas, tenemos que comprobar
                    //1ro que cada OCSPResp tiene que tener su certificado correspondiente
                    //2do Que el ProducedAt de cada OCSPResp tiene que ser mayor a la fecha del TSP
                    bool comprobado = false;
                    // Each OCSP response must verify against some listed certificate and must not
                    // report RevokedStatus for any entry. When the first certificate embedded in
                    // the response shares its Issuer with a listed certificate, the response must
                    // also have been produced no earlier than the time-stamp time. GetCerts()[0]
                    // requires the response to embed at least one certificate.
                    for (int i = 0; i < listaOCSPRevocationValues.Count; i++){
                        BasicOcspResp bor = (BasicOcspResp)listaOCSPRevocationValues.ElementAt(i).GetResponseObject();
                        X509Certificate2 cert = new X509Certificate2(bor.GetCerts()[0].GetEncoded());
                        if (!listaCertificateValues.Any(c => Utils.VerificarFirmaOCSP(bor, Utils.ReadCertificate(c)))) {
                            throw new Exception(Consts.ErrorRevocaionsRefs);
                        }
                        foreach (SingleResp singleResp in bor.Responses) {
                            if (singleResp.GetCertStatus() is RevokedStatus) {
                                throw new Exception(Consts.CertificateNotValid);
                            }
                        }
                        for (int j = 0; j < listaCertificateValues.Count; j++) {
                            if (listaCertificateValues.ElementAt(j).Issuer.Equals(cert.Issuer)) {
                                // Both times pass through a yyyy-MM-ddTHH:mm:ss string, so
                                // fractions of a second are dropped. Example: with a time stamp at
                                // 10:00:00, a response produced at 09:59:59 is rejected and one
                                // produced at 10:00:00 is accepted. With no EncapsulatedTimeStamp,
                                // obtenerFechaTSP returns an empty string that Convert.ToDateTime
                                // cannot parse, so control goes to the catch.
                                DateTime dtOCSP = Convert.ToDateTime(bor.ProducedAt.ToString("yyyy-MM-ddTHH:mm:ss"));
                                DateTime dtTSP = Convert.ToDateTime(this.obtenerFechaTSP(xmlDocument));
                                if (dtOCSP < dtTSP)
                                {
                                    throw new Exception(Consts.ErrorOCSPDate);
                                }
                                // The flag records that an OCSP response passed the date check for
                                // a listed issuer; if no response did, the CRL date check below
                                // decides.
                                comprobado = true;
                                break;
                            }
                        }
                    }
                    X509CertificateParser crlCertParser = new X509CertificateParser();
                    // Every CRL must be signed by a listed certificate whose Subject equals the
                    // CRL issuer, and Verify throws on a bad signature. A listed certificate that
                    // was issued by the CRL issuer and appears in that CRL counts as revoked. This
                    // runs whether or not an OCSP response matched.
                    foreach (X509Crl crlRev in listaCRLRevocationValues){
                        bool firmaCrlComprobada = false;
                        foreach (X509Certificate2 certRev in listaCertificateValues){
                            Org.BouncyCastle.X509.X509Certificate bcCert = crlCertParser.ReadCertificate(certRev.Export(X509ContentType.Cert));
                            if (bcCert.IssuerDN.Equivalent(crlRev.IssuerDN) && crlRev.IsRevoked(bcCert)){
                                throw new Exception(Consts.CertificateNotValid);
                            }
                            if (bcCert.SubjectDN.Equivalent(crlRev.IssuerDN)){
                                crlRev.Verify(bcCert.GetPublicKey());
                                firmaCrlComprobada = true;
                            }
                        }
                        if (!firmaCrlComprobada){
                            throw new Exception(Consts.ErrorRevocaionsRefs);
                        }
                    }
                    // In the fallback, each CRL whose issuer string equals the Issuer of some
                    // listed certificate must have a NextUpdate no earlier than the time-stamp
                    // time.
                    if (comprobado == false){
                        for (int i = 0; i < listaCRLRevocationValues.Count; i++){
                            for (int j = 0; j < listaCertificateValues.Count; j++){
                                X509CertificateParser certParser = new X509CertificateParser();
                                if (certParser.ReadCertificate(listaCertificateValues.ElementAt(j).Export(X509ContentType.Cert)).IssuerDN.ToString().Equals(listaCRLRevocationValues.ElementAt(i).IssuerDN.ToString())){
                                    DateTime dtNextCRL = Convert.ToDateTime(this.obtenerFechaTSP(xmlDocument));
                                    if (listaCRLRevocationValues.ElementAt(i).NextUpdate.Value < dtNextCRL) {
                                        throw new Exception(Consts.ErrorNextUpdateCRL);
                                    }
                                    comprobado = true;
                                    break;
                                }
                            }
                        }
                    }
                    if(comprobado == false)
                        throw new Exception(Consts.ErrorRevocationRefsAndValues);
                } catch (Exception ex) {
                    throw new Exception(Consts.ErrorRevocaionsRefs);
                }
            } else{
                throw new Exception(Consts.NodeRevocationValuesNotExist);
            }
        }

        /// <summary>
        /// Returns the generation time of the first EncapsulatedTimeStamp in document order as
        /// yyyy-MM-ddTHH:mm:ss, or an empty string when there is none; a token that cannot be
        /// decoded raises MalformedEncapsulateTimeStamp.
        /// </summary>
        private String obtenerFechaTSP(XmlDocument xmlDocument)
        {
            XmlElement encapsultedTSP = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName(Consts.EncapsulatedTimeStamp).Item(0);
            if (encapsultedTSP == null){
                encapsultedTSP = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName("xades:" + Consts.EncapsulatedTimeStamp).Item(0);
            }
            string dateTSP;
            if (encapsultedTSP != null) {
                try{
                    TimeStampToken tst = new TimeStampToken(new CmsSignedData(Convert.FromBase64String((encapsultedTSP.InnerText))));
                    dateTSP = tst.TimeStampInfo.GenTime.ToString("yyyy-MM-ddTHH:mm:ss");
                }catch(Exception ex) {
                    throw new Exception(Consts.MalformedEncapsulateTimeStamp);
                }
            } else {
                dateTSP = string.Empty;
            }
            return dateTSP;
        }
        #endregion

        #region "CompleteCertificateRefs"
        /// <summary>
        /// Rebuilds the signer's issuer chain with Utils.BuscarCertificado up to a self-signed
        /// root, then requires each issuer found to be referenced in CertRefs. listaCertificados
        /// must already exist, which XadesCValidation ensures. Example: a signer issued by an
        /// intermediate CA, which a root issued, leaves [intermediate, root], and both must match
        /// an entry. A self-signed signer leaves the list empty and passes.
        /// </summary>
        public void ValidarCompleteCertificateRefs(XmlDocument xmlDoc){
            //Obtnemos en primer lugar el certificado que viene dentro de la firma...
            XmlElement x509Element = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.X509Certificate).Item(0);
            if (x509Element == null){
                x509Element = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("ds:" + Consts.X509Certificate).Item(0);
                if (x509Element == null){
                    throw new Exception(Consts.NodeX509CertificateNotExist);
                }
            }
            X509Certificate2 certificate = new X509Certificate2(Convert.FromBase64String(x509Element.FirstChild.Value));
            // A certificate whose issuer BuscarCertificado cannot resolve stops the walk with
            // CertificateIsNotTrust.
            while (!certificate.Issuer.Equals(certificate.Subject)) {
                //Buscamos el certificados desde el cert actual hasta el raíz
                certificate = Utils.BuscarCertificado(certificate);
                //si el certificado no se puede encontrar, el certificado no es de confianza...
                if (certificate == null){
                    throw new Exception(Consts.CertificateIsNotTrust);
                }
                //Si no es nulo, añadimos a una lista que almacenará los certificados...
                this.listaCertificados.Add(certificate);
            }
            //Buscamos el nodo "CertRefs" que se encuentra dentro del "Unsigned" de la firma del documento...
            XmlElement certGeneradoElements = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.CertRefs).Item(0);
            if (certGeneradoElements == null){
                certGeneradoElements = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.CertRefs).Item(0);
            }
            if (certGeneradoElements == null){
                throw new Exception(Consts.NodeCertRefsNotExist);
            }
            //Si el nodo no es nulo, tenemos que comprobar los certificados que se encuentran en la lista...
            Org.BouncyCastle.X509.X509Certificate x509cert = null;
            for (int i = 0; i < listaCertificados.Count; i++){
                x509cert = Utils.ReadCertificate(this.listaCertificados[i]);
                string issuerName = string.Empty;
                //Obtenemos el DN del certificado...
                try{
                    // The issuer DN is written with RFC 2253 symbols and passed through
                    // Utils.obtenerIssuerName, so the CertRefs entries must use the same text form
                    // for the comparison to succeed.
                    issuerName = Utils.obtenerIssuerName(x509cert.IssuerDN.ToString(false, X509Name.RFC2253Symbols));
                }catch(Exception ex){
                    throw new Exception(Consts.DNNotValid);
                }
                int j = 0;
                bool encontrado = false;
                //Compparamos el DN del certificado con los DN que se encuentran dentro del nodo CertRefs
                //Para esto, hay que recorrerse toda la lista
                while (j < certGeneradoElements.ChildNodes.Count && !encontrado){
                    //Obtenemos el DN que esta dentro del nodo CertRefs, y comprobamos con el que viene dentro del certificado...
                    if (issuerName.Equals(certGeneradoElements.ChildNodes[j].ChildNodes[1].ChildNodes[0].InnerText) && x509cert.SerialNumber.ToString().Equals(certGeneradoElements.ChildNodes[j].ChildNodes[1].ChildNodes[1].InnerText)){
                        encontrado = true;
                    } else {
                        j++;
                    }
                }
                if (!encontrado)
                {
                    throw new Exception(Consts.ErrorCompleteCertificateRefs);
                }
            }
        }
        #endregion

        public void ValidarCompleteRevocationRefs(XmlDocument xmlDoc){
        }

        /// <summary>
        /// ComprobarCertificatesValue has to run first, because ComprobarRevocationValues searches
        /// the list it fills.
        /// </summary>
        private void ValidarRevocationValues(XmlDocument xmlDoc){
            try{
                this.ComprobarCertificatesValue(xmlDoc);
                this.ComprobarRevocationValues(xmlDoc);
            } catch (Exception ex) {
                throw ex;
            }
        }

        #region "ValidarSigAndRefsTimeStamp"
        /// <summary>
        /// Decodes the content of SigAndRefsTimeStamp as a CMS time-stamp token and rejects it
        /// unless its generation time is before the current UTC time. InnerText works here because
        /// the CanonicalizationMethod child holds only an attribute, which leaves the
        /// EncapsulatedTimeStamp Base64 as the element's whole text.
        /// </summary>
        private void ValidarSigAndRefsTimeStamp(XmlDocument xmlDoc){
            DateTime timeStampTime = DateTime.Now;
            //Obtenemos el nodo "SigAndRefsTimeStamp"...
            XmlElement sigandrefsNode = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.SigAndRefsTimeStamp).Item(0);
            if (sigandrefsNode == null){
                sigandrefsNode = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.SigAndRefsTimeStamp).Item(0);
            }
            if (sigandrefsNode == null) {
                throw new Exception(Consts.NodeSigAndRefsTimeStampNotExist);
            }
            try {
                TimeStampToken tsts = new TimeStampToken(new CmsSignedData(Convert.FromBase64String(sigandrefsNode.InnerText)));
                timeStampTime = tsts.TimeStampInfo.GenTime;
            } catch (Exception ex) {
                throw new Exception(Consts.MalformedTimeStampSARTS);
            }
            // A token stamped at or after the moment of validation fails.
            if (timeStampTime >= DateTime.UtcNow) {
                throw new Exception(Consts.TimeStampSARTSNotValid);
            }
        }
        #endregion

        #region "ValidarTimeStamp"
        /// <summary>
        /// Runs the same check as ValidarSigAndRefsTimeStamp on the first SignatureTimeStamp
        /// element, whose InnerText must reduce to the token's Base64 text.
        /// </summary>
        private void ValidarTimeStamp(XmlDocument xmlDoc){
            DateTime timeStampTime = DateTime.Now;
            //Obtenemos el nodo "SignatureTimeStamp" que se encuentra dentro de la firma...
            XmlElement signatureTimeStampNode = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName(Consts.SignatureTimeStamp).Item(0);
            if (signatureTimeStampNode == null){
                signatureTimeStampNode = (XmlElement)xmlDoc.DocumentElement.GetElementsByTagName("xades:" + Consts.SignatureTimeStamp).Item(0);
            }
            if (signatureTimeStampNode == null) {
                throw new Exception(Consts.NodeSignatureTimeStampNotExist);
            }
            try {
                TimeStampToken tsts = new TimeStampToken(new CmsSignedData(Convert.FromBase64String(signatureTimeStampNode.InnerText)));
                timeStampTime = tsts.TimeStampInfo.GenTime;
            } catch (Exception ex) {
                throw new Exception(Consts.MalformedTimeStampSTS);
            }
            if (timeStampTime >= DateTime.UtcNow) {
                throw new Exception(Consts.TimeStampSTSNotValid);
            }
        }
        #endregion

        #region "ValidacionesDeNiveles"
        /// <summary>
        /// listaCertificados is recreated before the certificate-reference check fills it, and the
        /// T-level time-stamp check runs first.
        /// </summary>
        private void XadesCValidation(XmlDocument xmlDoc){
            //Tenemos que comprobar que el tiepo del TS no se posterior a la hora actual...
            //Comprobamos que se tienen todos lo certificados necesarios en CompleteCertificateRefs
            listaCertificados = new List<X509Certificate2>();
            this.XadesTValidation(xmlDoc);
            this.ValidarCompleteCertificateRefs(xmlDoc);
            this.ValidarCompleteRevocationRefs(xmlDoc);
        }

        private void XadesTValidation(XmlDocument xmlDoc){
            this.ValidarTimeStamp(xmlDoc);
        }

        /// <summary>
        /// The value lists are recreated so they start empty on each call, and all X-level checks
        /// finish before any revocation values are examined.
        /// </summary>
        private void XadesXLValidation(XmlDocument xmlDoc){
            listaCertificateValues = new List<X509Certificate2>();
            listaCRLRevocationValues = new List<X509Crl>();
            listaOCSPRevocationValues = new List<OcspResp>();
            this.XadesXValidation(xmlDoc);
            this.ValidarRevocationValues(xmlDoc);
        }

        /// <summary>
        /// The X level adds the SigAndRefsTimeStamp check on top of every C-level check.
        /// </summary>
        private void XadesXValidation(XmlDocument xmlDoc){
            this.XadesCValidation(xmlDoc);
            this.ValidarSigAndRefsTimeStamp(xmlDoc);
        }
        #endregion

    }
}
