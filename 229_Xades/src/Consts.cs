/*
 * Holds only string constants, grouped by use: the namespaces and algorithm identifiers of XMLDSig
 * and XAdES, the FacturaE signature policy, HTTP content types, the fixed ids that a signature's
 * references point at, the local names of XMLDSig and XAdES elements and attributes, and the
 * Spanish texts of results and exceptions. The signing and extension code, such as
 * SignatureXadesXL, builds its XML from these names and throws these messages. A change here
 * therefore changes both what a signature contains and what reading it back looks for. The class
 * holds no state and no methods.
 */
using System;

namespace Xades
{
    /// <summary>
    /// Names, namespaces, ids and messages shared by every signing and validation step: XML
    /// element and attribute names of XMLDSig and XAdES 1.3.2, the ids that tie the signature's
    /// references to its objects, HTTP content types and the texts of the exceptions.
    /// </summary>
    internal static class Consts
    {
        #region Namespaces y algoritmos
        /// <summary>
        /// The XMLDSig namespace, which every Signature element and its children (SignedInfo,
        /// Reference, KeyInfo and the rest) belong to.
        /// </summary>
        public const string URI_XMLDSIGN = "http://www.w3.org/2000/09/xmldsig#";
        /// <summary>
        /// Algorithm identifier of a SHA-1 digest, as written in a DigestMethod's Algorithm
        /// attribute.
        /// </summary>
        public const string URI_XMLDSIGNSHA1 = "http://www.w3.org/2000/09/xmldsig#sha1";
        /// <summary>
        /// Algorithm identifier of Canonical XML 1.0 without comments, for the Algorithm attribute
        /// of a CanonicalizationMethod or a Transform.
        /// </summary>
        public const string URI_C14N = "http://www.w3.org/TR/2001/REC-xml-c14n-20010315";
        /// <summary>
        /// The XAdES 1.3.2 namespace. SignatureXadesXL passes it to CreateElement as the namespace
        /// URI of RevocationValues and its children; its local variable named prefix holds this
        /// URI, not a prefix.
        /// </summary>
        public const string URI_ETSI = "http://uri.etsi.org/01903/v1.3.2#";
        public const string URI_ETSI_DER = "http://uri.etsi.org/01903/v1.2.2#DER";
        /// <summary>
        /// The Type a Reference carries when it points at SignedProperties, which tells a verifier
        /// that the referenced element holds the XAdES signed properties rather than ordinary data.
        /// </summary>
        public const string URI_ETSI_SIGNEDPROPERTIES = "http://uri.etsi.org/01903#SignedProperties";
        /// <summary>
        /// Qualifier value saying that an Identifier holds an OID written in URI form.
        /// </summary>
        public const string OIDAsURI = "OIDAsURI";
        #endregion

        #region Política de firma (FacturaE 3.1)
        /// <summary>
        /// Identifier of the FacturaE 3.1 signature policy. In a SignaturePolicyId, the identifier
        /// goes in SigPolicyId and the policy's digest goes beside it in SigPolicyHash.
        /// </summary>
        public const string URI_POLICY = "http://www.facturae.es/politica_de_firma_formato_facturae/politica_de_firma_formato_facturae_v3_1.pdf";
        public const string URI_POLICY_OLD = "http://www.facturae.es/politica_de_firma_formato_facturae/politica_de_firma_formato_facturae_v3_1.pdf";
        public const string DESCRIPCION = "Política de Firma FacturaE v3.1";
        #endregion

        #region Aplicación
        public const string FACTOFFICE = "FactOffice";
        public const string Aplicacion = "Aplicacion";
        public const string URI_APLICATION = "http://services.vendor.example/Xades/Aplicacion.aspx";
        /// <summary>
        /// Content type of the form-encoded request to the application endpoint above.
        /// </summary>
        public const string APLICACIONFACTOFFICE = "application/x-www-form-urlencoded";
        /// <summary>
        /// Content types of a DER-encoded OCSP request and of a time-stamp query, the bodies that
        /// OCSP responders and time-stamping authorities expect in an HTTP POST.
        /// </summary>
        public const string APLICACIONOCSPREQUEST = "application/ocsp-request";
        public const string APLICACIONTIMESTAMPQUERY = "application/timestamp-query";
        public const string POST = "POST";
        /// <summary>
        /// Name of the WMI class that describes network adapter settings, with two of its
        /// properties: IPEnabled, a flag for adapters with IP bound, and MacAddress.
        /// </summary>
        public const string Win32_NetworkAdapterConfiguration = "Win32_NetworkAdapterConfiguration";
        public const string IPEnabled = "IPEnabled";
        public const string MacAddress = "MacAddress";
        #endregion

