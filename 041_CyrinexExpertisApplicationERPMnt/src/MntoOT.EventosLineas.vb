Option Compare Text

' The work order's line grids (planned and actual): a new line takes the order and its grid's type
' and needs the reference of that type; a closed order, or an invoiced actual line, takes no edits;
' a click on a line's text opens it in the text editor, on a material's breakdown its lots or serial
' numbers; the contractors and their operators offered, the warehouses of the material's article;
' an actual material takes the price planned for its article, a category its default hour.
Partial Public Class MntoOT

#Region " Líneas "

    ''' <summary>The line type of the grid and the reference that type needs, with its message.</summary>
    Private Function TipoYCampoObligatorio(ByVal grid As Engine.UI.Grid, ByRef tipo As Integer, ByRef campo As String) As String
        If grid Is GridManoObra OrElse grid Is GridManoObraCtrl Then
            tipo = If(grid Is GridManoObra, enumOTTipoLineasPrev.ManoObra, enumOTTipoLineasControl.MOD)
            campo = "IDOficio"
            Return "El Oficio es un dato obligatorio."
        ElseIf grid Is GridMateriales OrElse grid Is GridMaterialesCtrl Then
            tipo = If(grid Is GridMateriales, enumOTTipoLineasPrev.Material, enumOTTipoLineasControl.Material)
            campo = "IDArticulo"
            Return "El Artículo es un dato obligatorio."
        ElseIf grid Is GridContratas OrElse grid Is GridContratasCtrl Then
            tipo = If(grid Is GridContratas, enumOTTipoLineasPrev.Subcontratas, enumOTTipoLineasControl.Contrata)
            campo = "IDContrata"
            Return "La Contrata es un dato obligatorio."
        Else
            tipo = If(grid Is GridGastos, enumOTTipoLineasPrev.Gastos, enumOTTipoLineasControl.Gasto)
            campo = "IDGasto"
            Return "El Gasto es un dato obligatorio."
        End If
    End Function

    ''' <summary>A new line belongs to the order and is of its grid's type.</summary>
    Private Sub GridLineas_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridManoObra.AddingRecord, GridMateriales.AddingRecord, GridContratas.AddingRecord, GridGastos.AddingRecord, GridContratasCtrl.AddingRecord, GridGastosCtrl.AddingRecord
        Dim grid As Engine.UI.Grid = DirectCast(sender, Engine.UI.Grid)
        Dim tipo As Integer
        TipoYCampoObligatorio(grid, tipo, Nothing)
        If Length(grid.GetValue("IDOT")) = 0 Then grid.SetValue("IDOT", CurrentRow("IDOT"))
        If Length(grid.GetValue("Tipo")) = 0 Then grid.SetValue("Tipo", tipo)
        LineaCompleta(grid, e)
    End Sub

    ''' <summary>A line is kept only with the reference of its type (trade, article, contractor, expense).</summary>
    Private Sub GridLineas_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridManoObra.UpdatingRecord, GridMateriales.UpdatingRecord, GridContratas.UpdatingRecord, GridGastos.UpdatingRecord, GridManoObraCtrl.UpdatingRecord, GridContratasCtrl.UpdatingRecord, GridGastosCtrl.UpdatingRecord
        LineaCompleta(DirectCast(sender, Engine.UI.Grid), e)
    End Sub

    Private Sub LineaCompleta(ByVal grid As Engine.UI.Grid, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim campo As String = Nothing
        Dim mensaje As String = TipoYCampoObligatorio(grid, 0, campo)
        If Length(grid.GetValue(campo)) = 0 Then
            ExpertisApp.GenerateMessage(mensaje, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' A closed order's lines, and an actual line already invoiced, take no edits; the stock state,
    ''' movement and invoices of a line are written by the processes, never typed.
    ''' </summary>
    Private Sub GridLineas_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridManoObra.EditingCell, GridMateriales.EditingCell, GridContratas.EditingCell, GridGastos.EditingCell, GridManoObraCtrl.EditingCell, GridMaterialesCtrl.EditingCell, GridContratasCtrl.EditingCell, GridGastosCtrl.EditingCell
        Dim grid As Engine.UI.Grid = DirectCast(sender, Engine.UI.Grid)
        If Nz(CurrentRow("Cierre"), False) OrElse (grid.Columns("Facturado") IsNot Nothing AndAlso Nz(grid.GetValue("Facturado"), False)) Then
            e.Cancel = True
            Exit Sub
        End If
        Select Case e.Column.Key
            Case "EstadoStock", "IDMovimiento", "IDFacturaVenta", "IDFacturaCompra", "Desglose"
                e.Cancel = True
        End Select
    End Sub

    ''' <summary>
    ''' A click on a line's text opens it in the text editor (read only on a closed order or an
    ''' invoiced line), and the text accepted is the line's; on a material's breakdown, its lots or
    ''' serial numbers.
    ''' </summary>
    Private Sub GridLineas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridManoObra.Click, GridMateriales.Click, GridContratas.Click, GridGastos.Click, GridManoObraCtrl.Click, GridMaterialesCtrl.Click, GridContratasCtrl.Click, GridGastosCtrl.Click
        Dim grid As Engine.UI.Grid = DirectCast(sender, Engine.UI.Grid)
        Dim area As Janus.Windows.GridEX.GridArea = grid.HitTest()
        If area <> Janus.Windows.GridEX.GridArea.Cell AndAlso area <> Janus.Windows.GridEX.GridArea.Row Then Exit Sub
        Dim col As Janus.Windows.GridEX.GridEXColumn = grid.ColumnFromPoint()
        If col Is Nothing Then Exit Sub
        ClicEnColumna(grid, col.Key)
    End Sub

    Private Sub ClicEnColumna(ByVal grid As Engine.UI.Grid, ByVal columna As String)
        Select Case columna
            Case "Texto"
                Dim frm As New CommonClasses.FormularioTexto
                frm.Text = "Observaciones Línea Orden de Trabajo"
                frm.SoloLectura = Nz(CurrentRow("Cierre"), False) OrElse (grid.Columns("Facturado") IsNot Nothing AndAlso Nz(grid.GetValue("Facturado"), False))
                frm.Texto = grid.GetValue("Texto") & String.Empty
                If frm.ShowDialog() = DialogResult.OK AndAlso Not frm.SoloLectura Then
                    If Not String.Equals(grid.GetValue("Texto") & String.Empty, frm.Texto, System.StringComparison.Ordinal) Then grid.SetValue("Texto", frm.Texto)
                End If
                frm.Dispose()
            Case "Desglose"
                If grid Is GridMaterialesCtrl Then Desglose()
        End Select
    End Sub

    ''' <summary>The breakdown shows the serial numbers' icon or the lots' one, as the article manages them.</summary>
    Private Sub GridMaterialesCtrl_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridMaterialesCtrl.FormattingRow
        If GridMaterialesCtrl.Columns("Desglose") Is Nothing Then Exit Sub
        If Nz(e.Row.Cells("NSerieObligatorio").Value, False) Then
            e.Row.Cells("Desglose").ImageIndex = 2
        ElseIf Nz(e.Row.Cells("GestionStockPorLotes").Value, False) Then
            e.Row.Cells("Desglose").ImageIndex = 3
        End If
    End Sub

#End Region

#Region " Búsquedas "

    ''' <summary>
    ''' The contractors offered are the suppliers of the contractors' type (parameter); an actual
    ''' contract's operators, the external ones, of its contractor when it has one.
    ''' </summary>
    Private Sub GridContratas_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridContratas.AdvSearchSetPredefinedFilter, GridContratasCtrl.AdvSearchSetPredefinedFilter
        Dim grid As Engine.UI.Grid = DirectCast(sender, Engine.UI.Grid)
        Select Case e.Key
            Case "IDContrata"
                If Length(mstrIDTipoProv) > 0 Then e.Filter.Add(New StringFilterItem("IDTipoProveedor", mstrIDTipoProv))
            Case "IDOperario"
                e.Filter.Add(New BooleanFilterItem("Externo", True))
                If Length(grid.GetValue("IDContrata")) > 0 Then e.Filter.Add(New StringFilterItem("IDProveedor", grid.GetValue("IDContrata")))
        End Select
    End Sub

    ''' <summary>The warehouses offered for an actual material are those of its article.</summary>
    Private Sub GridMaterialesCtrl_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridMaterialesCtrl.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDAlmacen"
                If Length(GridMaterialesCtrl.GetValue("IDArticulo")) = 0 Then Exit Sub
                Dim almacenes As DataTable = New Cyrinex.Expertis.Business.Negocio.ArticuloAlmacen().Filter(New StringFilterItem("IDArticulo", GridMaterialesCtrl.GetValue("IDArticulo")))
                Dim ids As Object() = (From r As DataRow In almacenes.Rows Select r("IDAlmacen")).ToArray()
                If ids.Length > 0 Then e.Filter.Add(New InListFilterItem("IDAlmacen", ids, FilterType.String))
        End Select
    End Sub

