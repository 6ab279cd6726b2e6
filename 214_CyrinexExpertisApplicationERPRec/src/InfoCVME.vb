' Shows the multi-company tracking data for one purchase order line in a grid and reports whether
' the user ticked a checkbox before closing. The caller sets IDLineaPedido before the form loads.
' Load fetches the data and either binds it or warns and closes. The close button stores the
' checkbox state, which callers read through SeleccionarAlCerrar.
Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio
Imports System.Data.SqlClient
Imports System.Resources
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Janus
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.BusinessEnum


Public Class InfoCVME
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Must be set before the form is shown, because Load passes it to the tracking query.
    ''' </summary>
    Public IDLineaPedido As Integer

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

    Private mSeleccionar As Boolean

    Public ReadOnly Property SeleccionarAlCerrar() As Boolean
        Get
            Return mSeleccionar
        End Get
    End Property

    Private Sub InfoCVME_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtINFO As DataTable = ExpertisApp.ExecuteTask(Of Integer, DataTable)(AddressOf PedidoCompraLinea.SeguimientoPedidoVenta, IDLineaPedido)

        If dtINFO IsNot Nothing AndAlso dtINFO.Rows.Count > 0 Then
            EnumData.PopulateValueList("enumBoolean", Me.grxInfo.Columns("EmpresaGrupo"))
            EnumData.PopulateValueList("enumBoolean", Me.grxInfo.Columns("EntregaProveedor"))
            ' The title and the combined client text use only the first row.
            Me.Text = "Pedido de compra Nº " & dtINFO.Rows(0)("NPCPrincipal")
            dtINFO.Columns.Add("DatosCliente", GetType(String))
            ' For example, IDCliente 100 and DescCliente Acme give the text 100 - Acme.
            dtINFO.Rows(0)("DatosCliente") = dtINFO.Rows(0)("IDCliente") & " - " & dtINFO.Rows(0)("DescCliente")
            Me.grxInfo.DataSource = dtINFO
        Else
            ExpertisApp.GenerateMessage("Este pedido no tiene información multiempresa asociada.", System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If
    End Sub

    Private Sub _Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' This is the only place the flag is set, so closing any other way leaves
        ' SeleccionarAlCerrar False.
        mSeleccionar = chkMarcar.Checked
        Me.Close()
    End Sub

    Private Sub grxInfo_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grxInfo.FormattingRow
    End Sub
End Class
