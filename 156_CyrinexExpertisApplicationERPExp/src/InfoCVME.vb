' Shows the multi-company tracking data for one sales order line in a grid. The data comes from a
' business task keyed by IDLineaPedido, which the caller must set before the form loads. The form
' title and visible columns depend on whether that line is the main or the secondary order of the
' pair. The close button stores the checkbox state, which the caller reads through
' SeleccionarAlCerrar after the form closes.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.UI

Public Class InfoCVME
    Inherits FormBase

    ''' <summary>
    ''' Read only in the Load handler, so setting it after the form is shown has no effect.
    ''' </summary>
    Public IDLineaPedido As Integer
    ''' <summary>
    ''' Stays False unless the form is closed through cmdClose.
    ''' </summary>
    Private mSeleccionar As Boolean

    Public ReadOnly Property SeleccionarAlCerrar() As Boolean
        Get
            Return mSeleccionar
        End Get
    End Property

    Private Sub InfoCVME_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dtInfo As DataTable = ExpertisApp.ExecuteTask(Of Integer, DataTable)(AddressOf PedidoVentaLinea.SeguimientoPedidoCompra, IDLineaPedido)
        If Not dtInfo Is Nothing AndAlso dtInfo.Rows.Count > 0 Then
            EnumData.PopulateValueList("enumBoolean", grxInfo.Columns("EmpresaGrupo"))
            EnumData.PopulateValueList("enumBoolean", grxInfo.Columns("EntregaProveedor"))

            ' Only the first row is checked. When the line is the main order, the company columns
            ' are hidden and a provider summary column is built. When it is the secondary order,
            ' the provider columns are hidden and a company summary is built instead. If neither
            ' matches, the grid is bound as returned.
            If Not dtInfo.Rows(0).IsNull("IDLineaPVPrincipal") AndAlso dtInfo.Rows(0)("IDLineaPVPrincipal") = IDLineaPedido Then
                Me.Text = "Pedido de venta Nº " & dtInfo.Rows(0)("NPVPrincipal")
                grxInfo.Columns("NPVPrincipal").Visible = False
                grxInfo.Columns("DescBaseDatosPrincipal").Visible = False
                grxInfo.Columns("DatosEmpresa").Visible = False
                ' The computed column is added to the returned table and filled for row 0 only.
                dtInfo.Columns.Add("DatosProveedor", GetType(String))
                dtInfo.Rows(0)("DatosProveedor") = dtInfo.Rows(0)("IDProveedor") & " - " & dtInfo.Rows(0)("DescProveedor")
            ElseIf dtInfo.Rows(0)("IDLineaPVSecundaria") = IDLineaPedido Then
                Me.Text = "Pedido de venta Nº " & dtInfo.Rows(0)("NPVSecundaria")
                grxInfo.Columns("DatosProveedor").Visible = False
                grxInfo.Columns("NPVSecundaria").Visible = False
                grxInfo.Columns("DescBaseDatosSecundaria").Visible = False
                dtInfo.Columns.Add("DatosEmpresa", GetType(String))
                ' Nz turns null parts into empty strings, so Empresa 5 with no description gives
                ' "5 - ".
                dtInfo.Rows(0)("DatosEmpresa") = Nz(dtInfo.Rows(0)("Empresa"), vbNullString) & " - " & Nz(dtInfo.Rows(0)("DescEmpresa"), vbNullString)
            End If

            grxInfo.DataSource = dtInfo
        Else
            ' The form still closes even when there is no data to show.
            ExpertisApp.GenerateMessage("Este pedido no tiene información multiempresa asociada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If
    End Sub

    Private Sub _Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        mSeleccionar = chkMarcar.Checked
        Me.Close()
    End Sub
End Class