#End Region

#Region " Valores de las líneas reales "

    ''' <summary>
    ''' An actual material whose article the order plans takes its planned price and discounts (a
    ''' planned price of 0 leaves the line's own), and its amounts are worked out again.
    ''' </summary>
    Private Sub GridMaterialesCtrl_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridMaterialesCtrl.CellUpdated
        If e.Column.Key <> "IDArticulo" OrElse Length(GridMaterialesCtrl.GetValue("IDArticulo")) = 0 Then Exit Sub
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDOT", CurrentRow("IDOT")))
        f.Add(New NumberFilterItem("Tipo", CInt(enumOTTipoLineasPrev.Material)))
        f.Add(New StringFilterItem("IDArticulo", GridMaterialesCtrl.GetValue("IDArticulo")))
        Dim previsto As DataTable = New MntoOTPrevLinea().Filter(f)
        If previsto.Rows.Count = 0 Then Exit Sub
        Dim p As DataRow = previsto.Rows(0)
        If CDbl(Nz(p("TasaPrevMatA"), 0)) > 0 Then GridMaterialesCtrl.InvokeBusinessRules("PrecioMatA", p("TasaPrevMatA"), GridMaterialesCtrl.GetValue("PrecioMatA"))
        For Each dto As String In New String() {"Dto1", "Dto2", "Dto3"}
            GridMaterialesCtrl.InvokeBusinessRules(dto, Nz(p(dto), 0), GridMaterialesCtrl.GetValue(dto))
        Next
    End Sub

    ''' <summary>
    ''' Labour or a contract of a category with a default hour type takes that hour, and is priced at
    ''' it again.
    ''' </summary>
    Private Sub GridCtrlCategoria_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridManoObraCtrl.CellUpdated, GridContratasCtrl.CellUpdated
        Dim grid As Engine.UI.Grid = DirectCast(sender, Engine.UI.Grid)
        If e.Column.Key <> "IDCategoria" OrElse Length(grid.GetValue("IDCategoria")) = 0 Then Exit Sub
        Dim hora As String = ExpertisApp.ExecuteTask(Of String, String)(AddressOf HoraCategoria.GetHoraPredeterminada, CStr(grid.GetValue("IDCategoria")))
        If Length(hora) > 0 AndAlso hora <> grid.GetValue("IDHora") & String.Empty Then
            grid.InvokeBusinessRules("IDHora", hora, grid.GetValue("IDHora"))
        End If
    End Sub

#End Region

End Class
