using System;
using System.Net;
using System.Xml;
using System.Xml.Schema;
using System.Xml.Serialization;
using System.IO;
using System.Security.Cryptography;
using System.Security.Cryptography.Xml;
using System.Security.Cryptography.X509Certificates;

using BcOcsp = Org.BouncyCastle.Ocsp;
using BcTsp = Org.BouncyCastle.Tsp;
using BcCms = Org.BouncyCastle.Cms;
using BcAsn1 = Org.BouncyCastle.Asn1;
using BcX509 = Org.BouncyCastle.X509;

namespace Xades
{
	/// <summary> 
	/// library class for XAdES digital signatures
	/// </summary>
	public class XadesSignature
	{
        /// <summary>
        /// extends an existing signature with XAdES-XL data.
        /// </summary>
        /// <param name="xmlDoc">xml document with the XAdES-T signature.</param>
        private void ExtendSignature(XmlDocument xmlDoc)
        {
            new SignatureXadesXL().ExtendSignature(xmlDoc);
        }
        
        /// <summary>
        /// Retrieves the certificate matching the specified DN.
        /// </summary>
        /// <param name="dn">DN of the certificate</param>
        /// <returns>Certificate (null if no matching Certificate is found)</returns>
        private X509Certificate2 GetCertificadoPorDn(string dn)
        {
            return Utils.BuscarCertificadoPorDN(dn);
        }
        
		/// <summary>
		/// Returns the DN from the certificate received in input
		/// </summary>
		/// <param name="certificate">certificate</param>
		/// <returns>DN of the certificate</returns>
		private string GetDNCertificate(X509Certificate2 certificate)
		{
			if(certificate == null)
			{
				throw new Exception(Consts.ErrorCertificateNull);
			}

			return certificate.Subject;
		}

        /// <summary>
        /// Returns the X509Certificate2 Certificate of the Issuer of the specified certificate.
        /// </summary>
        /// <param name="cert">The certificate</param>
        /// <returns>X509Certificate2</returns>
        public static X509Certificate2 getIssuerX509(X509Certificate2 cert)
        {
            X509Store store = new X509Store(StoreName.CertificateAuthority, StoreLocation.CurrentUser);

            store.Open(OpenFlags.OpenExistingOnly);
            X509Certificate2Collection col =
            store.Certificates.Find(X509FindType.FindBySubjectDistinguishedName, cert.IssuerName.Name, false);
            store.Close();

            if (col.Count <= 0)
            {
                store = new X509Store(StoreName.Root, StoreLocation.CurrentUser);
                store.Open(OpenFlags.OpenExistingOnly);
                col = store.Certificates.Find(X509FindType.FindBySubjectDistinguishedName, cert.IssuerName.Name, false);
                store.Close();

                //si no existe asumo que es el certificado propietario de la clave
                if (col.Count == 0)
                {
                    return null;
                }
            }


            return col[0];
        }
        
	    /// <summary>
	    /// Gets and shows the certificate
	    /// </summary>
	    /// <param name="xmlDocument">xml document signed</param>
	    public void MostrarCertifiacdo(XmlDocument xmlDocument)
	    {
	    	X509Certificate2 certificadoFirma = ObtenerCertificadoDeFirma(xmlDocument);
	    	if(certificadoFirma != null){
		    	X509Certificate2UI.DisplayCertificate(certificadoFirma);  	
	    	}

	    }
        /// <summary>
        /// Retrieves the certificate used to sign.
        /// </summary>
        /// <param name="xmlDocument">Signed XML document.</param>
        /// <returns>X509Certificate2</returns>
        public X509Certificate2 ObtenerCertificadoDeFirma(XmlDocument xmlDocument){
        
        	return Utils.getCertificado(xmlDocument);
        }
        
        /// <summary>
        /// Obtains the certificate issuer data.
        /// </summary>
        /// <param name="xmlDocument">XML document signed</param>
        /// <returns>Issuer's data</returns>
        public string ObtenerDatosEmisor(XmlDocument xmlDocument){ 
        	X509Certificate2 cert = Utils.getCertificado(xmlDocument);
            
            string name = cert.Subject.Substring(cert.Subject.IndexOf("CN"));
            int comma = name.IndexOf(",");
            return name.Substring(0, comma);
        }
        
        /// <summary>
        /// Obtains the certificate owner's data.
        /// </summary>
        /// <param name="xmlDocument">XML document signed</param>
        /// <returns>Owner's data</returns>
        public string ObtenerDatosFirmante(XmlDocument xmlDocument){ 
        	X509Certificate2 cert = Utils.getCertificado(xmlDocument);
            
            string name = cert.Issuer.Substring(cert.Issuer.IndexOf("CN"));
            int comma = name.IndexOf(",");
            return name.Substring(0, comma);
        }
        
        /// <summary>
        /// This method obtains the certificate status.
        /// </summary>
        /// <param name="xmlDocument">Signed XML document.</param>
        /// <returns>string (OK or error message)</returns>
        public string ObtenerEstadoCertificado(XmlDocument xmlDocument) {
        	try {
        		Utils.ValidarCertificado(Utils.getCertificado(xmlDocument),xmlDocument);
        		return Consts.CertificadoOK;
        	}
        	catch (Exception ex) {
        		return ex.Message;
        	}
        }
        
