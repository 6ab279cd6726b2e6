' A modal dialog that asks where to email a commercial offer and in which export format. On load
' it reads the customer and company addresses for IDOfertaComercial and preselects one. It
' defaults the format to PDF. OK stores the chosen address and format for the caller, closes only
' when both are valid, and sets DialogResult to OK.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Public Class EnviarMail

    ''' <summary>
    ''' Must be set before the form is shown, because the Load handler filters the address view by
    ''' it.
    ''' </summary>
    Public IDOfertaComercial As Integer
    Private mExportFormat As ReportExportFormatType
    Private mEmail As String

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Eventos del formulario"

    Private Sub EnviarMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim de As New DataEngine
        Dim dt As DataTable = de.Filter("frmOfertaContratoDireccion", New NumberFilterItem("IDOfertaComercial", IDOfertaComercial), Nothing, Nothing, False, False)
        ' With no matching row, both address boxes stay empty and this code checks no radio
        ' button.
        If dt.Rows.Count > 0 Then
            txtEmailCliente.Text = Nz(dt.Rows(0)("EmailCliente"), Nothing)
            txtEmailEmpresa.Text = Nz(dt.Rows(0)("EmailEmpresa"), Nothing)
            ' Preference order: the customer address if present, then the company address,
            ' otherwise the free-text address box.
            If Len(txtEmailCliente.Text) > 0 Then
                rbEmailCliente.Checked = True
            ElseIf Len(txtEmailEmpresa.Text) > 0 Then
                rbEmailEmpresa.Checked = True
            Else
                rbEmail.Checked = True
            End If
        End If

        Dim e1 As New UI.EnumData("ExportFormatType")
        cboFormato.DataSource = e1
        cboFormato.DropDownList.ColumnAutoResize = True
        cboFormato.Value = UI.ReportExportFormatType.Pdf
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If rbEmailCliente.Checked Then
            mEmail = txtEmailCliente.Text
        ElseIf rbEmailEmpresa.Checked Then
            mEmail = txtEmailEmpresa.Text
        Else
            mEmail = txtEmail.Text
        End If

        ' An empty address keeps the dialog open and leaves DialogResult unset, although mEmail
        ' has already been overwritten.
        If Len(Me.Email) = 0 Then
            ExpertisApp.GenerateMessage("La dirección de correo electrónico es obligatoria", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' This is read only after the address passes, so a rejected address leaves the previous
        ' format in place.
        mExportFormat = cboFormato.Value
        If mExportFormat = UI.ReportExportFormatType.None Then
            ExpertisApp.GenerateMessage("El formato no es válido.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

#End Region

    ''' <summary>
    ''' This is reliable only after the dialog closes with OK. After Cancel it holds whatever an
    ''' earlier click stored.
    ''' </summary>
    Public ReadOnly Property Email() As String
        Get
            Return mEmail
        End Get
    End Property
    Public ReadOnly Property ExportFormat() As ReportExportFormatType
        Get
            Return mExportFormat
        End Get
    End Property

End Class
