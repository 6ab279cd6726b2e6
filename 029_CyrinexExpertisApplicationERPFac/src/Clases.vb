' Serializable data holders carry GAIA requests and results between layers, such as credentials,
' document and party details, filters, status-change lists and a process log of created elements
' and errors. Each class exposes public fields and pairs a parameterless constructor, which leaves
' every field at its default, with constructors that copy their arguments into the fields. Only
' GaiaDataDocumentInfo does more: its constructor derives the text forms of the protocol and role
' from their enum values. Fields that no constructor sets stay Nothing or zero until the caller
' assigns them.
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Databases
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Correo

Imports System.Xml.XPath
Imports System.Xml.Schema

Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml

Imports Janus.Windows.GridEX

Imports ICSharpCode.SharpZipLib.Zip

Imports LorraVel
Imports PDFSignDll

''' <summary>
''' Marked Serializable so an instance can cross serialization boundaries; the user and password are
''' kept as plain public strings.
''' </summary>
<Serializable()> Public Class GaiaLoginInfo
    Public User As String
    Public Password As String


    Public Sub New()

    End Sub

    Public Sub New(ByVal User As String, ByVal Password As String)
        Me.User = User
        Me.Password = Password
    End Sub


End Class

<Serializable()> Public Class GaiaDataDocumentInfo
    Public IntDoc As Integer
    Public ClsDI As ElvanorInterface2
    Public Fichero As String
    Public IDCliente As String
    Public CifEmpresa As String
    Public CifCliente As String
    Public DescCliente As String
    Public EMailCliente As String
    Public Protocolo As enumGAIAProtocol
    Public StrProtocolo As String
    Public Role As enumGAIARole
    Public StrRole As String
    Public Certificate As X509Certificate2
    Public DtPreferences As DataTable

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Besides copying its arguments, this constructor fills StrProtocolo and StrRole. IntDoc,
    ''' IDCliente, DescCliente, EMailCliente and DtPreferences are not set here and remain Nothing
    ''' or 0 until assigned.
    ''' </summary>
    Public Sub New(ByVal ClsDI As ElvanorInterface2, ByVal Fichero As String, ByVal CifEmpresa As String, ByVal CifCliente As String, ByVal Protocolo As enumGAIAProtocol, ByVal Role As enumGAIARole, ByVal Certificate As X509Certificate2)
        Me.ClsDI = ClsDI
        Me.Fichero = Fichero
        Me.CifEmpresa = CifEmpresa
        Me.CifCliente = CifCliente
        Me.Protocolo = Protocolo
        ' Maps the protocol enum to its text code, for example eBulk gives "BULK_PARTIES" and eQ43
        ' gives "Q43". A value not listed here leaves StrProtocolo as Nothing.
        Select Case Me.Protocolo
            Case enumGAIAProtocol.ePDF_EMAIL
                StrProtocolo = "PDF_EMAIL"
            Case enumGAIAProtocol.eUbl20
                StrProtocolo = "UBL20"
            Case enumGAIAProtocol.eDefault
                StrProtocolo = "DEFAULT"
            Case enumGAIAProtocol.eBulk
                StrProtocolo = "BULK_PARTIES"
            Case enumGAIAProtocol.ePreferences
                StrProtocolo = "PREFERENCES"
            Case enumGAIAProtocol.eQ43
                StrProtocolo = "Q43"
            Case enumGAIAProtocol.eStatus
                StrProtocolo = "STATUS"
        End Select
        Me.Role = Role
        ' Only Invoice, Order and DeliveryNote are mapped; any other role value leaves StrRole as
        ' Nothing.
        Select Case Me.Role
            Case enumGAIARole.Invoice
                StrRole = "Invoice"
            Case enumGAIARole.Order
                StrRole = "Order"
            Case enumGAIARole.DeliveryNote
                StrRole = "DeliveryNote"
        End Select
        Me.Certificate = Certificate
    End Sub
End Class

''' <summary>
''' The constructor sets only ClsDI, so Documentos stays Nothing until the caller assigns an array
''' of GaiaInfoDoc.
''' </summary>
<Serializable()> Public Class GaiaGetDocument
    Public ClsDI As ElvanorInterface2
    Public Documentos() As GaiaInfoDoc

    Public Sub New()

    End Sub

    Public Sub New(ByVal ClsDI As ElvanorInterface2)
        Me.ClsDI = ClsDI
    End Sub
End Class
''' <summary>
''' One document entry pairing its identifier with a format string and a file path, all kept as
''' strings.
''' </summary>
<Serializable()> Public Class GaiaInfoDoc
    Public IDDocumento As String
    Public FormatoDoc As String
    Public RutaDoc As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal IDDocumento As String, ByVal FormatoDoc As String, ByVal RutaDoc As String)
        Me.IDDocumento = IDDocumento
        Me.FormatoDoc = FormatoDoc
        Me.RutaDoc = RutaDoc
    End Sub
End Class

<Serializable()> Public Class GaiaChangeDocumentStatus
    Public ClsDI As ElvanorInterface2
    Public IDDocumentos() As String

    Public Sub New()

    End Sub

    ''' <summary>
    ''' The array is stored by reference, not copied, so later changes to the caller's array show
    ''' through IDDocumentos.
    ''' </summary>
    Public Sub New(ClsDI As ElvanorInterface2, IDDocumentos As String())
        Me.ClsDI = ClsDI
        Me.IDDocumentos = IDDocumentos
    End Sub


End Class
<Serializable()> Public Class GaiaUpdateDocumentInfo
    Public Entity As String
    Public IDFieldGAIA As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal Entity As String, ByVal IDFieldGAIA As String)
        Me.Entity = Entity
        Me.IDFieldGAIA = IDFieldGAIA
    End Sub
End Class

''' <summary>
''' Filter criteria; unlike the string identifiers in the other classes, IDDocumento is an Integer
''' here.
''' </summary>
<Serializable()> Public Class FilterGAIAInfo
    Public ClsDI As ElvanorInterface2
    Public DtEstadosDoc As DataTable
    Public IDDocumento As Integer
    Public DocFormat As String
    Public DocRole As String
    Public PartyFrom As String
    Public PartyTo As String
    Public StatusSuper As String
    Public StatusInner As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal ClsDI As ElvanorInterface2, ByVal DtEstadosDoc As DataTable, ByVal IDDocumento As Integer, ByVal DocFormat As String, ByVal DocRole As String, ByVal PartyFrom As String, ByVal PartyTo As String, ByVal StatusSuper As String, ByVal StatusInner As String)
        Me.ClsDI = ClsDI
        Me.DtEstadosDoc = DtEstadosDoc
        Me.IDDocumento = IDDocumento
        Me.DocFormat = DocFormat
        Me.DocRole = DocRole
        Me.PartyFrom = PartyFrom
        Me.PartyTo = PartyTo
        Me.StatusSuper = StatusSuper
        Me.StatusInner = StatusInner
    End Sub
End Class

<Serializable()> Public Class GAIARegParty
    Public CIFParty As String
    Public Registered As Boolean
    Public DescParty As String
    Public MailParty As String

    Public Sub New()

    End Sub

    ''' <summary>
    ''' With this shorter constructor, DescParty and MailParty stay Nothing.
    ''' </summary>
    Public Sub New(ByVal CIFParty As String, ByVal Registered As Boolean)
        Me.CIFParty = CIFParty
        Me.Registered = Registered
    End Sub


    Public Sub New(ByVal CIFParty As String, ByVal Registered As Boolean, ByVal DescParty As String, ByVal MailParty As String)
        Me.CIFParty = CIFParty
        Me.Registered = Registered
        Me.DescParty = DescParty
        Me.MailParty = MailParty
    End Sub

End Class

<Serializable()> Public Class ClassElementGAIA
    Public IDElement As String
    Public NElement As String
    Public DescElement As String
    Public MessageError As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal IDElement As String, ByVal NElement As String, ByVal DescElement As String, ByVal MessageError As String)
        Me.IDElement = IDElement
        Me.NElement = NElement
        Me.DescElement = DescElement
        Me.MessageError = MessageError
    End Sub
End Class

''' <summary>
''' With the parameterless constructor both arrays are Nothing, so code that reads them must check
''' before iterating.
''' </summary>
<Serializable()> Public Class LogProcessGAIA
    Public CreatedElements() As ClassElementGAIA
    Public Errors() As ClassElementGAIA

    Public Sub New()

    End Sub

    Public Sub New(ByVal CreatedElements() As ClassElementGAIA, ByVal Errors() As ClassElementGAIA)
        Me.CreatedElements = CreatedElements
        Me.Errors = Errors

    End Sub
End Class
