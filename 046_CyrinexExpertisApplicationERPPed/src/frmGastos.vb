''' <summary>
''' The costs of a purchase order line (the order screen's "Gastos" button): the line's article,
''' price and amount, and a grid of its costs (PedidoCompraLineaGasto: a description and an amount in
''' the order's currency, with its value in the currencies A and B at the order's rates), their total
''' and the line's amount with them. Accept saves the costs.
''' </summary>
Public Class frmGastos

    Private mdblCambioA As Double = 1
    Private mdblCambioB As Double = 1
    Private mdblImporteLinea As Double

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shows the costs of the order line IDLineaPedido of the order IDPedido (article, price and amount
    ''' of the line; the order's exchange rates as the screen shows them) for the user to change.
    ''' </summary>
    Public Sub AbrirGastos(ByVal IDLineaPedido As Object, ByVal IDPedido As Object, ByVal IDArticulo As String, ByVal DescArticulo As String, _
                           ByVal Precio As Object, ByVal Importe As Object, ByVal CambioA As Object, ByVal CambioB As Object)
        mdblImporteLinea = CDbl(Nz(Importe, 0))
        If IsNumeric(CambioA) Then mdblCambioA = CDbl(CambioA)
        If IsNumeric(CambioB) Then mdblCambioB = CDbl(CambioB)
        Me.txtIDArticulo.Text = IDArticulo
        Me.txtDescArticulo.Text = DescArticulo
        Me.ntxPrecio.Value = CDbl(Nz(Precio, 0))
        Me.ntxImporte.Value = mdblImporteLinea
        Me.EntityName = "PedidoCompraLinea"
        Me.ViewName = "tbPedidoCompraLinea"
        Me.jngGastos.Columns("IDLineaPedido").DefaultValue = IDLineaPedido
        Me.FilterCriteria = New NumberFilterItem("IDLineaPedido", FilterOperator.Equal, IDLineaPedido)
        Me.ShowDialog()
        Me.Dispose()
    End Sub

    Private Sub frmGastos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub
        RefrescarTotal()
    End Sub

    Private Sub jngGastos_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jngGastos.UpdatingCell
        If e.Column.Key = "Importe" Then
            If Length(e.Value) > 0 AndAlso Not IsNumeric(e.Value) Then
                e.Cancel = True
                Exit Sub
            End If
            Dim dblImporte As Double = CDbl(Nz(e.Value, 0))
            Me.jngGastos.SetValue("ImporteA", dblImporte * mdblCambioA)
            Me.jngGastos.SetValue("ImporteB", dblImporte * mdblCambioB)
        End If
    End Sub

    Private Sub jngGastos_RecordChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngGastos.RecordAdded, jngGastos.RecordUpdated, jngGastos.RecordsDeleted
        RefrescarTotal()
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.jngGastos.UpdateData()
        Me.UpdateData(True)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.RecordsState = RecordsState.Saved
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>The total of the costs shown and the line's amount with them.</summary>
    Private Sub RefrescarTotal()
        Dim total As Double
        Dim dt As DataTable = TryCast(Me.jngGastos.DataSource, DataTable)
        If Not dt Is Nothing Then
            For Each dr As DataRow In dt.Rows
                If dr.RowState <> DataRowState.Deleted Then total += CDbl(Nz(dr("Importe"), 0))
            Next
        End If
        Me.ntxTotalGastos.Value = total
        Me.ntxImporteConGastos.Value = mdblImporteLinea + total
    End Sub

End Class
