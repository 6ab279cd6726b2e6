' A dialog that edits a one-row table of e-mail preferences and a certificate, and returns them to
' its caller. On load it fills each control from that row, using a default or the company e-mail
' when a column is empty. It takes the certificate from the caller if one was set, and otherwise
' looks it up by thumbprint in the current user's personal store. Accepting runs ValidarDatos and,
' only when that passes, SaveData copies the controls back into the row and hands the table and
' certificate to DataDoc before closing with OK. Closing any other way asks for confirmation and
' yields Cancel.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business

Public Class frmRegisterPreferences

    ''' <summary>
    ''' Result object for the caller; only SaveData writes to it, so after Cancel it still holds
    ''' whatever the caller assigned or a new empty instance.
    ''' </summary>
    Private MyDataDoc As New GaiaDataDocumentInfo
    ''' <summary>
    ''' A certificate assigned before Load takes precedence over the stored thumbprint, and
    ''' BtnCertificado can replace it. ValidarDatos requires it, and SaveData reads its Thumbprint,
    ''' so it must not be Nothing by then.
    ''' </summary>
    Private MyCertificate As Security.Cryptography.X509Certificates.X509Certificate2
    ''' <summary>
    ''' Filled once by LoadData. SaveData edits its first row in place, and that same table object
    ''' is what DataDoc receives.
    ''' </summary>
    Private MyDtDatosPrefer As DataTable

    Public Property DataDoc() As GaiaDataDocumentInfo
        Get
            Return MyDataDoc
        End Get
        Set(ByVal value As GaiaDataDocumentInfo)
            MyDataDoc = value
        End Set
    End Property

    ''' <summary>
    ''' Set this before the form loads; LoadData only searches the store when no certificate is
    ''' present.
    ''' </summary>
    Public WriteOnly Property Certificate() As Security.Cryptography.X509Certificates.X509Certificate2
        Set(ByVal value As Security.Cryptography.X509Certificates.X509Certificate2)
            MyCertificate = value
        End Set
    End Property

    ''' <summary>
    ''' Reads only row 0. Each column is tested with Length before use, so an empty or null value
    ''' gets a default or leaves the control unchanged; for example, an empty DiasReenvioCorreo
    ''' shows 5.
    ''' </summary>
    Private Sub LoadData()
        Dim Certificates As Security.Cryptography.X509Certificates.X509CertificateCollection
        Dim Store As Security.Cryptography.X509Certificates.X509Store
        MyDtDatosPrefer = GaiaNetExchange.GetGaiaPreferences()
        ' --> Carga asunto y cuerpo por defecto
        If Length(MyDtDatosPrefer.Rows(0)("AsuntoCorreo")) > 0 Then
            TxtAsunto.Text = MyDtDatosPrefer.Rows(0)("AsuntoCorreo")
        Else
            TxtAsunto.Text = GaiaNetExchange.LoadAsuntoCorreoDefecto
        End If
        If Length(MyDtDatosPrefer.Rows(0)("CuerpoCorreo")) > 0 Then
            TxtCuerpo.Text = MyDtDatosPrefer.Rows(0)("CuerpoCorreo")
        Else
            TxtCuerpo.Text = GaiaNetExchange.LoadCuerpoCorreoDefecto
        End If
        If Length(MyDtDatosPrefer.Rows(0)("CorreoOrigen")) > 0 Then
            TxtCorreoOrigen.Text = MyDtDatosPrefer.Rows(0)("CorreoOrigen")
        Else
            ' With no stored sender address, the EMail of the first company row is used; Nz turns
            ' a null into an empty string, which ValidarDatos then rejects.
            TxtCorreoOrigen.Text = Nz(ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Negocio.DatosEmpresa.FilterSinLogos, Nothing).Rows(0)("EMail"), String.Empty)
        End If
        If Not MyCertificate Is Nothing Then
            ULblDescCertificado.Text = MyCertificate.Issuer
        Else
            If Length(MyDtDatosPrefer.Rows(0)("HuellaCertificado")) > 0 Then
                ' Only the CurrentUser "My" store is searched, opened read-only. The Finally
                ' closes it even if Find throws.
                Store = New Security.Cryptography.X509Certificates.X509Store("My", Security.Cryptography.X509Certificates.StoreLocation.CurrentUser)
                Store.Open(Security.Cryptography.X509Certificates.OpenFlags.ReadOnly)
                Try
                    ' Passing False for validOnly means expired or untrusted certificates still
                    ' match the thumbprint.
                    Certificates = Store.Certificates.Find(Security.Cryptography.X509Certificates.X509FindType.FindByThumbprint, MyDtDatosPrefer.Rows(0)("HuellaCertificado"), False)
                    If Certificates.Count > 0 Then
                        ' The first match is taken. With none, MyCertificate stays Nothing and the
                        ' label keeps its designer text until the user picks one.
                        MyCertificate = Certificates.Item(0)
                        ULblDescCertificado.Text = MyCertificate.Issuer
                    End If
                Finally
                    Store.Close()
                End Try
            End If
        End If
        ' The list is bound before Value is assigned, so the stored value can be matched against
        ' the list items.
        CmbTipoEnvioCorreo.DataSource = EnumData.EnumView("enumGAIATipoEnvioCorreo")
        If Length(MyDtDatosPrefer.Rows(0)("TipoEnvioCorreo")) > 0 Then
            CmbTipoEnvioCorreo.Value = MyDtDatosPrefer.Rows(0)("TipoEnvioCorreo")
        Else
            CmbTipoEnvioCorreo.Value = BusinessEnum.enumGAIATipoEnvioCorreo.AccederWeb
        End If
        If Length(MyDtDatosPrefer.Rows(0)("DiasReenvioCorreo")) > 0 Then
            NtbDiasReenvioAviso.Value = MyDtDatosPrefer.Rows(0)("DiasReenvioCorreo")
        Else
            NtbDiasReenvioAviso.Value = 5
        End If
        CmbTipoReenvioAviso.DataSource = GaiaNetExchange.GetGAIADtTipoReenvioAviso
        If Length(MyDtDatosPrefer.Rows(0)("TipoReenvioAviso")) > 0 Then
            CmbTipoReenvioAviso.Value = MyDtDatosPrefer.Rows(0)("TipoReenvioAviso")
        Else
            CmbTipoReenvioAviso.Value = 0
        End If
        If Length(MyDtDatosPrefer.Rows(0)("ConGarantiasVideo")) > 0 Then
            ChkConGarantiasVideo.Checked = MyDtDatosPrefer.Rows(0)("ConGarantiasVideo")
        Else
            ChkConGarantiasVideo.Checked = False
        End If

        ' The mail account fields have no fallback; an empty column leaves the designer value in
        ' place.
        If Length(MyDtDatosPrefer.Rows(0)("UserCorreo")) > 0 Then
            TxtUserCorreo.Text = MyDtDatosPrefer.Rows(0)("UserCorreo")
        End If
        If Length(MyDtDatosPrefer.Rows(0)("PassCorreo")) > 0 Then
            TxtPasswordCorreo.Text = MyDtDatosPrefer.Rows(0)("PassCorreo")
        End If
        If Length(MyDtDatosPrefer.Rows(0)("PuertoCorreo")) > 0 Then
            NtbPortCorreo.Text = MyDtDatosPrefer.Rows(0)("PuertoCorreo")
        End If
        If Length(MyDtDatosPrefer.Rows(0)("HostCorreo")) > 0 Then
            TxtServerCorreo.Text = MyDtDatosPrefer.Rows(0)("HostCorreo")
        End If
        If Length(MyDtDatosPrefer.Rows(0)("UseSSLCorreo")) > 0 Then
            ChkUseSSLCorreo.Checked = MyDtDatosPrefer.Rows(0)("UseSSLCorreo")
        End If

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, showing one message and returning
    ''' False. The password and the SSL flag are never checked, so an empty password is accepted.
    ''' </summary>
    Private Function ValidarDatos() As Boolean
        If Length(TxtCorreoOrigen.Text) = 0 Then
            ExpertisApp.GenerateMessage("La dirección de correo electrónico de Origen es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        ElseIf Length(TxtAsunto.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Asunto para los correos electrónicos es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        ElseIf Length(TxtCuerpo.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Cuerpo para los correos electrónicos es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        ElseIf MyCertificate Is Nothing Then
            ExpertisApp.GenerateMessage("El Certificado es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        ElseIf Length(CmbTipoEnvioCorreo.Value) = 0 Then
            ExpertisApp.GenerateMessage("La forma de Tipo de Envío del correo electrónico es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        ElseIf Length(CmbTipoReenvioAviso.Value) = 0 Then
            ExpertisApp.GenerateMessage("La forma de Tipo de Reenvio y Aviso del correo electrónico es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        ElseIf Length(NtbDiasReenvioAviso.Value) = 0 OrElse NtbDiasReenvioAviso.Value = 0 Then
            ExpertisApp.GenerateMessage("El número de días para el reenvio del correo electrónico es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        ElseIf Length(TxtUserCorreo.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Usuario de la cuenta de correo electrónico es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        ElseIf Length(NtbPortCorreo.Value) = 0 Then
            ExpertisApp.GenerateMessage("El número de puerto para el servidor de correo electrónico es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        ElseIf Length(TxtServerCorreo.Text) = 0 Then
            ExpertisApp.GenerateMessage("El servidor de correo electrónico es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Assumes ValidarDatos has returned True, so MyCertificate is not Nothing. Nothing is
    ''' persisted here; the edited table is only handed over through MyDataDoc.
    ''' </summary>
    Private Sub SaveData()
        MyDataDoc.Certificate = MyCertificate
        MyDtDatosPrefer.Rows(0)("CorreoOrigen") = TxtCorreoOrigen.Text
        ' Storing the thumbprint lets a later LoadData find the same certificate in the store.
        MyDtDatosPrefer.Rows(0)("HuellaCertificado") = MyCertificate.Thumbprint
        MyDtDatosPrefer.Rows(0)("AsuntoCorreo") = TxtAsunto.Text
        MyDtDatosPrefer.Rows(0)("CuerpoCorreo") = TxtCuerpo.Text
        MyDtDatosPrefer.Rows(0)("TipoEnvioCorreo") = CmbTipoEnvioCorreo.Value
        MyDtDatosPrefer.Rows(0)("DiasReenvioCorreo") = NtbDiasReenvioAviso.Value
        MyDtDatosPrefer.Rows(0)("TipoReenvioAviso") = CmbTipoReenvioAviso.Value
        MyDtDatosPrefer.Rows(0)("ConGarantiasVideo") = ChkConGarantiasVideo.Checked
        MyDtDatosPrefer.Rows(0)("UserCorreo") = TxtUserCorreo.Text
        MyDtDatosPrefer.Rows(0)("PassCorreo") = TxtPasswordCorreo.Text
        MyDtDatosPrefer.Rows(0)("PuertoCorreo") = NtbPortCorreo.Value
        MyDtDatosPrefer.Rows(0)("HostCorreo") = TxtServerCorreo.Text
        MyDtDatosPrefer.Rows(0)("UseSSLCorreo") = ChkUseSSLCorreo.Checked
        MyDataDoc.DtPreferences = MyDtDatosPrefer
    End Sub

    Private Sub frmRegisterPreferences_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' None means the close did not come from BtnAceptar or BtnCancelar, since those set OK or
        ' Cancel first. Answering Yes turns it into Cancel, and No sets e.Cancel so the form stays
        ' open.
        If DialogResult = Windows.Forms.DialogResult.None Then
            If ExpertisApp.GenerateMessage("¿Está seguro que desea salir?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub frmRegisterPreferences_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then
            ' Escape goes through Close, so it gets the same confirmation as the window's close
            ' box.
            Me.Close()
        End If
    End Sub

    Private Sub frmRegisterPreferences_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadData()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' If validation fails, DialogResult stays None and the form stays open with the message
        ' shown.
        If ValidarDatos() Then
            SaveData()
            ' Because this sets OK, FormClosing sees a value other than None and closes without
            ' asking.
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Cancel closes the form without the confirmation prompt, and DataDoc is left untouched.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnCertificado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCertificado.Click
        ' When the picker returns Nothing, the certificate chosen earlier is kept.
        Dim Picked As Security.Cryptography.X509Certificates.X509Certificate2 = GaiaNetExchange.GetCertificateGaia()
        If Not Picked Is Nothing Then
            MyCertificate = Picked
        End If
        ' MyCertificate is replaced by whatever comes back unless it is Nothing, but the label changes
        ' only for a certificate with an issuer.
        If Not MyCertificate Is Nothing AndAlso Length(MyCertificate.Issuer) > 0 Then
            ULblDescCertificado.Text = MyCertificate.Issuer
        End If
    End Sub
End Class
