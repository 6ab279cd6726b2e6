' A dialog that lets the user pick a state for an asset. The caller sets IDActivo before the form
' loads. On load, the combo is filled with the states returned by MntoEstadoActivo.Filter, and the
' asset's description and current state are shown. Accept copies the chosen value into
' IDEstadoActivo and ends with OK; Cancel ends with Cancel.
Option Compare Text
Option Explicit On 
Option Strict Off

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine

Partial Public Class frmSelecEstadoActivo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier otra inicialización después de la llamada a InitializeComponent()

    End Sub

#Region " Variables "

    ''' <summary>
    ''' Set only by the accept button, so it stays Nothing after a cancel; read IDEstadoActivo only
    ''' after an OK result.
    ''' </summary>
    Private MStrIDEstado As String
    Private MStrIDActivo As String
#End Region

#Region " Properties "

    Public ReadOnly Property IDEstadoActivo() As String
        Get
            Return MStrIDEstado
        End Get
    End Property

    ''' <summary>
    ''' Must be set before Load runs, because the load handler looks the asset up by this key.
    ''' </summary>
    Public WriteOnly Property IDActivo() As String
        Set(ByVal Value As String)
            MStrIDActivo = Value
        End Set
    End Property

#End Region

#Region " Eventos "

    Private Sub frmSelecEstadoActivo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        Dim dtAct As DataTable
        Dim rows() As DataRow
        Dim o As New Cyrinex.Expertis.Business.Mnto.MntoEstadoActivo

        dt = o.Filter()

        CmbEstados.DataSource = dt

        dtAct = New Cyrinex.Expertis.Business.Negocio.Activo().SelOnPrimaryKey(MStrIDActivo)

        ' If no asset matches the key, both text boxes stay empty, but the state list is still
        ' filled.
        If dtAct.Rows.Count > 0 Then
            TxtActivoActual.Text = dtAct.Rows(0)("DescActivo")
            ' If the asset's current state is not among the states loaded above,
            ' rows is empty and the state box stays blank.
            rows = dt.Select("IDEstadoActivo = '" & dtAct.Rows(0)("IDEstadoActivo") & "'")
            If rows.Length > 0 Then TxtEstadoActivo.Text = rows(0)("DescEstadoActivo")
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' With no value chosen, a warning is shown and DialogResult is left unset, so the dialog
        ' stays open.
        If Cyrinex.Expertis.Engine.Global.Length(CmbEstados.Value) > 0 Then
            MStrIDEstado = CmbEstados.Value
            Me.DialogResult = DialogResult.OK
        Else : ExpertisApp.GenerateMessage("Debe seleccionar un valor de estado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