        #region Ids de la firma y sus referencias
        /// <summary>
        /// Fixed Id values for the parts of one signature. A Reference's URI must match an
        /// element's Id exactly, so the names here and the URIs built from them below must stay in
        /// step.
        /// </summary>
        public const string OBJECT_SIGNATURE_1 = "Signature1";
        public const string OBJECT_SIGNEDINFO_1 = "SignedInfo1";
        public const string OBJECTKEYINFO = "KeyInfo1";
        public const string OBJECTQUALIFYINGPROPERTIES = "QualifyingProperties1";
        public const string OBJECTSIGNEDPROPERTIES = "SignedProperties1";
        public const string OBJECTSIGNEDSIGNATUREPROPERTIES = "SignedSignatureProperties1";
        public const string OBJECT_1 = "Object1";
        public const string OBJECT_2 = "Object2";
        public const string REFERENCE_1 = "Reference1";
        public const string REFERENCE_2 = "Reference2";
        public const string REFERENCE_3 = "Reference3";
        public const string REFERENCE_4 = "Reference4";
        /// <summary>
        /// Same-document references: a leading # makes a Reference's URI point at the element whose
        /// Id is the rest. For example, URI_SIGNEDPROPERTIES_1 is #SignedProperties1 and selects
        /// the element with Id SignedProperties1. Each URI is built by concatenation, so renaming
        /// an id above also changes its URI.
        /// </summary>
        public const string URI_SIGNATURE_1 = "#" + OBJECT_SIGNATURE_1;
        public const string URI_SIGNEDPROPERTIES_1 = "#" + OBJECTSIGNEDPROPERTIES;
        public const string URI_KEYINFO_1 = "#" + OBJECTKEYINFO;
        public const string URI_OBJECT_1 = "#" + OBJECT_1;
        #endregion

        #region Elementos y atributos XMLDSig
        /// <summary>
        /// Local names without a prefix; callers supply the namespace when they create elements. A
        /// lookup by qualified name, such as GetElementsByTagName, matches these only when the
        /// element in the document has no prefix.
        /// </summary>
        public const string Signature = "Signature";
        public const string SignatureValue = "SignatureValue";
        public const string CanonicalizationMethod = "CanonicalizationMethod";
        public const string DigestMethod = "DigestMethod";
        public const string DigestValue = "DigestValue";
        public const string KeyInfo = "KeyInfo";
        public const string KeyValue = "KeyValue";
        public const string RSAKeyValue = "RSAKeyValue";
        public const string Modulus = "Modulus";
        public const string Exponent = "Exponent";
        public const string X509Data = "X509Data";
        public const string X509Certificate = "X509Certificate";
        public const string X509IssuerName = "X509IssuerName";
        public const string X509SerialNumber = "X509SerialNumber";
        /// <summary>
        /// Attribute names. Id is what the # URIs above resolve against; SignatureXadesXL also sets
        /// it on RevocationValues, with the element's own name as its value.
        /// </summary>
        public const string Id = "Id";
        public const string Target = "Target";
        public const string Algorithm = "Algorithm";
        public const string Encoding = "Encoding";
        #endregion

