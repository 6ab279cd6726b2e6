' A form that gathers article, warehouse, type, family, subfamily, quantity-threshold and
' cutoff-date filters, passes them to an availability analysis task when a query runs, and shows
' the returned table in the grid. Grid rows are coloured by the sign of QDisponible. The warehouse
' search only offers active records. Three numeric boxes are reformatted after validation. Option
' Compare Text makes string comparisons here case-insensitive.
Option Compare Text
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessEntity
Imports Cyrinex.Expertis.Business.Negocio
Imports System.Data.SqlTypes

Public Class DisponibilidadArticuloAlmacen

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        SetCIPrimaryObject(Me.Grid, False)

    End Sub

    Protected Overrides Sub OnQueryExecuting(ByVal e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)
        MyBase.OnQueryExecuting(e)

        ' If the base handler cancelled the query, no task runs and the grid keeps its current
        ' data.
        If e.Cancel Then Exit Sub

        Dim obj As New Cyrinex.Expertis.Business.Negocio.DisponibilidadporArticuloAlmacen
        obj.IDArticulo = advArticulo.Text
        obj.IDAlmacen = advAlmacen.Text
        obj.IDTipo = advTipo.Text
        obj.IDFamilia = advFamilia.Text
        obj.IDSubfamilia = advSubfamilia.Text
        obj.Pendiente = txtPendiente.Text
        obj.Disponible = txtDisponible.Text
        obj.FechaHasta = CType(clbFecha.Value, Date)
        obj.DifPtoPedido = txtDifPtoPedido.Text
        obj.DifStockSeg = txtDifStockSeg.Text

        Try
            Dim dt As DataTable = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.DisponibilidadporArticuloAlmacen, DataTable)( _
            AddressOf Cyrinex.Expertis.Business.Negocio.Disponibilidad.AnalisisPorArticuloAlmacen, obj)

            ' Each successful query replaces the grid's data source. On an exception, only the
            ' message is shown and the previous rows stay.
            Me.Grid.DataSource = dt
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub advAlmacen_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advAlmacen.SetPredefinedFilter
        e.Filter.Add(New BooleanFilterItem("Activo", True))
    End Sub

    Private Sub _formattingRow(ByVal sender As Object, ByVal e As RowLoadEventArgs) Handles Grid.FormattingRow
        ' Zero counts as negative, so 0 gets the "Negativo" style and 0.5 gets "Positivo".
        If e.Row.Cells("QDisponible").Value <= 0 Then
            e.Row.Cells("QDisponible").FormatStyle = Grid.FormatStyles("Negativo")
        Else
            e.Row.Cells("QDisponible").FormatStyle = Grid.FormatStyles("Positivo")
        End If
    End Sub

    ''' <summary>
    ''' Clears the warehouse and the three threshold boxes. The other filter inputs are not reset by
    ''' this handler.
    ''' </summary>
    Private Sub DisponibilidadArticuloAlmacen_FilterClearing(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.FilterClearing
        advAlmacen.Text = Nothing
        txtPendiente.Text = Nothing
        txtDifPtoPedido.Text = Nothing
        txtDifStockSeg.Text = Nothing

    End Sub

    ''' <summary>
    ''' Numeric text is rewritten with group separators and one to four decimals: 1234.56789 becomes
    ''' "1,234.5679" and 1234 becomes "1,234.0" under an English culture. Non-numeric text is left
    ''' as typed.
    ''' </summary>
    Private Sub txtPendiente_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPendiente.Validated
        If IsNumeric(txtPendiente.Text) Then
            txtPendiente.Text = Format(CDbl(txtPendiente.Text), "#,0.0###")
        End If
    End Sub

    ''' <summary>
    ''' Same formatting rule as the pending-quantity box.
    ''' </summary>
    Private Sub txtDifPtoPedido_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDifPtoPedido.Validated
        If IsNumeric(txtDifPtoPedido.Text) Then
            txtDifPtoPedido.Text = Format(CDbl(txtDifPtoPedido.Text), "#,0.0###")
        End If
    End Sub

    ''' <summary>
    ''' Same formatting rule as the pending-quantity box.
    ''' </summary>
    Private Sub txtDifStockSeg_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDifStockSeg.Validated
        If IsNumeric(txtDifStockSeg.Text) Then
            txtDifStockSeg.Text = Format(CDbl(txtDifStockSeg.Text), "#,0.0###")
        End If
    End Sub
End Class
