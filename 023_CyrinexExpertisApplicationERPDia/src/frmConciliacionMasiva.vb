' Shows an accounting account's code and description and collects a required cut-off date in a
' dialog. The caller sets IDCContable and DescCContable before showing the form, and reads
' FechaHasta after it closes. Accept stores the date and closes only when the field has a value.
' Otherwise it keeps the form open and warns the user.
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

Public Class frmConciliacionMasiva
#Region " Codigo generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    Private mstrIDCContable As String
    Private mstrDescCContable As String
    ''' <summary>
    ''' Keeps the Date default (#1/1/0001#) when the form is closed through Cancel, so callers can
    ''' tell no date was accepted.
    ''' </summary>
    Private mdatFechaHasta As Date

    Public Property IDCContable() As String
        Get
            Return (mstrIDCContable)
        End Get
        Set(ByVal Value As String)
            mstrIDCContable = Value
        End Set
    End Property

    Public Property DescCContable() As String
        Get
            Return (mstrDescCContable)
        End Get
        Set(ByVal Value As String)
            mstrDescCContable = Value
        End Set
    End Property

    ReadOnly Property FechaHasta() As Date
        Get
            Return (mdatFechaHasta)
        End Get
    End Property

    Private Sub frmConciliacionMasiva_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load reads the fields once, so both properties must be set before the form is shown.
        Label1.Text = mstrIDCContable & " " & mstrDescCContable
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        ' An empty value means no date was entered.
        If Len(fwiFechaHasta.Value) > 0 Then
            mdatFechaHasta = CDate(fwiFechaHasta.Value)
            Me.Close()
        Else
            ' Clears any result the button may have set, so a modal dialog stays open for
            ' correction.
            Me.DialogResult = DialogResult.None
            ExpertisApp.GenerateMessage("El campo Fecha Hasta es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            fwiFechaHasta.Focus()
        End If
    End Sub


End Class
End Namespace