        #region Elementos XAdES
        /// <summary>
        /// XAdES elements, in the URI_ETSI namespace. They live under QualifyingProperties and are
        /// split in two: SignedProperties, which a Reference covers, and UnsignedProperties, which
        /// can be added after signing without breaking the signature.
        /// </summary>
        public const string QualifyingProperties = "QualifyingProperties";
        public const string SignedProperties = "SignedProperties";
        public const string SignedSignatureProperties = "SignedSignatureProperties";
        public const string SigningTime = "SigningTime";
        public const string SigningCertificate = "SigningCertificate";
        public const string Cert = "Cert";
        public const string CertDigest = "CertDigest";
        public const string DigestAlgAndValue = "DigestAlgAndValue";
        public const string IssuerSerial = "IssuerSerial";
        public const string SignaturePolicyIdentifier = "SignaturePolicyIdentifier";
        public const string SignaturePolicyId = "SignaturePolicyId";
        public const string SigPolicyId = "SigPolicyId";
        public const string SigPolicyHash = "SigPolicyHash";
        public const string Identifier = "Identifier";
        public const string Qualifier = "Qualifier";
        public const string Description = "Description";
        public const string SignerRole = "SignerRole";
        public const string ClaimedRoles = "ClaimedRoles";
        public const string ClaimedRole = "ClaimedRole";
        public const string UnsignedProperties = "UnsignedProperties";
        /// <summary>
        /// SignatureXadesXL looks this name up first as it stands and then as
        /// xades:UnsignedSignatureProperties. A document whose XAdES elements use some other prefix
        /// matches neither and ends in NodeUnsignedSignaturePropertiesNotExist.
        /// </summary>
        public const string UnsignedSignatureProperties = "UnsignedSignatureProperties";
        /// <summary>
        /// Time-stamp and reference elements of the higher levels: SignatureTimeStamp with its
        /// EncapsulatedTimeStamp for -T, the Complete...Refs elements for -C, SigAndRefsTimeStamp
        /// or RefsOnlyTimeStamp for -X, and CertificateValues and RevocationValues for -X-L.
        /// </summary>
        public const string SignatureTimeStamp = "SignatureTimeStamp";
        public const string EncapsulatedTimeStamp = "EncapsulatedTimeStamp";
        public const string CompleteCertificateRefs = "CompleteCertificateRefs";
        public const string CompleteCertificationRefs = "CompleteCertificationRefs";
        public const string CertRefs = "CertRefs";
        public const string CompleteRevocationRefs = "CompleteRevocationRefs";
        public const string CRLRefs = "CRLRefs";
        public const string CRLRef = "CRLRef";
        public const string CRLIdentifier = "CRLIdentifier";
        public const string Issuer = "Issuer";
        public const string IssueTime = "IssueTime";
        public const string OCSPRefs = "OCSPRefs";
        public const string OCSPRef = "OCSPRef";
        public const string OCSPIdentifier = "OCSPIdentifier";
        public const string ResponderID = "ResponderID";
        public const string ByName = "ByName";
        public const string ProducedAt = "ProducedAt";
        public const string SigAndRefsTimeStamp = "SigAndRefsTimeStamp";
        public const string RefsOnlyTimeStamp = "RefsOnlyTimeStamp";
        public const string CertificateValues = "CertificateValues";
        public const string EncapsulatedX509Certificate = "EncapsulatedX509Certificate";
        /// <summary>
        /// SignatureXadesXL writes RevocationValues with CRLValues first, because it is prepended,
        /// and OCSPValues after. Each child holds the base64 of one DER-encoded CRL or OCSP
        /// response, and a group is left out when its list is null or empty.
        /// </summary>
        public const string RevocationValues = "RevocationValues";
        public const string OCSPValues = "OCSPValues";
        public const string CRLValues = "CRLValues";
        public const string EncapsulatedOCSPValue = "EncapsulatedOCSPValue";
        public const string EncapsulatedCRLValue = "EncapsulatedCRLValue";
        #endregion

