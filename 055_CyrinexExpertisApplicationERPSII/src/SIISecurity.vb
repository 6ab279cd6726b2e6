' Picks the X.509 certificate used for digital signing from the current user's personal store. It
' either prompts the user every time, or looks up a serial number kept in the SII parameters and
' prompts only when that lookup finds nothing. In the second mode, a prompted choice is saved as
' the new stored serial, so later calls find it without asking. The file also declares a plain
' field container for the parts of an XML signature, and two small enums.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.SII
Imports System.Xml.Schema
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.pkcs
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml

Public Class SIISecurity

    ''' <summary>
    ''' Selecciona el Certificado que se utilizará para la firma digital
    ''' </summary>
    Public Function GetCertificateX509_2() As X509Certificate2
        'Reference : http://support.microsoft.com/kb/301373/en-us
        Dim storeMy As New X509Store(StoreName.My, StoreLocation.CurrentUser)
        ' Read-only access is enough because the store is only searched. Each path that leaves
        ' normally closes it first.
        storeMy.Open(OpenFlags.ReadOnly)
        Dim paramSII As New SIIParametro()
        ' This flag alone decides between always prompting and looking up the stored serial first.
        Dim solicitaCertSiempre As Boolean = paramSII.SIISolicitarCertificadoSiempre
        Dim collection As New X509Certificate2Collection
        If solicitaCertSiempre Then
            ' SingleSelection lets the dialog return at most one certificate, so collection(0) at
            ' the end is exactly the user's choice.
            collection = X509Certificate2UI.SelectFromCollection(storeMy.Certificates, ExpertisApp.Traslate("Certificados Instalados"), ExpertisApp.Traslate("Seleccione un Certificado"), X509SelectionFlag.SingleSelection)
            If collection Is Nothing OrElse collection.Count = 0 Then
                storeMy.Close()
                ExpertisApp.GenerateMessage("No se ha seleccionado ningnún Certificado.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Leaving without a value returns Nothing, and ConsultaClientes tests for Nothing
                ' and stops before contacting the service.
                Exit Function
            End If
        Else
            Dim SerialNumberCertificate As String = paramSII.SIISerialNumberCertificate
            'Busca certificado por el serial number
            collection = storeMy.Certificates.Find(X509FindType.FindBySerialNumber, SerialNumberCertificate, True)
            If collection Is Nothing OrElse collection.Count = 0 Then
                'Selecciona el certificado del almacen de certificados
                collection = X509Certificate2UI.SelectFromCollection(storeMy.Certificates, ExpertisApp.Traslate("Certificados Instalados"), ExpertisApp.Traslate("Seleccione un Certificado"), X509SelectionFlag.SingleSelection)
                If collection Is Nothing OrElse collection.Count = 0 Then
                    storeMy.Close()
                    ExpertisApp.GenerateMessage("No se ha seleccionado ningnún Certificado.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
                'Guarda SerialNumber del certificado obtenido
                paramSII.SIIActualizarSerialNumberCertificate(collection(0).SerialNumber)
            End If
        End If
        storeMy.Close()
        ' This is reached only with a non-empty collection. If several valid certificates share
        ' the serial, the first one found is used.
        Return collection(0)
    End Function

End Class

''' <summary>
''' Each field name follows the path of the XML signature element or attribute it holds, such as
''' SignedInfo_Reference_URI.
''' </summary>
Public Class DataSignature
    Public Signature_ID As String
    Public SignedInfo_Id As String
    Public SignedInfo_CanonicalizationMethod_Algorithm As String
    Public SignedInfo_SignatureMethod_Algorithm As String
    Public SignedInfo_SignatureMethod_HMACOutputLength As String
    Public SignedInfo_Reference_ID As String
    Public SignedInfo_Reference_Type As String
    Public SignedInfo_Reference_URI As String
    Public SignedInfo_Reference_DigestMethod_Algorithm As String
    ''' <summary>
    ''' The digest and signature values are kept as raw bytes rather than encoded text.
    ''' </summary>
    Public SignedInfo_Reference_DigestValue As Byte()
    Public SignedInfo_Reference_Transforms_Algorithm As String
    Public SignedInfo_Reference_Transforms_Item0 As String
    Public SignatureValue_ID As String
    Public SignatureValue_Value As Byte()
    Public KeyInfo_ID As String
    'Añade el X.509
    Public KeyInfo_Text As String()
    Public ObjectType_ID As String
    Public ObjectType_Encoding As String
    Public ObjectType_MimeType As String
    'XMLRaiz (Document) se ha metido para apoyarnos en el tratamiento de los nombres de espacios
    Public XMLRaiz_Name As String
    Public XMLData_Name As String
    Public XMLData_InnerText As String
End Class

Public Enum CircuitoFactura
    Venta = 0
    Compra = 1
End Enum

Public Enum IconIndex
    icError = 0
End Enum