        /// <summary>
        /// The method response with the certificate status
        /// 1. It builds an OCSP request for the signing certificate.
        /// 2. It posts the request to the OCSP responder.
        /// 3. It analyzes the response structure, and responses the status
        /// been:
        /// good, revoked or unknown
        /// </summary>
        /// <param name="xmlDocument">XML document signed</param>
        /// <param name="serviceAddr">It is the address on the OCSP responder</param>
        /// <returns>the certificate status </returns>
        public string obtenerEstadoOCSP(XmlDocument xmlDocument, string serviceAddr) {
            X509Certificate2 x509EF = ObtenerCertificadoDeFirma(xmlDocument);
            BcX509.X509Certificate certEndEntity = Utils.ReadCertificate(getIssuerX509(x509EF));
			BcX509.X509Certificate intermediaryCert = Utils.ReadCertificate(x509EF);
			            
			        	
			string responseStr = "unknown";
			
            /*we create our OCSP request*/
			BcOcsp.CertificateID id = new BcOcsp.CertificateID("1.3.14.3.2.26",certEndEntity,intermediaryCert.SerialNumber);
            BcOcsp.OcspReqGenerator ocspGen = new BcOcsp.OcspReqGenerator();
			ocspGen.AddRequest(id);
			byte[] req = ocspGen.Generate( ).GetEncoded();
			
			//we post this request to the OCSP server and ask for the answer stream
			Uri url = new Uri(serviceAddr);
			HttpWebRequest webReq = (HttpWebRequest)WebRequest.Create(url);
			webReq.ContentType = Consts.APLICACIONOCSPREQUEST;
			webReq.Method = Consts.POST;
			Stream output = webReq.GetRequestStream();
			output.Write(req, 0, req.Length);
		    output.Close();
		    //and read the response ...
		    MemoryStream memStream = new MemoryStream();
			using (Stream input = webReq.GetResponse().GetResponseStream())
			{
			    byte[] buffer = new byte[1024];
			    int readLength = input.Read(buffer,0,buffer.Length);
			    while (readLength > 0)
			    {
			    	memStream.Write(buffer,0,readLength);
			    	readLength = input.Read(buffer,0,buffer.Length);
			    }
			}
		    
		    //...and create the OCSP answer.
		    BcOcsp.OcspResp ocspResponse = new BcOcsp.OcspResp(memStream.ToArray());
			switch(ocspResponse.Status)
			{
				case BcOcsp.OCSPRespGenerator.Successful:
					//Good, analyze the response
			   		BcOcsp.BasicOcspResp r = (BcOcsp.BasicOcspResp)ocspResponse.GetResponseObject();
					if (!VerificarRespuestaOCSP(r, certEndEntity))
					{
						return "The OCSP response signature could not be verified!";
					}
					BcOcsp.SingleResp[] sr = r.Responses;
					BcOcsp.CertificateID foundId = sr[0].GetCertID();
					
					object val = sr[0].GetCertStatus();
					if (val != null)
					{
						if ( val is BcOcsp.RevokedStatus )
						{
							responseStr = "Resp:OK - Certificate: Revoked";
						}
						if ( val is BcOcsp.UnknownStatus )
						{
							responseStr = "Resp:OK - Certificate: Unknown";
						}
						return responseStr;
					}
					else
					{
						// compare Ids
						if ( id.Equals(foundId) )
						{
							return "Resp:OK - Certificate: GOOD";
						}
						else
						{
							return "Resp:OK - Certificate: Different CertificateID !!!";
						}
					}
				case BcOcsp.OCSPRespGenerator.MalformedRequest:
					return "Your request did not fit the RFC 2560 syntax!";
				case BcOcsp.OCSPRespGenerator.InternalError:
					return "An internal error occured in the OCSP Server!";
				case BcOcsp.OCSPRespGenerator.TryLater:
					return "The server was too busy to answer you!";
				case BcOcsp.OCSPRespGenerator.SigRequired:
					return "Your request was not signed!";
				case BcOcsp.OCSPRespGenerator.Unauthorized:
					return "The server could not authenticate you!";
				default:
					return "Unknown OCSPResponse status code!";
			}
        }

        /// <summary>
        /// Checks that the OCSP response is signed by the issuer of the certificate
        /// or by a responder certificate issued by it for OCSP signing.
        /// </summary>
        /// <param name="resp">Basic OCSP response</param>
        /// <param name="issuer">Issuer of the certificate being checked</param>
        /// <returns>true if the response signature is valid</returns>
        private static bool VerificarRespuestaOCSP(BcOcsp.BasicOcspResp resp, BcX509.X509Certificate issuer)
        {
            if (resp.Verify(issuer.GetPublicKey()))
            {
                return true;
            }
            BcX509.X509Certificate[] certs = resp.GetCerts();
            if (certs == null)
            {
                return false;
            }
            foreach (BcX509.X509Certificate responder in certs)
            {
                try
                {
                    responder.Verify(issuer.GetPublicKey());
                    responder.CheckValidity();
                }
                catch (Exception)
                {
                    continue;
                }
                bool ocspSigning = false;
                X509Certificate2 responder2 = new X509Certificate2(responder.GetEncoded());
                foreach (X509Extension ext in responder2.Extensions)
                {
                    X509EnhancedKeyUsageExtension eku = ext as X509EnhancedKeyUsageExtension;
                    if (eku == null)
                    {
                        continue;
                    }
                    foreach (Oid oid in eku.EnhancedKeyUsages)
                    {
                        if (oid.Value == "1.3.6.1.5.5.7.3.9")
                        {
                            ocspSigning = true;
                        }
                    }
                }
                if (ocspSigning && resp.Verify(responder.GetPublicKey()))
                {
                    return true;
                }
            }
            return false;
        }
        