        #region Mensajes
        /// <summary>
        /// Texts of results and exceptions, in Spanish. SignatureXadesXL throws them as messages of
        /// a plain Exception, so there the text is the only thing that tells one failure from
        /// another.
        /// </summary>
        public const string CertificadoOK = "OK";
        public const string CertificateIsNotTrust = "El certificado no es de confianza.";
        public const string CertificateNotValid = "El certificado no es válido.";
        public const string DNNotValid = "El DN del certificado no es válido.";
        /// <summary>
        /// Thrown by ExtendSignature when a certificate of the chain, other than a self-signed
        /// root, gets neither an OCSP response nor a CRL. An OCSP lookup that throws only makes it
        /// fall back to the CRL.
        /// </summary>
        public const string ErrorCRLOCSPNotFound = "No se ha encontrado ni CRL ni servicio OCSP para el certificado.";
        public const string ErrorCertificateExpired = "El certificado ha caducado.";
        public const string ErrorCertificateId = "El identificador del certificado no coincide con la respuesta OCSP.";
        public const string ErrorCertificateNotStored = "El certificado no está en el almacén de certificados.";
        public const string ErrorCertificateNull = "No se ha indicado ningún certificado.";
        public const string ErrorCertificateRevoked = "El certificado está revocado.";
        public const string ErrorCertificateRevokedDate = "El certificado estaba revocado en la fecha de la firma.";
        public const string ErrorCertificateValues = "Error al añadir los valores de los certificados (CertificateValues).";
        public const string ErrorCertificateVerify = "No se ha podido verificar el certificado.";
        public const string ErrorCheckCertificate = "Error al comprobar el certificado.";
        public const string ErrorCheckOnLineCRL = "Error al consultar la CRL.";
        public const string ErrorCheckOnLineOCSP = "Error al consultar el servicio OCSP.";
        public const string ErrorCheckOnLineTimeStamp = "Error al consultar el servidor de sellado de tiempo.";
        public const string ErrorCheckPolicy = "La política de firma no es válida.";
        public const string ErrorCheckSignature = "La firma no es válida.";
        public const string ErrorCompleteCertificateRefs = "Error al añadir las referencias de los certificados (CompleteCertificateRefs).";
        public const string ErrorDataObjectSignedProperies = "Error al crear el objeto de las propiedades firmadas.";
        public const string ErrorFileNotFound = "No se encuentra el fichero a firmar.";
        public const string ErrorKeyInfo = "Error al crear el KeyInfo de la firma.";
        public const string ErrorNextUpdateCRL = "La CRL no estaba vigente en la fecha del sello de tiempo.";
        public const string ErrorNotIsFactOffice = "La aplicación no está autorizada para firmar.";
        public const string ErrorOCSPDate = "La respuesta OCSP es anterior al sello de tiempo.";
        public const string ErrorOIDCRL = "El certificado no indica punto de distribución de CRL.";
        public const string ErrorOIDOCSP = "El certificado no indica servicio OCSP.";
        public const string ErrorPrivateKey = "El certificado no tiene clave privada.";
        public const string ErrorRevocaionsRefs = "Error en las referencias de revocación.";
        public const string ErrorRevocationRefsAndValues = "Las referencias y los valores de revocación no coinciden con los certificados.";
        public const string ErrorSignNotExist = "El documento no está firmado.";
        public const string ErrorSignatureKeyInfo = "Error en el KeyInfo de la firma.";
        public const string ErrorSignatureSignedProperties = "Error en las propiedades firmadas de la firma.";
        public const string ErrorToSign = "Error al firmar el documento.";
        public const string ErrorUnknowElementToSign = "Elemento a firmar desconocido.";
        public const string ErrorUnknownCertificate = "El estado del certificado es desconocido.";
        public const string MalformedEncapsulateTimeStamp = "El sello de tiempo encapsulado está mal formado.";
        public const string MalformedTimeStampSARTS = "El sello de tiempo SigAndRefsTimeStamp está mal formado.";
        public const string MalformedTimeStampSTS = "El sello de tiempo SignatureTimeStamp está mal formado.";
        public const string NodeCertRefsNotExist = "No existe el nodo CertRefs.";
        public const string NodeCertificateValuesNotExist = "No existe el nodo CertificateValues.";
        public const string NodeCompleteCertificateRefsNotExist = "No existe el nodo CompleteCertificateRefs.";
        public const string NodeCompleteRevocationRefsNotExist = "No existe el nodo CompleteRevocationRefs.";
        public const string NodeQualifyingPropertiesNotExist = "No existe el nodo QualifyingProperties.";
        public const string NodeRevocationValuesNotExist = "No existe el nodo RevocationValues.";
        public const string NodeSigAndRefsTimeStampNotExist = "No existe el nodo SigAndRefsTimeStamp.";
        public const string NodeSignatureTimeStampNotExist = "No existe el nodo SignatureTimeStamp.";
        public const string NodeSignatureValueNotExist = "No existe el nodo SignatureValue.";
        /// <summary>
        /// Thrown by addRevocationValues when neither UnsignedSignatureProperties nor
        /// xades:UnsignedSignatureProperties is found. RevocationValues can therefore be added only
        /// to a signature that already has unsigned signature properties.
        /// </summary>
        public const string NodeUnsignedSignaturePropertiesNotExist = "No existe el nodo UnsignedSignatureProperties.";
        public const string NodeX509CertificateNotExist = "No existe el nodo X509Certificate.";
        public const string TimeStampSARTSNotValid = "El sello de tiempo SigAndRefsTimeStamp no es válido.";
        public const string TimeStampSTSNotValid = "El sello de tiempo SignatureTimeStamp no es válido.";
        /// <summary>
        /// A warning rather than a failure: by its text, the signature still holds because the
        /// revocation came after the signing time.
        /// </summary>
        public const string WarningSignatureValidCertificateRevoked = "La firma es válida, pero el certificado fue revocado después de la fecha de la firma.";
        #endregion
    }
}
