Option Compare Text

''' <summary>
''' The shipment's codification of compatible articles (winery): for an order line, the lots in stock
''' of the articles compatible with its article (tbArticuloCompatible, through vFrmArtCodifComp,
''' with the factor that turns the compatible article's quantity into the line's stock units); the
''' user types the quantity to take of each, and the winery deposit and operation type they go
''' through. OK returns the rows with a quantity (ArticulosCompatibles).
''' </summary>
Partial Public Class frmArtCodifComp

    Public IDLineaPedido As Integer
    Public IDArticulo As String
    Public DescArticulo As String
    Public UDMedidaArticulo As String
    Public CantidadTotal As Double
    Public UDExpedicion As String

    Private mdtLotes As DataTable
    Private mSeleccion As New List(Of DataRow)

    ''' <summary>The lots chosen (IDArticulo, IDAlmacen, Lote, Ubicacion, StockFisico, Factor, Cantidad), Cantidad above 0.</summary>
    Public ReadOnly Property ArticulosCompatibles() As List(Of DataRow)
        Get
            Return mSeleccion
        End Get
    End Property

    Public ReadOnly Property IDDeposito() As String
        Get
            Return txtIDDeposito.Text
        End Get
    End Property

    Public ReadOnly Property IDTipoOperacion() As String
        Get
            Return txtIDTipoOperacion.Text
        End Get
    End Property

    Private Sub frmArtCodifComp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblArticulo.Text = IDArticulo & " - " & DescArticulo
        lblCantidad.Text = CantidadTotal & " " & UDMedidaArticulo & IIf(Length(UDExpedicion) > 0, " (" & UDExpedicion & ")", String.Empty)
        Dim motor As New Cyrinex.Expertis.Engine.BE.DataEngine
        mdtLotes = motor.Filter("vFrmArtCodifComp", New StringFilterItem("IDArticuloOrigen", IDArticulo), Nothing, "IDArticulo, Lote, Ubicacion")
        If Not mdtLotes.Columns.Contains("Cantidad") Then mdtLotes.Columns.Add("Cantidad", GetType(Double))
        For Each dr As DataRow In mdtLotes.Rows
            dr("Cantidad") = 0
        Next
        For Each dc As DataColumn In mdtLotes.Columns
            dc.ReadOnly = (dc.ColumnName <> "Cantidad")
        Next
        grdLotes.DataSource = mdtLotes
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        grdLotes.EndEdit()
        mSeleccion.Clear()
        For Each dr As DataRow In mdtLotes.Rows
            If Nz(dr("Cantidad"), 0) > 0 Then mSeleccion.Add(dr)
        Next
        If mSeleccion.Count = 0 Then
            ExpertisApp.GenerateMessage("Indique la cantidad de algún artículo compatible.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