        /// <summary>
        /// Retrieves the date of the timestamp signature.
        /// </summary>
        /// <param name="xmlDocument">xml document signed with esquemaXadesC, esquemaXadesT, esquemaXadesXL</param>
        /// <returns>Date of the TimeStamp</returns>
      	private string obtenerFechaTSP(XmlDocument xmlDocument)
		{

            XmlElement unsignedSignatureProperties = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName(Consts.EncapsulatedTimeStamp).Item(0);
            //if the prefix is null, there maybe prefix:name
		    if (unsignedSignatureProperties == null)
		    {
                unsignedSignatureProperties = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName("xades:" + Consts.EncapsulatedTimeStamp).Item(0);
            }
            
			if(unsignedSignatureProperties != null)
			{
				BcTsp.TimeStampToken tst = new BcTsp.TimeStampToken(new BcCms.CmsSignedData(Convert.FromBase64String(unsignedSignatureProperties.InnerText)));
				DateTime fecha = tst.TimeStampInfo.GenTime;
                return fecha.ToString("yyyy-MM-ddTHH:mm:ss");
			}
			return string.Empty;
		}
		
        /// <summary>
        /// Returns the OCSP URI stored in the certificate
        /// </summary>
        /// <param name="xmlDocument">xml document</param>
        /// <returns>URI from the OCSP server (if exists)</returns>
        public string obtenerOCSP(XmlDocument xmlDocument)
        {
            return Utils.getAIAOCSP(ObtenerCertificadoDeFirma(xmlDocument));
        }
		
        /// <summary>
        /// Retrieves the TimeStamp token for the document.
        /// </summary>
        /// <param name="xmlDocument">xml document</param>
        /// <returns>TimeStamp Token</returns>
		public BcTsp.TimeStampToken obtenerTimeStampToken(XmlDocument xmlDocument)
		{

            XmlElement unsignedSignatureProperties = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName(Consts.EncapsulatedTimeStamp).Item(0);
			
			//if the prefix is null, there maybe prefix:name
			if (unsignedSignatureProperties == null)
		    {
                unsignedSignatureProperties = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName("xades:" + Consts.EncapsulatedTimeStamp).Item(0);
            }
            
			if(unsignedSignatureProperties != null)
			{
				return new BcTsp.TimeStampToken(new BcCms.CmsSignedData(Convert.FromBase64String(unsignedSignatureProperties.InnerText)));
			}
			return null;
		}
		
        /// <summary>
        /// Returns the format given the XAdES document
        /// </summary>
        /// <param name="xmlDocument">xml document</param>
        /// <returns>AdES format (XAdES-C, XAdES-T or XAdES-XL)</returns>
        public string ObtenerTipoFirma(XmlDocument xmlDocument)
        {
            return Utils.StructureValidation(xmlDocument);
		}
		
	    /// <summary>
	    /// Validates the signature on the document.
	    /// </summary>
	    /// <param name="xmlDocument">xml document</param>
        public void OnlySignedValidation(XmlDocument xmlDocument)
        {
            SignedXml signedXml = new SignedXml(xmlDocument);

            XmlElement nodeList = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName(Consts.Signature).Item(0);

            //if nodeList is null, there may be prefix
            if (nodeList == null)
            {
                nodeList = (XmlElement)xmlDocument.DocumentElement.GetElementsByTagName("ds:" + Consts.Signature).Item(0);
            }

            if (nodeList == null)
            {
                throw new Exception(Consts.ErrorSignNotExist);
            }

            signedXml.LoadXml(nodeList);

            if (!signedXml.CheckSignature())
            {
                throw new Exception(Consts.ErrorCheckSignature);
            }

        }
		
        /// <summary>
        /// Stores in the specified file the DN from the certificate specified as input
        /// </summary>
        /// <param name="path">File name</param>
        /// <param name="certificate">Certificate</param>
        private void saveDN(string path, X509Certificate2 certificate)
        {
            StreamWriter writer = new StreamWriter(path);
            try
            {
                writer.Write(certificate.Subject);
            }
            finally
            {
                if (writer != null)
                {
                    writer.Dispose();
                }
            }        
        }
        
        /// <summary>
        /// Stores in the specified file the DN specified as input
        /// </summary>
        /// <param name="path">File name</param>
        /// <param name="dn">DN</param>
        private void saveDN(string path, String dn)
        {
            StreamWriter writer = new StreamWriter(path);
            try
            {
                writer.Write(dn);
            }
            finally
            {
                if (writer != null)
                {
                    writer.Dispose();
                }
            }
        }
		
        /// <summary>
        /// This method selects the certificate.
        /// </summary>
        /// <returns>X509Certificate2 (null if no matching Certificate is found)</returns>
		private X509Certificate2 SelectCertificate()
		{
            X509Certificate2 certificate = Utils.GetCertificate();
			
			if(certificate == null)
			{
				return null;
			}
			else
			{
				return certificate;
			}
		}
		
