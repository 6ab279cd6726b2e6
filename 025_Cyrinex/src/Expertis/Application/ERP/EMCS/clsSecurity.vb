' Caches the company's CodigoISO in a shared field, reads code lists from tbEMCSCodigos by
' TipoCodigo, restyles a label, and obtains an X.509 certificate from the current user's personal
' store. The certificate lookup uses a serial number kept in EMCSParametro. When nothing matches,
' it lets the user pick a certificate and saves that serial so later calls find it without asking.
' GetDataSignature returns a DataSignature, a plain field holder, filled with fixed values.
Option Compare Text
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.EMCS

Namespace Expertis.Application.ERP.EMCS
Public Class EMCSGeneral
    Public Shared CodigoISO As String
    ''' <summary>
    ''' Loads CodigoISO from the first row of vDatosEmpresaPais only while the shared field is
    ''' empty, then reuses it for later calls in the process; if the view has no rows the field
    ''' stays empty and the query runs again next time.
    ''' </summary>
    Public Shared Function GetCodigoISO() As String
        If Length(CodigoISO) = 0 Then
            Dim dt As DataTable = (New DataEngine).Filter("vDatosEmpresaPais", New Filter, "CodigoISO")
            If dt.Rows.Count > 0 Then
                CodigoISO = CStr(dt.Rows(0)("CodigoISO"))
            End If
        End If
        ' Appending String.Empty turns a Nothing field into an empty string, so callers never get
        ' Nothing back.
        Return CodigoISO & String.Empty
    End Function

    ''' <summary>
    ''' Instance method returning tbEMCSCodigos rows with TipoCodigo 9; the next method works the
    ''' same way with 19.
    ''' </summary>
    Function GetAduanas() As DataTable
        Return (New DataEngine).Filter("tbEMCSCodigos", New Engine.FilterItem("TipoCodigo", 9))
    End Function

    Function GetOficinasGestorasImpuestosEspeciales() As DataTable
        Return (New DataEngine).Filter("tbEMCSCodigos", New Engine.FilterItem("TipoCodigo", 19))
    End Function

    ''' <summary>
    ''' Changes the passed label in place to bold red 12-point Verdana.
    ''' </summary>
    Public Shared Sub FormatearEntonoPruebas(ByVal lbl As Engine.UI.Label)
        lbl.Font = New Font("Verdana", 12, FontStyle.Bold)
        lbl.ForeColor = Color.Red
    End Sub

End Class

Public Class EMCSSecurity

    Function GetCertificateX509_2() As X509Certificate2
        Dim store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
        store.Open(OpenFlags.ReadOnly)

        Dim EMCS As New EMCSParametro
        Dim ValorParam As String = EMCS.EMCSSerialNumberCertificate
        Dim certCollection As New X509Certificate2Collection
        ' Find with validOnly True returns only certificates that pass validation, so an invalid
        ' certificate with the stored serial falls through to the picker.
        certCollection = store.Certificates.Find(X509FindType.FindBySerialNumber, ValorParam, True)

        If certCollection Is Nothing OrElse certCollection.Count = 0 Then
            ' The picker lists every certificate in the store, valid or not; cancelling leaves an
            ' empty collection.
            certCollection = X509Certificate2UI.SelectFromCollection(store.Certificates, Engine.UI.ExpertisApp.Traslate("Certificados Instalados"), Engine.UI.ExpertisApp.Traslate("Seleccione un Certificado"), X509SelectionFlag.SingleSelection)
            If certCollection Is Nothing OrElse certCollection.Count = 0 Then
                ' The store is closed on this early return as well as before the normal return.
                store.Close()
                Engine.UI.ExpertisApp.GenerateMessage("No se ha seleccionado ningún Certificado.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return Nothing
            Else
                ' Saving the chosen serial lets the next call find the certificate directly and
                ' skip the dialog.
                EMCS.EMCSActualizarSerialNumberCertificate(certCollection(0).SerialNumber)
            End If
        End If

        store.Close()
        Return certCollection(0)
    End Function

    ''' <summary>
    ''' Each call builds a new instance with the same values, so a caller may change fields without
    ''' affecting other callers.
    ''' </summary>
    Function GetDataSignature() As DataSignature
        Dim ds As New DataSignature
        ds.Signature_ID = "idvalue0"
        ds.SignedInfo_Id = "idvalue1"
        ds.SignedInfo_CanonicalizationMethod_Algorithm = "http://tempuri.org"
        ds.SignedInfo_SignatureMethod_Algorithm = "http://tempuri.org"
        ds.SignedInfo_SignatureMethod_HMACOutputLength = 0
        ds.SignedInfo_Reference_ID = "idvalue2"
        ds.SignedInfo_Reference_Type = "http://tempuri.org"
        ds.SignedInfo_Reference_URI = "http://tempuri.org"
        ds.SignedInfo_Reference_DigestMethod_Algorithm = "http://tempuri.org"
        ' Encoding.Unicode produces UTF-16 bytes, two per character, so this four-character text
        ' becomes an 8-byte array; SignatureValue_Value below is built the same way.
        ds.SignedInfo_Reference_DigestValue = Encoding.Unicode.GetBytes("MA==")
        ds.SignedInfo_Reference_Transforms_Algorithm = "http://tempuri.org"
        ds.SignedInfo_Reference_Transforms_Item0 = "<ds:XPath>ds:XPath</ds:XPath>"
        ds.SignatureValue_ID = "idvalue3"
        ds.SignatureValue_Value = Encoding.Unicode.GetBytes("0000")
        ds.KeyInfo_ID = "idvalue4"
        ds.KeyInfo_Text = New String(0) {"<ds:KeyName>ds:KeyName</ds:KeyName>"}
        ds.ObjectType_Encoding = "http://tempuri.org"
        ds.ObjectType_ID = "idvalue5"
        ds.ObjectType_MimeType = ""
        ds.XMLRaiz_Name = "SPKIData"
        ds.XMLData_Name = "SPKISexp"
        ds.XMLData_InnerText = "0000"
        Return ds
    End Function

End Class


''' <summary>
''' Public fields only, no logic, grouped into signature, signed info, signature value, key info and
''' object parts, plus element names and text for the XML root and data.
''' </summary>
Public Class DataSignature
    'signature
    Public Signature_ID As String

    'signed info
    Public SignedInfo_Id As String
    Public SignedInfo_CanonicalizationMethod_Algorithm As String
    Public SignedInfo_SignatureMethod_Algorithm As String
    Public SignedInfo_SignatureMethod_HMACOutputLength As String
    Public SignedInfo_Reference_ID As String
    Public SignedInfo_Reference_Type As String
    Public SignedInfo_Reference_URI As String
    Public SignedInfo_Reference_DigestMethod_Algorithm As String
    Public SignedInfo_Reference_DigestValue() As Byte
    Public SignedInfo_Reference_Transforms_Algorithm As String
    Public SignedInfo_Reference_Transforms_Item0 As String

    'sign value
    Public SignatureValue_ID As String
    Public SignatureValue_Value() As Byte

    'key info
    Public KeyInfo_ID As String
    Public KeyInfo_Text() As String

    'object
    Public ObjectType_ID As String
    Public ObjectType_Encoding As String
    Public ObjectType_MimeType As String

    Public XMLRaiz_Name As String
    Public XMLData_Name As String
    Public XMLData_InnerText As String
End Class
End Namespace
