' Dialog that collects the file to send, the destination customer identifier, the signing
' certificate, the protocol and the role, and packs them into one GaiaDataDocumentInfo for the
' caller. The caller sets ClsDI, CIFEmpresa and optionally Certificate, shows the form, and reads
' DataDoc once DialogResult is OK. On load the combos are filled and any preset certificate's
' issuer is shown. Accept validates the inputs, copies them into the shared info object, asks for
' confirmation, and only then sets OK. Any other way of closing ends with Cancel.
Option Compare Text

Imports System.Security.Cryptography.X509Certificates

Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports Cyrinex.Expertis.Engine.DatosGenericos
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum


Public Class frmSendDocumentGAIA

#Region "Declaraciones"
    Private MyClsDI As LorraVel.ElvanorInterface2
    ''' <summary>
    ''' Created with the form, so CIFEmpresa can write into it before the form loads, and DataDoc
    ''' returns this same instance afterwards.
    ''' </summary>
    Private MyDataDoc As New GaiaDataDocumentInfo
    Private MyCert As X509Certificate2

#End Region

#Region "Constructores"
    Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "Propiedades"
    Public WriteOnly Property ClsDI() As LorraVel.ElvanorInterface2
        Set(ByVal Value As LorraVel.ElvanorInterface2)
            MyClsDI = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored straight into MyDataDoc, not in a field of the form; GrabarDatos leaves it untouched.
    ''' </summary>
    Public WriteOnly Property CIFEmpresa() As String
        Set(ByVal Value As String)
            MyDataDoc.CifEmpresa = Value
        End Set
    End Property

    ''' <summary>
    ''' A certificate set here before loading is shown by LoadData and passes the certificate check
    ''' without using the button.
    ''' </summary>
    Public WriteOnly Property Certificate() As X509Certificate2
        Set(ByVal Value As X509Certificate2)
            MyCert = Value
        End Set
    End Property

    Public ReadOnly Property DataDoc() As GaiaDataDocumentInfo
        Get
            Return MyDataDoc
        End Get
    End Property
#End Region

#Region "Procedimientos"
    Private Sub LoadEnums()
        Dim MyView As DataView
        Dim MyViewForm As DataView

        MyView = UI.EnumData.EnumView("enumGAIAProtocol")

        ' Both variables point to the same DataView, so this RowFilter also applies to MyView,
        ' which becomes the format combo's source.
        MyViewForm = MyView
        MyViewForm.RowFilter = "Name = 'enumGAIAProtocol' AND (Value <> " & enumGAIAProtocol.gaiaText & _
                                " AND Value <> " & enumGAIAProtocol.gaiaTxt & _
                                " AND Value <> " & enumGAIAProtocol.gaiaXlsx & _
                                " AND Value <> " & enumGAIAProtocol.gaiaXls & _
                                "AND Value <> " & enumGAIAProtocol.alertaProtocol & ")"

        CmbDocFormat.DataSource = MyView
        CmbDocRole.DataSource = UI.EnumData.EnumView("enumGAIARole")

        ' Preselecting PDF only works after DataSource is assigned, because the value must exist
        ' among the bound rows.
        CmbDocFormat.Value = enumGAIAProtocol.gaiaPdf

    End Sub

    Private Sub LoadData()

        If Not MyCert Is Nothing Then
            ULblDescCertificado.Text = MyCert.Issuer
        End If

    End Sub

    Private Function ValidarDatos() As Boolean

        If Length(TxtRutaFichero.Text) = 0 Then
            ExpertisApp.GenerateMessage("El fichero a enviar es un dato obligatorio para el envio del Documento.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        If Length(TxtClienteDestino.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Cliente de Destino es un dato obligatorio para el envio del Documento.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        ' Checks the label rather than MyCert, so it relies on the label being filled only when a
        ' certificate with an issuer is held.
        If Length(ULblDescCertificado.Text) = 0 Then
            ExpertisApp.GenerateMessage("Se debe seleccionar un certificado para la firma del documento.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Each combo gives both its Value and its display Text. Preferences are fetched again on every
    ''' accept, not cached.
    ''' </summary>
    Private Sub GrabarDatos()

        MyDataDoc.Certificate = MyCert
        MyDataDoc.ClsDI = MyClsDI
        MyDataDoc.Protocolo = CmbDocFormat.Value
        MyDataDoc.StrProtocolo = CmbDocFormat.Text

        MyDataDoc.Role = CmbDocRole.Value
        MyDataDoc.StrRole = CmbDocRole.Text

        MyDataDoc.Fichero = TxtRutaFichero.Text
        MyDataDoc.CifCliente = TxtClienteDestino.Text

        MyDataDoc.DtPreferences = GaiaNetExchange.GetGaiaPreferences()
    End Sub

#End Region

#Region "Eventos del Formulario"

    Private Sub frmSendDocumentGAIA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing through the window box or Escape leaves DialogResult at None. Forcing Cancel
        ' means the caller never receives None.
        If Me.DialogResult = Windows.Forms.DialogResult.None Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub frmSendDocumentGAIA_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmSendDocumentGAIA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadData()
    End Sub
#End Region

#Region "Evento de los Elmentos del Formulario"
    Private Sub BtnRutaFichero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRutaFichero.Click

        ' Three filter entries. The first, PDF, is the default selection.
        OpenFldDoc.Filter = "Ficheros PDF (*.pdf)|*.pdf|Ficheros XML / Formato UBL 2.0 (*.xml)|*.xml|Formato Por Defecto (*.*)|*.*"

        If OpenFldDoc.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtRutaFichero.Text = OpenFldDoc.FileName
        End If

    End Sub

    Private Sub BtnCertificado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCertificado.Click

        ' MyCert takes whatever this call returns, even Nothing. The label is cleared when
        ' no issuer is present.
        MyCert = GaiaNetExchange.GetCertificateGaia()
        If Not MyCert Is Nothing AndAlso Length(MyCert.Issuer) > 0 Then
            ULblDescCertificado.Text = MyCert.Issuer
        Else
            ULblDescCertificado.Text = String.Empty
        End If

    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click

        If ValidarDatos() Then
            ' Data is written before the confirmation. Answering No keeps the form open with
            ' MyDataDoc already overwritten, and the next accept rewrites every one of these
            ' fields.
            GrabarDatos()
            If ExpertisApp.GenerateMessage("Se enviará el documento seleccionado a la plataforma GAIA.|¿Desea continuar?", MessageBoxButtons.YesNo, _
                                            MessageBoxIcon.Question, vbNewLine) = Windows.Forms.DialogResult.Yes Then
                ' Setting DialogResult closes the modal form, so FormClosing then sees OK and
                ' leaves it unchanged.
                DialogResult = DialogResult.OK
            End If
        End If

    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        DialogResult = DialogResult.Cancel
    End Sub
#End Region

End Class