		/// <summary>
		/// Signs the document with a XAdES-C signature
		/// 1. Performs the normal xml digital signature.
		/// 2. Build de Time stamp.
	    /// 3. Inserts the -C data in the xml.
		/// </summary>
		/// <param name="xmlDoc">xml document to sign</param>
		/// <param name="role"> Role string</param>
		/// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="aplicacion">Application zone(ref)</param>  
		public void XadesC(XmlDocument xmlDoc,string role,string urlTSA, string aplicacion)
		{

		    new SignatureXadesC(xmlDoc, "", role, urlTSA, null, null, false,aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-C signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Build de Time stamp.
        /// 3. Inserts the -C data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="certificado">Certificate to sign with</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesC(XmlDocument xmlDoc,string role,string urlTSA,X509Certificate2 certificado, string aplicacion)
        {

            new SignatureXadesC(xmlDoc, "", role, urlTSA, null, null, false, certificado,aplicacion);
        }

        /// <summary>
        /// Signs the document with a XAdES-C signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Build de Time stamp.
        /// 3. Inserts the -C data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="dnCertificado">Certificate DN</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesC(XmlDocument xmlDoc, string role, string urlTSA, string dnCertificado, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificado);
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesC(xmlDoc, "", role, urlTSA, null, null, false,certificado, aplicacion);
        }
		
        /// <summary>
        /// Signs the document with a XAdES-C signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Build de Time stamp.
        /// 3. Inserts the -C data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="uriCertificate">URI of the file that contains the certificate	</param>
        /// <param name="passwordCertificate">Password for the certificate</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesC(string role, string urlTSA, string uriCertificate, string passwordCertificate, XmlDocument xmlDoc, string aplicacion)
        {

            new SignatureXadesC(xmlDoc, "", role, urlTSA, null, null, false,uriCertificate, passwordCertificate, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-C signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Build de Time stamp.
        /// 3. Inserts the -C data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="user">User to develop a basic authentication</param>
        /// <param name="password">Password to develop a basic authentication</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesC(XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string aplicacion)
        {
            new SignatureXadesC(xmlDoc, "", role, urlTSA, user, password, false,aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-C signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Build de Time stamp.
        /// 3. Inserts the -C data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="user">User to develop a basic authentication</param>
        /// <param name="password">Password to develop a basic authentication</param>
        /// <param name="certificado">Certificate to sign with</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesC(XmlDocument xmlDoc, string role, string urlTSA, string user, string password, X509Certificate2 certificado, string aplicacion)
        {

            new SignatureXadesC(xmlDoc, "", role, urlTSA, user, password, false,certificado, aplicacion);
            
        }
        
        /// <summary>
        /// Signs the document with a XAdES-C signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Build de Time stamp.
        /// 3. Inserts the -C data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="user">User to develop a basic authentication</param>
        /// <param name="password">Password to develop a basic authentication</param>
        /// <param name="dnCertificado">Certificate DN</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesC(XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string dnCertificado, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificado);
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesC(xmlDoc, "", role, urlTSA, user, password, false,certificado, aplicacion);
        }
		
        /// <summary>
        /// Signs the document with a XAdES-C signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Build de Time stamp.
        /// 3. Inserts the -C data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="user">User to develop a basic authentication</param>
        /// <param name="password">Password to develop a basic authentication</param>
        /// <param name="uriCertificate">URI of the file that contains the certificate	</param>
        /// <param name="passwordCertificate">Password for the certificate</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesC(XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string uriCertificate, string passwordCertificate, string aplicacion)
        {
            new SignatureXadesC(xmlDoc, "", role, urlTSA, user, password, false,uriCertificate, passwordCertificate, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-C signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Build de Time stamp.
        /// 3. Inserts the -C data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        public void XadesCDetached(string uriDoc,XmlDocument xmlDoc,string role,string urlTSA, string aplicacion)
        {
            new SignatureXadesC(xmlDoc, uriDoc, role, urlTSA, null, null, true,aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-C signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Build de Time stamp.
        /// 3. Inserts the -C data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="certificado">Certificate to sign with</param>
        public void XadesCDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, X509Certificate2 certificado, string aplicacion)
        {
            new SignatureXadesC(xmlDoc, uriDoc, role, urlTSA, null, null, true, certificado,aplicacion);
        }

        /// <summary>
        /// Signs the document with a Detached XAdES-C signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Build de Time stamp.
        /// 3. Inserts the -C data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="dnCertificado">Certificate DN</param>
        public void XadesCDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string dnCertificado, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificado);
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesC(xmlDoc, uriDoc, role, urlTSA, null, null, true, certificado,aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-C signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Build de Time stamp.
        /// 3. Inserts the -C data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="uriCertificate">The URI of the certificate to sign</param>
        /// <param name="passwordCertificate">Certificate password</param>
        public void XadesCDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string uriCertificate, string passwordCertificate,string aplicacion)
        {
            new SignatureXadesC(xmlDoc, uriDoc, role, urlTSA, null, null, true,uriCertificate, passwordCertificate, aplicacion);
        }
		
        /// <summary>
        /// Signs the document with a Detached XAdES-C signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Build de Time stamp.
        /// 3. Inserts the -C data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="user">Basic authentication user (can be null)</param>
        /// <param name="password">Basic authentication password (can be null)</param>
        public void XadesCDetached(System.Xml.XmlDocument xmlDoc, String uriDoc, String role,String urlTSA, string user, string password, string aplicacion)
        {
            new SignatureXadesC(xmlDoc, uriDoc, role, urlTSA, user, password, true, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-C signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Build de Time stamp.
        /// 3. Inserts the -C data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="user">Basic authentication user (can be null)</param>
        /// <param name="password">Basic authentication password (can be null)</param>
        /// <param name="certificado">Certificate to sign with</param>
        public void XadesCDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string user, string password, X509Certificate2 certificado, string aplicacion)
        {
            new SignatureXadesC(xmlDoc, uriDoc, role, urlTSA, user, password, true, certificado,aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-C signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Build de Time stamp.
        /// 3. Inserts the -C data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="user">Basic authentication user (can be null)</param>
        /// <param name="password">Basic authentication password (can be null)</param>
        /// <param name="dnCertificado">Certificate DN</param>
        public void XadesCDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string dnCertificado, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificado);
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }

            new SignatureXadesC(xmlDoc, uriDoc, role, urlTSA, user, password, true, certificado,aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-C signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Build de Time stamp.
        /// 3. Inserts the -C data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="user">Basic authentication user (can be null)</param>
        /// <param name="password">Basic authentication password (can be null)</param>
        /// <param name="uriCertificate">The URI of the certificate to sign</param>
        /// <param name="passwordCertificate">Certificate password</param>
        public void XadesCDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string uriCertificate, string passwordCertificate, string aplicacion)
        {
            new SignatureXadesC(xmlDoc, uriDoc, role, urlTSA, user, password, true, uriCertificate, passwordCertificate, aplicacion);
        }
		
        /// <summary>
        /// Signs the document with a XAdES-EPES signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Inserts the -EPES data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="aplicaion">the applictaion zone(ref)</param>
        public void XadesEpes(XmlDocument xmlDoc, string role, string aplicaion)
        {

            new SignatureXadesEpes(xmlDoc, "",role, false, aplicaion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-EPES signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Inserts the -EPES data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesEpes(XmlDocument xmlDoc, string role, X509Certificate2 certificado, string aplicacion)
        {
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesEpes(xmlDoc, "",role, false, certificado, aplicacion);
        }

        /// <summary>
        /// Signs the document with a XAdES-EPES signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Inserts the -EPES data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="dnCertificate">DN of the certificate to retrieve</param>
        public void XadesEpes(XmlDocument xmlDoc, string role, string dnCertificate, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificate);
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesEpes(xmlDoc, "",role, false,certificado, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-EPES signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Inserts the -EPES data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="certificado">Certificate to sign with</param>
        /// <param name="entidad">Entity</param>
        /// <param name="politica">Signature policy</param>
        private void XadesEpes(XmlDocument xmlDoc, string role, X509Certificate2 certificado, string entidad, string politica)
        {
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesEpes(xmlDoc, "", role, false, certificado, entidad, politica);
        }

        /// <summary>
        /// Signs the document with a XAdES-EPES signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Inserts the -EPES data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="uriCertificate">URI of the file that contains the certificate	Empty or null to sign with a Windows installed certificate</param>
        /// <param name="passwordCertificate">Password for the certificate</param>
        /// <param name="aplicacion">Application zone</param>
        public void XadesEpes(XmlDocument xmlDoc, string role, string uriCertificate, string passwordCertificate, string aplicacion)
        {
            new SignatureXadesEpes(xmlDoc, "", role, false, uriCertificate, passwordCertificate, aplicacion);
		}
        
        /// <summary>
        /// Signs the document with a Detached XAdES-EPES signature
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesEpesDetached(string uriDoc, XmlDocument xmlDoc, string role, string aplicacion)
        {

            new SignatureXadesEpes(xmlDoc, uriDoc, role,true,aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-EPES signature
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="certificado">Certificate to sign with</param>
        /// <param name="aplicacion">Application zone</param>
        public void XadesEpesDetached(string uriDoc, XmlDocument xmlDoc, string role, X509Certificate2 certificado, string aplicacion)
        {
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesEpes(xmlDoc, uriDoc, role, true, certificado, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-EPES signature
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="dnCertificate">DN of the certificate to retrieve</param>
        /// <param name="aplicacion">Application zone</param>
        public void XadesEpesDetached(string uriDoc, XmlDocument xmlDoc, string role, string dnCertificate, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificate);
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesEpes(xmlDoc, uriDoc, role, true,certificado, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-EPES signature
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="uriCertificate">URI of the file that contains the certificate	Empty or null to sign with a Windows installed certificate</param>
        /// <param name="passwordCerificate">Password for the certificate</param>
        /// <param name="aplicacion">Application zone</param>
        public void XadesEpesDetached(string uriDoc, XmlDocument xmlDoc, string role,string uriCertificate,string passwordCerificate,string aplicacion)
        {

            new SignatureXadesEpes(xmlDoc, uriDoc, role, true, uriCertificate, passwordCerificate,aplicacion);
		}
        
        /// <summary>
        /// Signs the document with a XAdES-T signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -T data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesT(XmlDocument xmlDoc, string role, string urlTSA, string aplicacion)
        {

            new SignatureXadesT(xmlDoc, "", role, urlTSA, null, null,false,aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-T signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -T data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="certificado">Certificate to sign with</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesT(XmlDocument xmlDoc, string role, string urlTSA, X509Certificate2 certificado, string aplicacion)
        {

            new SignatureXadesT(xmlDoc, "", role, urlTSA, null, null, false, certificado, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-T signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -T data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="dnCertificado">Certificate DN</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesT(XmlDocument xmlDoc, string role, string urlTSA, string dnCertificado, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificado);
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesT(xmlDoc, "", role, urlTSA, null, null, false,certificado, aplicacion);
        }
		
        /// <summary>
        /// Signs the document with a XAdES-T signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -T data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="uriCertificate">URI of the file that contains the certificate	</param>
        /// <param name="passwordCertificate">Password for the certificate</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesT(string role, string urlTSA, string uriCertificate, string passwordCertificate, XmlDocument xmlDoc, string aplicacion)
        {

            new SignatureXadesT(xmlDoc, "", role, urlTSA, null, null, false, uriCertificate, passwordCertificate, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-T signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -T data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="user">User to develop a basic authentication</param>
        /// <param name="password">Password to develop a basic authentication</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesT(XmlDocument xmlDoc, string role, string urlTSA, string user, string password,  string aplicacion)
        {

            new SignatureXadesT(xmlDoc, "",role,urlTSA, user, password, false, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-T signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -T data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="user">User to develop a basic authentication</param>
        /// <param name="password">Password to develop a basic authentication</param>
        /// <param name="certificado">Certificate to sign with</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesT(XmlDocument xmlDoc, string role, string urlTSA, string user, string password, X509Certificate2 certificado, string aplicacion)
        {

            new SignatureXadesT(xmlDoc, "",role,urlTSA, user, password, false, certificado, aplicacion);
        }

        /// <summary>
        /// Signs the document with a XAdES-T signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -T data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="user">User to develop a basic authentication</param>
        /// <param name="password">Password to develop a basic authentication</param>
        /// <param name="dnCertificado">Certificate DN</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesT(XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string dnCertificado, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificado);
            if (certificado == null) {
            	throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesT(xmlDoc, "",role,urlTSA, user, password, false,certificado, aplicacion);
        }
		
        /// <summary>
        /// Signs the document with a XAdES-T signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -T data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="user">User to develop a basic authentication</param>
        /// <param name="password">Password to develop a basic authentication</param>
        /// <param name="uriCertificate">URI of the file that contains the certificate	</param>
        /// <param name="passwordCertificate">Password for the certificate</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesT(XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string uriCertificate, string passwordCertificate, string aplicacion)
        {

            new SignatureXadesT(xmlDoc, "", role, urlTSA, user, password, false, uriCertificate, passwordCertificate,aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-T signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -T data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesTDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA,  string aplicacion)
        {

            new SignatureXadesT(xmlDoc, uriDoc,role,urlTSA, null, null, true, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-T signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -T data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="certificado">Certificate to sign with</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesTDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, X509Certificate2 certificado, string aplicacion)
        {

            new SignatureXadesT(xmlDoc, uriDoc,role,urlTSA, null, null, true, certificado, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-T signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -T data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="dnCertificado">Certificate DN</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesTDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string dnCertificado, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificado);
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesT(xmlDoc, uriDoc,role,urlTSA, null, null, true,certificado, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-T signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -T data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="uriCertificate">URI of the file that contains the certificate	</param>
        /// <param name="passwordCertificate">Password for the certificate</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesTDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string uriCertificate, string passwordCertificate,string aplicacion)
        {

            new SignatureXadesT(xmlDoc, uriDoc, role, urlTSA, null, null, true, uriCertificate, passwordCertificate, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-T signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -T data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="user">Basic authentication user (can be null)</param>
        /// <param name="password">Basic authentication password (can be null)</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesTDetached(System.Xml.XmlDocument xmlDoc, String uriDoc, String role, String urlTSA, string user, string password, string aplicacion)
        {
            new SignatureXadesT(xmlDoc, uriDoc,role,urlTSA, user, password,true,aplicacion);
        }

        /// <summary>
        /// Signs the document with a Detached XAdES-T signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -T data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="user">Basic authentication user (can be null)</param>
        /// <param name="password">Basic authentication password (can be null)</param>
        /// <param name="certificado">Certificate to sign with</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesTDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string user, string password, X509Certificate2 certificado, string aplicacion)
        {

            new SignatureXadesT(xmlDoc, uriDoc,role,urlTSA, user, password, true, certificado, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-T signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -T data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="user">Basic authentication user (can be null)</param>
        /// <param name="password">Basic authentication password (can be null)</param>
        /// <param name="dnCertificado">Certificate DN</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesTDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string dnCertificado, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificado);
            if (certificado == null) {
            	throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesT(xmlDoc, uriDoc,role,urlTSA, user, password, true, certificado, aplicacion);
        }
		
        /// <summary>
        /// Signs the document with a Detached XAdES-T signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -T data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="user">Basic authentication user (can be null)</param>
        /// <param name="password">Basic authentication password (can be null)</param>
        /// <param name="uriCertificate">URI of the file that contains the certificate	</param>
        /// <param name="passwordCertificate">Password for the certificate</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesTDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string uriCertificate, string passwordCertificate, string aplicacion)
        {

            new SignatureXadesT(xmlDoc, uriDoc,role,urlTSA, user, password, true, uriCertificate, passwordCertificate,aplicacion);
        }

        /// <summary> 
        /// Validates the signature on the document.
        /// </summary>
        /// <param name="xmlDoc">The signed document</param>
        /// <param name="detached">Indicates if the signature is detached.</param>
        public void XadesValidation(XmlDocument xmlDoc, bool detached)
        {

            new SignatureValidation(xmlDoc, detached);

        }

        /// <summary>
        /// Signs the document with a XAdES-X signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -X data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesX(XmlDocument xmlDoc, string role, string urlTSA, string aplicacion)
        {

            new SignatureXadesX(xmlDoc, "", role, urlTSA, null, null, false, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-X signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -X data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="certificado">Certificate to sign with</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesX(XmlDocument xmlDoc, string role, string urlTSA, X509Certificate2 certificado, string aplicacion)
        {

            new SignatureXadesX(xmlDoc, "", role, urlTSA, null, null, false, certificado, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-X signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -X data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="dnCertificado">Certificate DN</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesX(XmlDocument xmlDoc, string role, string urlTSA, string dnCertificado, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificado);
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesX(xmlDoc, "",role,urlTSA, null, null, false, certificado, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-X signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -X data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="uriCertificate">URI of the file that contains the certificate	</param>
        /// <param name="passwordCertificate">Password for the certificate</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesX(string role, string urlTSA, string uriCertificate, string passwordCertificate, XmlDocument xmlDoc, string aplicacion)
        {
            new SignatureXadesX(xmlDoc, "", role, urlTSA, null, null, false, uriCertificate, passwordCertificate, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-X signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -X data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="user">User to develop a basic authentication</param>
        /// <param name="password">Password to develop a basic authentication</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesX(XmlDocument xmlDoc, string role, string urlTSA, string user, string password,  string aplicacion)
        {

            new SignatureXadesX(xmlDoc, "",role,urlTSA, user, password, false, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-X signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -X data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="user">User to develop a basic authentication</param>
        /// <param name="password">Password to develop a basic authentication</param>
        /// <param name="certificado">Certificate to sign with</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesX(XmlDocument xmlDoc, string role, string urlTSA, string user, string password, X509Certificate2 certificado, string aplicacion)
        {

            new SignatureXadesX(xmlDoc, "",role,urlTSA, user, password, false, certificado, aplicacion);
        }

        /// <summary>
        /// Signs the document with a XAdES-X signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -X data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="user">User to develop a basic authentication</param>
        /// <param name="password">Password to develop a basic authentication</param>
        /// <param name="dnCertificado">Certificate DN</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesX(XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string dnCertificado, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificado);
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesX(xmlDoc, "",role,urlTSA, user, password, false, certificado,aplicacion);
        }
		
        /// <summary>
        /// Signs the document with a XAdES-X signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -X data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="user">User to develop a basic authentication</param>
        /// <param name="password">Password to develop a basic authentication</param>
        /// <param name="uriCertificate">URI of the file that contains the certificate	</param>
        /// <param name="passwordCertificate">Password for the certificate</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesX(XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string uriCertificate, string passwordCertificate, string aplicacion)
        {
            new SignatureXadesX(xmlDoc, "", role, urlTSA, user, password, false, uriCertificate, passwordCertificate,aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-X signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -X data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA,  string aplicacion)
        {

            new SignatureXadesX(xmlDoc, uriDoc,role,urlTSA, null, null, true, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-X signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -X data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="certificado">Certificate to sign with</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, X509Certificate2 certificado, string aplicacion)
        {

            new SignatureXadesX(xmlDoc, uriDoc,role,urlTSA, null, null, true, certificado, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-X signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -X data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="dnCertificado">Certificate DN</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string dnCertificado, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificado);
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesX(xmlDoc, uriDoc,role,urlTSA, null, null, true, certificado,aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-X signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -X data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="uriCertificate">URI of the file that contains the certificate	</param>
        /// <param name="passwordCertificate">Password for the certificate</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string uriCertificate, string passwordCertificate,string aplicacion)
        {

            new SignatureXadesX(xmlDoc, uriDoc, role, urlTSA, null, null, true, uriCertificate, passwordCertificate, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-X signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -X data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="user">Basic authentication user (can be null)</param>
        /// <param name="password">Basic authentication password (can be null)</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXDetached(System.Xml.XmlDocument xmlDoc, String uriDoc, String role, String urlTSA, string user, string password, string aplicacion)
        {
            new SignatureXadesX(xmlDoc, uriDoc,role,urlTSA, user, password,true,aplicacion);
        }

        /// <summary>
        /// Signs the document with a Detached XAdES-X signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -X data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="user">Basic authentication user (can be null)</param>
        /// <param name="password">Basic authentication password (can be null)</param>
        /// <param name="certificado">Certificate to sign with</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string user, string password, X509Certificate2 certificado, string aplicacion)
        {

            new SignatureXadesX(xmlDoc, uriDoc,role,urlTSA, user, password, true, certificado,aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-X signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -X data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="user">Basic authentication user (can be null)</param>
        /// <param name="password">Basic authentication password (can be null)</param>
        /// <param name="dnCertificado">Certificate DN</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string dnCertificado, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificado);
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesX(xmlDoc, uriDoc,role,urlTSA, user, password, true,certificado, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-X signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -X data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="user">Basic authentication user (can be null)</param>
        /// <param name="password">Basic authentication password (can be null)</param>
        /// <param name="uriCertificate">URI of the file that contains the certificate	</param>
        /// <param name="passwordCertificate">Password for the certificate</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string uriCertificate, string passwordCertificate, string aplicacion)
        {

            new SignatureXadesX(xmlDoc, uriDoc, role, urlTSA, user, password, true, uriCertificate, passwordCertificate, aplicacion);
        }

        /// <summary>
        /// Signs the document with a XAdES-XL signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -XL data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXL(XmlDocument xmlDoc, string role, string urlTSA, string aplicacion)
        {

            new SignatureXadesXL(xmlDoc, "", role, urlTSA, null, null, false, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-XL signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -XL data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="certificado">Certificate to sign with</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXL(XmlDocument xmlDoc, string role, string urlTSA, X509Certificate2 certificado, string aplicacion)
        {

            new SignatureXadesXL(xmlDoc, "", role, urlTSA, null, null, false, certificado, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-XL signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -XL data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="dnCertificado">DN of the certificate to retrieve</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXL(XmlDocument xmlDoc, string role, string urlTSA, string dnCertificado, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificado);
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesXL(xmlDoc, "", role, urlTSA, null, null, false, certificado, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-XL signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -XL data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="uriCertificate">URI of the file that contains the certificate	</param>
        /// <param name="passwordCertificte">Password for the certificate</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXL(string role, string urlTSA, string uriCertificate, string passwordCertificte, XmlDocument xmlDoc, string aplicacion)
        {

            new SignatureXadesXL(xmlDoc, "", role, urlTSA, null, null, false, uriCertificate, passwordCertificte, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-XL signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -XL data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="user">User to develop a basic authentication</param>
        /// <param name="password">Password to develop a basic authentication</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXL(XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string aplicacion)
        {

            new SignatureXadesXL(xmlDoc, "", role, urlTSA, user, password, false, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a XAdES-XL signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -XL data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="user">User to develop a basic authentication</param>
        /// <param name="password">Password to develop a basic authentication</param>
        /// <param name="certificado">Certificate to sign with</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXL(XmlDocument xmlDoc, string role, string urlTSA, string user, string password, X509Certificate2 certificado, string aplicacion)
        {

            new SignatureXadesXL(xmlDoc, "", role, urlTSA, user, password, false, certificado, aplicacion);
        }

        /// <summary>
        /// Signs the document with a XAdES-XL signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -XL data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="user">User to develop a basic authentication</param>
        /// <param name="password">Password to develop a basic authentication</param>
        /// <param name="dnCertificado">Certificate DN</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXL(XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string dnCertificado, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificado);
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesXL(xmlDoc, "", role, urlTSA, user, password, false, certificado, aplicacion);
        }
		
        /// <summary>
        /// Signs the document with a XAdES-XL signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -XL data in the xml.
        /// </summary>
        /// <param name="xmlDoc">xml document to sign</param>
        /// <param name="role"> Role string</param>
        /// <param name="urlTSA">Url of the timestamp generator</param>
        /// <param name="user">User to develop a basic authentication</param>
        /// <param name="password">Password to develop a basic authentication</param>
        /// <param name="uriCertificate">URI of the file that contains the certificate	</param>
        /// <param name="passwordCertificte">Password for the certificate</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXL(XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string uriCertificate, string passwordCertificte, string aplicacion)
        {
            new SignatureXadesXL(xmlDoc, "", role, urlTSA, user, password, false, uriCertificate, passwordCertificte,aplicacion);
        }

        /// <summary>
        /// Signs the document with a Detached XAdES-XL signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -XL data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXLDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA,  string aplicacion)
        {

            new SignatureXadesXL(xmlDoc, uriDoc,role,urlTSA, null, null, true,aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-XL signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -XL data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="certificado">Certificate to sign with</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXLDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, X509Certificate2 certificado, string aplicacion)
        {

            new SignatureXadesXL(xmlDoc, uriDoc,role,urlTSA, null, null, true, certificado,aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-XL signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -XL data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="dnCertificado">Certificate DN</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXLDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string dnCertificado, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificado);
            if (certificado == null)
            {
                throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesXL(xmlDoc, uriDoc, role, urlTSA, null, null, true, certificado,aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-XL signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -XL data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="uriCertificado">URI of the file that contains the certificate	</param>
        /// <param name="passwordCertificado">Password for the certificate</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXLDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string uriCertificado, string passwordCertificado, string aplicacion)
        {

            new SignatureXadesXL(xmlDoc, uriDoc,role,urlTSA, null, null, true, uriCertificado, passwordCertificado, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-XL signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -XL data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="user">Basic authentication user (can be null)</param>
        /// <param name="password">Basic authentication password (can be null)</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXLDetached(System.Xml.XmlDocument xmlDoc, String uriDoc, String role, String urlTSA, string user, string password, string aplicacion)
        {
            new SignatureXadesXL(xmlDoc, uriDoc,role,urlTSA, user, password,true,aplicacion);
        }

        /// <summary>
        /// Signs the document with a Detached XAdES-XL signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -XL data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="user">Basic authentication user (can be null)</param>
        /// <param name="password">Basic authentication password (can be null)</param>
        /// <param name="certificado">Certificate to sign with</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXLDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string user, string password, X509Certificate2 certificado, string aplicacion)
        {

            new SignatureXadesXL(xmlDoc, uriDoc,role,urlTSA, user, password, true,certificado, aplicacion);
        }
        
        /// <summary>
        /// Signs the document with a Detached XAdES-XL signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -XL data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="user">Basic authentication user (can be null)</param>
        /// <param name="password">Basic authentication password (can be null)</param>
        /// <param name="dnCertificado">Certificate DN</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXLDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string dnCertificado, string aplicacion)
        {
            X509Certificate2 certificado = GetCertificadoPorDn(dnCertificado);
            if (certificado == null) {
            	throw new Exception(Consts.ErrorCertificateNull);
            }
            new SignatureXadesXL(xmlDoc, uriDoc,role,urlTSA, user, password,true,certificado, aplicacion);
        }
		
        /// <summary>
        /// Signs the document with a Detached XAdES-XL signature
        /// 1. Performs the normal xml digital signature.
        /// 2. Performs de Time stamp.
        /// 3. Inserts the -XL data in the xml.
        /// </summary>
        /// <param name="uriDoc">The detached URI of the xml</param>
        /// <param name="xmlDoc">The XML document to sign</param>
        /// <param name="role">The role of the signer (can be null)</param>
        /// <param name="urlTSA">The url of the TimeStamp Server (it is not null, have http://)</param>
        /// <param name="user">Basic authentication user (can be null)</param>
        /// <param name="password">Basic authentication password (can be null)</param>
        /// <param name="uriCertificado">URI of the file that contains the certificate	</param>
        /// <param name="passwordCertificado">Password for the certificate</param>
        /// <param name="aplicacion">Application zone(ref)</param>
        public void XadesXLDetached(string uriDoc, XmlDocument xmlDoc, string role, string urlTSA, string user, string password, string uriCertificado, string passwordCertificado, string aplicacion)
        {

            new SignatureXadesXL(xmlDoc, uriDoc, role, urlTSA, user, password, true, uriCertificado, passwordCertificado, aplicacion);
        }
	}
}
