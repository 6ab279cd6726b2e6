' Lists the component lines of production orders for stock control, filtered by operator, order,
' article, component, warehouse, start-date range, lot management, stock state and movement type.
' On load it fills the combos, takes the order number and route id from a Hashtable in Params,
' runs the query, adds the form and grid actions, and shows or hides the second-unit columns. Only
' CantidadMarca1, CantidadMarca2 and the check column can be edited. Their column button opens the
' lot dialog (mLotes) or the serial dialog (mSeries); both are bound to Grid and take their
' document data from the current row through ShowLotesDialog. mIDOrdenRuta is shared state: it is
' set from Params, used as a filter, and reset to 0 whenever the order number, the dates or the
' filter change. Option Compare Text makes the string comparisons below, such as IDArticulo
' against IDComponente, case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio.Articulo
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI

Public Class CIOFCtrlEstructura

#Region "Constantes de iconos"
    ''' <summary>
    ''' Indices into the grid's image list, set on the IDComponente cell in Grid_FormattingRow; LOTE
    ''' and SERIE are also used as column-button images in Grid_EditingCell.
    ''' </summary>
    Private Const ACTUALIZADO_ICONINDEX As Integer = 1
    Private Const LOTE_ICONINDEX As Integer = 2
    Private Const SERIE_ICONINDEX As Integer = 3
    Private Const NEGATIVO_ICONINDEX As Integer = 4
#End Region

    'Clase que maneja los lotes asignables para la orden
    Private WithEvents mLotes As LoteStockableUserDialog
    'Clase que maneja los números de serie asociados
    Private WithEvents mSeries As NSerieStockableUserDialogIN
    ''' <summary>
    ''' Zero means no route filter. A positive value comes only from Params and is added as a
    ''' numeric filter in QueryExecuting.
    ''' </summary>
    Private mIDOrdenRuta As Integer

    ''' <summary>
    ''' Builds both stock dialogs once and binds them to Grid. The dialogs read the component id and
    ''' quantities from the grid columns named in their DataSchema, so renaming those columns would
    ''' break them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        mLotes = New LoteStockableUserDialog

        'Agregado por mí
        mLotes.MostrarDesglosePrecintas = True
        mLotes.DataSource = Grid
        mLotes.DataSchema.IDArticulo = "IDComponente"
        ' Lots map both quantities, while series map only CantidadMarca1, so the second unit never
        ' reaches the serial dialog.
        mLotes.DataSchema.Cantidad = "CantidadMarca1"
        mLotes.DataSchema.Cantidad2 = "CantidadMarca2"

        'Serie
        mSeries = New NSerieStockableUserDialogIN

        mSeries.Text = "MOVIENTOS STOCKS ASOCIADOS A UNA ORDEN"
        ' These are only defaults: Grid_ColumnButtonClick resets the text, movement class and
        ' selection column from the sign of the row's quantity before each ShowDialog.
        mSeries.ClaseMovimiento = [Shared].ClaseMovimiento.Salida
        mSeries.DataSource = Grid
        mSeries.DataSchema.IDArticulo = "IDComponente"
        mSeries.DataSchema.Cantidad = "CantidadMarca1"
        mSeries.UsarColumnaSeleccion = True
        mSeries.ValorPorDefectoSeleccionEstado = "4" ' Sólo ubicadas
        ' Limits the serial dialog to rows whose Disponible flag is True.
        mSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
        mSeries.ModoRecuentoSalidas = [Shared].ModoRecuentoSalidas.Salida

    End Sub

#Region "Carga, descarga y filtrar"
    ''' <summary>
    ''' GestionPorLotes and TipoMov start at All, which QueryExecuting treats as no filter;
    ''' EstadoStock gets no default, so it adds no filter until the user picks a state.
    ''' </summary>
    Private Sub LoadEnums()
        Me.cboGestionPorLotes.DataSource = EnumData.EnumView("enumBoolean")
        Me.cboEstadoStock.DataSource = EnumData.EnumView("enumaclEstadoStock")
        Me.cboTipoMov.DataSource = EnumData.EnumView("enumofTipoControlEstructura")

        Me.cboGestionPorLotes.Value = enumBoolean.All
        Me.cboTipoMov.Value = enumofTipoControlEstructura.All
    End Sub

    ''' <summary>
    ''' Acts only when Params is a Hashtable. NOrden is assigned before IDOrdenRuta is read because
    ''' AdvNOrden_TextChanged resets mIDOrdenRuta to 0; in the reverse order the route id from
    ''' Params would be lost before Execute runs the query.
    ''' </summary>
    Private Sub LoadDatos()

        If Not Params Is Nothing Then
            If TypeOf Params Is Hashtable Then

                If (Params.ContainsKey("NOrden")) Then
                    Me.AdvNOrden.Text = Params("NOrden")
                End If

                If (Params.ContainsKey("IDOrdenRuta")) Then
                    Me.mIDOrdenRuta = Params("IDOrdenRuta")
                End If

                Execute()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Read from Parametro only in SettingDobleUnidad and False until then; it gates Cantidad2 in
    ''' mLotes_ShowLotesDialog and all work in AplicarCambioSegundaUnidad.
    ''' </summary>
    Private mblnStkDobleUnidad As Boolean
    Private Sub SettingDobleUnidad()
        ' Control de doble unidad
        Dim oPar As New Parametro
        Me.mblnStkDobleUnidad = oPar.GestionDobleUnidad
        If Grid.Columns.Contains("StockFisico2") Then
            Grid.Columns("StockFisico2").Visible = mblnStkDobleUnidad
            ' Places the second-unit column right after its first-unit column, e.g. StockFisico at
            ' position 6 puts StockFisico2 at 7.
            Grid.Columns("StockFisico2").Position = Grid.Columns("StockFisico").Position + 1
        End If
        If Grid.Columns.Contains("QMovimiento2") Then
            Grid.Columns("QMovimiento2").Visible = mblnStkDobleUnidad
            Grid.Columns("QMovimiento2").Position = Grid.Columns("QMovimiento").Position + 1
        End If
        ' CantidadMarca2 only changes visibility; its position is left as designed.
        If Grid.Columns.Contains("CantidadMarca2") Then Grid.Columns("CantidadMarca2").Visible = mblnStkDobleUnidad
    End Sub

    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Actualizar Stock", AddressOf AccionActualizarStock)
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Orden", AddressOf AbrirOrden)
        Me.Grid.Actions.Add("Abrir Componente", AddressOf AbrirComponente, ExpertisApp.GetIcon("xArticulos.ico"))
    End Sub

    Private Sub AbrirComponente()
        ' Length guards against an empty or null component id, so no form opens for a blank row.
        If Length(Grid.Value("IDComponente")) > 0 Then
            ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", Grid.Value("IDComponente")))
        End If
    End Sub

    Private Sub AbrirOrden()
        If Length(Grid.Value("IDOrden")) > 0 Then
            ExpertisApp.OpenForm("MORDFABR", New FilterItem("IDOrden", FilterOperator.Equal, Grid.Value("IDOrden")))
        End If
    End Sub

    ''' <summary>
    ''' LoadEnums must run before LoadDatos so the combo defaults are in place when the first query
    ''' runs; SettingDobleUnidad runs last, after that query.
    ''' </summary>
    Private Sub CIOFCtrlEstructura_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadEnums()
        Me.LoadDatos()
        LoadToolbarActions()
        LoadGridActions()

        SettingDobleUnidad()

    End Sub

    ''' <summary>
    ''' Builds the query filter from the form fields. Text fields become equality filters, and the
    ''' two dates bound FechaInicio inclusively at both ends.
    ''' </summary>
    Private Sub CIOFCtrlEstructura_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        'Operarios 
        e.Filter.Add("IDOperario", FilterOperator.Equal, Me.AdvOperario.Text, FilterType.String)

        'N Orden
        e.Filter.Add("NOrden", FilterOperator.Equal, Me.AdvNOrden.Text, FilterType.String)
        ' The route filter applies only while mIDOrdenRuta is positive, that is, after an open
        ' from Params and before any reset.
        If Me.mIDOrdenRuta > 0 Then
            e.Filter.Add("IDOrdenRuta", FilterOperator.Equal, Me.mIDOrdenRuta, FilterType.Numeric)
        End If
        'Artículo
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Text, FilterType.String)

        'Componente
        e.Filter.Add("IDComponente", FilterOperator.Equal, Me.AdvComponente.Text, FilterType.String)

        'Almacén
        e.Filter.Add("IDAlmacen", FilterOperator.Equal, Me.AdvAlmacen.Text, FilterType.String)

        'Fechas Desde hasta
        e.Filter.Add("FechaInicio", Cyrinex.Expertis.Engine.FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaInicio", Cyrinex.Expertis.Engine.FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.Date)

        'Gestion por lotes
        If Me.cboGestionPorLotes.Value <> enumBoolean.All Then
            ' Passes the comparison result, so SI filters on True and any other value except All
            ' filters on False.
            e.Filter.Add("GestionStockPorLotes", FilterOperator.Equal, Me.cboGestionPorLotes.Value = enumBoolean.SI, FilterType.Boolean)
        End If

        'Estado del stock
        If Not IsNothing(Me.cboEstadoStock.Value) Then
            ' Ubicada means a stock movement line exists and stock is managed. NoUbicada means
            ' stock is managed but there is no movement line. SinGestionDeStock ignores the
            ' movement line and keeps only rows without stock management.
            If Me.cboEstadoStock.Value = enumaclEstadoStock.Ubicada Then
                e.Filter.Add(New Cyrinex.Expertis.Engine.IsNullFilterItem("IDLineaMovimiento", False))
                e.Filter.Add(New Cyrinex.Expertis.Engine.BooleanFilterItem("GestionStock", True))
            ElseIf Me.cboEstadoStock.Value = enumaclEstadoStock.NoUbicada Then
                e.Filter.Add(New Cyrinex.Expertis.Engine.IsNullFilterItem("IDLineaMovimiento", True))
                e.Filter.Add(New Cyrinex.Expertis.Engine.BooleanFilterItem("GestionStock", True))
            ElseIf Me.cboEstadoStock.Value = CStr(enumaclEstadoStock.SinGestionDeStock) Then
                e.Filter.Add(New Cyrinex.Expertis.Engine.BooleanFilterItem("GestionStock", False))
            End If
        End If

        'Tipo movimiento
        If Me.cboTipoMov.Value = enumofTipoControlEstructura.Movimientos Then
            ' The movement-type condition goes on InnerFilter. Movimientos keeps rows with an
            ' IDOrdenEstructura, PendienteMovimentar keeps rows without one, and All adds nothing.
            e.Filter.InnerFilter.Add(New Cyrinex.Expertis.Engine.IsNullFilterItem("IDOrdenEstructura", False))
        ElseIf Me.cboTipoMov.Value = enumofTipoControlEstructura.PendienteMovimentar Then
            e.Filter.InnerFilter.Add(New Cyrinex.Expertis.Engine.IsNullFilterItem("IDOrdenEstructura", True))
        End If

    End Sub

    ''' <summary>
    ''' Resets the two combos to All; cboEstadoStock and mIDOrdenRuta are not touched here (the
    ''' route id is cleared in FilterCleared).
    ''' </summary>
    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)

        cboGestionPorLotes.Value = enumBoolean.All
        cboTipoMov.Value = enumofTipoControlEstructura.All

        Me.AdvOperario.Focus()

    End Sub
    Private Sub CIOFCtrlEstructura_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        mIDOrdenRuta = 0
    End Sub

#End Region

    ''' <summary>
    ''' A row that already has a movement line but no IDOrdenEstructura cannot be checked.
    ''' Grid_EditingCell uses the same condition to lock its quantity cells.
    ''' </summary>
    Private Sub CIOFCtrlEstructura_CheckingRecord(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingEventArgs) Handles Me.CheckingRecord
        If Length(e.Row.Cells("IDLineaMovimiento").Value) > 0 AndAlso Length(e.Row.Cells("IDOrdenEstructura").Value) = 0 Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' On uncheck, drops the row's breakdown, keyed by the same three ids that
    ''' Grid_ColumnButtonClick passes to ShowDialog. Lots take precedence, so a serial breakdown is
    ''' only removed for rows without lot management.
    ''' </summary>
    Private Sub CIOFCtrlEstructura_RecordChecked(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckedEventArgs) Handles Me.RecordChecked 'Al bate los lotes y los numeros de serie asociados a la linea que se ha marcado al cancelar
        If e.CheckState = CheckStates.Unchecked Then
            If CType(e.Row.Cells("GestionStockPorLotes").Value, Boolean) Then
                mLotes.LoteCollection.RemoveAt(e.RowData("IDOFControlEstructura"), e.RowData("IDComponente"), e.RowData("IDAlmacen"))
            Else
                If CBool(e.Row.Cells("NSerieObligatorio").Value) Then
                    mSeries.SerieCollection.RemoveAt(e.RowData("IDOFControlEstructura"), e.RowData("IDComponente"), e.RowData("IDAlmacen"))
                End If
            End If
        End If
    End Sub

    Private Sub CheckAllRecords(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CheckAll.Click
        ' Only shows a notice; this handler marks nothing.
        ExpertisApp.GenerateMessage("Las líneas actualizadas no se marcarán.")
    End Sub

    ''' <summary>
    ''' Formatting precedence is: an existing movement line gets the updated icon, a row without
    ''' stock management gets the SinGestion style, then lot, then serial. Only plain stock rows
    ''' reach the negative check.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            If Length(e.Row.Cells("IDLineaMovimiento").Value) > 0 Then
                e.Row.Cells("IDComponente").ImageIndex = ACTUALIZADO_ICONINDEX
            ElseIf Not e.Row.Cells("GestionStock").Value Then
                e.Row.RowStyle = Grid.FormatStyles("SinGestion")
            Else
                If CType(e.Row.Cells("GestionStockPorLotes").Value, Boolean) Then
                    e.Row.Cells("IDComponente").ImageIndex = LOTE_ICONINDEX
                Else
                    If CType(e.Row.Cells("NSerieObligatorio").Value, Boolean) Then
                        e.Row.Cells("IDComponente").ImageIndex = SERIE_ICONINDEX
                    Else
                        ' Math.Abs ignores the sign of QMovimiento. For example, StockFisico 5
                        ' with QMovimiento -8 gives 5 - 8 = -3, so a row whose StockNegativo is
                        ' false gets the negative icon and the NoHayStock style.
                        If (e.Row.Cells("StockFisico").Value - Math.Abs(e.Row.Cells("QMovimiento").Value)) < 0 AndAlso Not e.Row.Cells("StockNegativo").Value Then
                            e.Row.Cells("IDComponente").ImageIndex = NEGATIVO_ICONINDEX
                            e.Row.Cells("QMovimiento").FormatStyle = Grid.FormatStyles("NoHayStock")
                            e.Row.Cells("StockFisico").FormatStyle = Grid.FormatStyles("NoHayStock")
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        ' Only a click on the header of the AbrirOrden column acts; it opens the order of the
        ' current row.
        Dim mh As Janus.Windows.GridEX.GridArea = Grid.HitTest()
        If mh = Janus.Windows.GridEX.GridArea.ColumnHeader Then
            Dim gridColumn As Janus.Windows.GridEX.GridEXColumn
            gridColumn = Grid.ColumnFromPoint()
            If Not IsNothing(gridColumn) Then
                Select Case gridColumn.Key
                    Case "AbrirOrden"
                        AbrirOrden()
                End Select
            End If
        End If
    End Sub
#Region "Doble unidad"
    ''' <summary>
    ''' Enforces the quantity sign. The finished product (IDArticulo equal to IDComponente) may not
    ''' go below zero, and materials may not go above zero; for example, 3 entered on a material is
    ''' cancelled. Non-numeric input is first turned into 0.
    ''' </summary>
    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Select Case e.Column.Key
            Case "CantidadMarca1"
                If Not IsNumeric(e.Value) Then
                    e.Value = 0
                End If
                If Grid.GetValue("IDArticulo") = Grid.GetValue("IDComponente") Then
                    If e.Value < 0 Then
                        e.Cancel = True
                        ExpertisApp.GenerateMessage("El signo no es válido para la entrada de producto terminado")
                    End If
                Else
                    If e.Value > 0 Then
                        e.Cancel = True
                        ExpertisApp.GenerateMessage("El signo no es válido para la salida de materiales")
                    End If
                End If

                ' Nz treats null as 0 on both sides, so the notice appears only when the new
                ' quantity differs from the consumed QMovimiento.
                If Nz(e.Value, 0) <> Nz(Grid.Value("QMovimiento"), 0) Then
                    ExpertisApp.GenerateMessage("Se actualizará la cantidad consumida de los materiales.")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Decides editability and the column button per row. Any column other than the two quantities
    ''' and the check column is cancelled.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "CantidadMarca1"
                If Length(Grid.GetValue("IDLineaMovimiento")) > 0 AndAlso Length(Grid.GetValue("IDOrdenEstructura")) = 0 Then
                    e.Cancel = True
                    Grid.Columns("CantidadMarca1").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                ElseIf Not (CBool(Length(Grid.GetValue("IDLineaMovimiento")) > 0 AndAlso CBool(Grid.GetValue("GestionStockPorLotes"))) = False) Then
                    Grid.Columns("CantidadMarca1").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                ElseIf CBool(Grid.GetValue("GestionStockPorLotes")) Then
                    Grid.Columns("CantidadMarca1").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    Grid.Columns("CantidadMarca1").ButtonImage = ImageList1.Images(LOTE_ICONINDEX)
                ElseIf CBool(Grid.GetValue("NSerieObligatorio")) Then
                    Grid.Columns("CantidadMarca1").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    Grid.Columns("CantidadMarca1").ButtonImage = ImageList1.Images(SERIE_ICONINDEX)
                Else
                    Grid.Columns("CantidadMarca1").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            Case "CantidadMarca2"
                If Length(Grid.GetValue("IDLineaMovimiento")) > 0 AndAlso Length(Grid.GetValue("IDOrdenEstructura")) = 0 Then
                    e.Cancel = True
                    Grid.Columns("CantidadMarca2").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                Else
                    Grid.Columns("CantidadMarca2").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
                ' The second quantity cannot be edited when the row has no second internal unit
                ' (IDUdInterna2 is DBNull).
                If e.Column.Key = "CantidadMarca2" Then
                    If Grid.GetValue("IDUdInterna2") Is DBNull.Value Then
                        e.Cancel = True

                    End If
                End If
            Case Else
                If e.Column.Key <> "Expertis.Check" Then e.Cancel = True
        End Select
    End Sub
#End Region

    'Mostrar mensaje del sistema cuando se da en el botón de la columna CantidadMarca1, para crear y actualizar el desglose de lotes
    Private Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick
        ' Does nothing for a zero or null quantity. For lots, the finished product always opens as
        ' an entry; a material opens as a material discount (exit) when its quantity is negative
        ' and as an entry otherwise.
        If e.Column.Key = "CantidadMarca1" Then
            If Nz(Grid.GetValue("CantidadMarca1"), 0) <> 0 Then
                If CBool(Grid.GetValue("GestionStockPorLotes")) Then
                    If Grid.GetValue("IDArticulo") = Grid.GetValue("IDComponente") Then
                        mLotes.Text = "Entrada de producto terminado"
                        mLotes.ClaseMovimiento = [Shared].ClaseMovimiento.Entrada
                    Else
                        If Grid.GetValue("CantidadMarca1") < 0 Then
                            mLotes.Text = "Descuento de materiales"
                            mLotes.ClaseMovimiento = [Shared].ClaseMovimiento.Salida
                        Else
                            mLotes.Text = "Entrada de producto terminado"
                            mLotes.ClaseMovimiento = [Shared].ClaseMovimiento.Entrada
                        End If
                    End If
                    mLotes.ShowDialog(Grid.GetValue("IDOFControlEstructura"), Grid.GetValue("IDComponente"), Grid.GetValue("IDAlmacen"))
                ElseIf CBool(Grid.GetValue("NSerieObligatorio")) Then
                    ' For serials, a negative quantity opens an exit with the selection column so
                    ' existing serials can be picked, and a positive quantity opens an entry
                    ' without that column.
                    If Grid.GetValue("CantidadMarca1") < 0 Then
                        mSeries.Text = "Descuento de materiales"
                        mSeries.ClaseMovimiento = [Shared].ClaseMovimiento.Salida
                        mSeries.UsarColumnaSeleccion = True
                    Else
                        mSeries.Text = "Entrada de producto terminado"
                        mSeries.ClaseMovimiento = [Shared].ClaseMovimiento.Entrada
                        mSeries.UsarColumnaSeleccion = False
                    End If
                    mSeries.ShowDialog(Grid.GetValue("IDOFControlEstructura"), Grid.GetValue("IDComponente"), Grid.GetValue("IDAlmacen"))
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs after either quantity is committed; Checking False lets the recalculation run.
    ''' </summary>
    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
        If e.Column.Key = "CantidadMarca1" OrElse e.Column.Key = "CantidadMarca2" Then
            AplicarCambioSegundaUnidad(False, e.Column.Key)
        End If
    End Sub

#Region "Cambiar número de la ordenn"
    ''' <summary>
    ''' Any manual change to the order number or the dates drops the route id received from Params,
    ''' so it no longer narrows the search.
    ''' </summary>
    Private Sub AdvNOrden_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvNOrden.TextChanged
        mIDOrdenRuta = 0
    End Sub

    Private Sub ClbFechaDesde_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaDesde.ValueChanged
        mIDOrdenRuta = 0
    End Sub

    Private Sub ClbFechaHasta_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaHasta.ValueChanged
        mIDOrdenRuta = 0
    End Sub
#End Region

#Region "Asigna valores desde el Grid - lote y series"
    ''' <summary>
    ''' Fills the lot breakdown from the current row. The finished product, or a positive quantity,
    ''' becomes VENTA and a negative material quantity becomes COMPRA. A zero material quantity sets
    ''' no type, but Grid_ColumnButtonClick never opens the dialog at zero.
    ''' </summary>
    Private Sub mLotes_ShowLotesDialog(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Application.ERP.CommonClasses.ShowDialogEventArgs) Handles mLotes.ShowLotesDialog
        'Asigno valores adicionales para que el form de lote cuadre la cantidad correctamente
        e.Desglose.Documento = Grid.GetValue("NOrden")
        e.Desglose.IDDocumento = Grid.GetValue("IDOrden")
        e.Desglose.FechaDocumento = Grid.GetValue("FechaInicio")

        'Cuál es el tipo de movimiento en función de los datos de la línea de la estructura
        If Grid.GetValue("IDArticulo") = Grid.GetValue("IDComponente") Then
            e.Desglose.TipoMovimiento = enumTipoMovimiento.VENTA
        Else
            If CType(Grid.GetValue("CantidadMarca1"), Double) > 0 Then
                e.Desglose.TipoMovimiento = enumTipoMovimiento.VENTA

            ElseIf CType(Grid.GetValue("CantidadMarca1"), Double) < 0 Then
                e.Desglose.TipoMovimiento = enumTipoMovimiento.COMPRA

            End If
        End If

        If IsNumeric(Grid.GetValue("CantidadMarca1")) Then
            ' The dialog gets the magnitude only, e.g. -4 becomes 4; the direction is carried by
            ' TipoMovimiento and ClaseMovimiento.
            e.Desglose.Cantidad = Math.Abs(CType(Grid.GetValue("CantidadMarca1"), Double))
        Else
            e.Desglose.Cantidad = 0
        End If
        ' Cantidad2 is set only when double units are managed; otherwise it keeps whatever value
        ' the dialog already holds.
        If mblnStkDobleUnidad Then
            If IsNumeric(Grid.GetValue("CantidadMarca2")) Then
                e.Desglose.Cantidad2 = Math.Abs(CType(Grid.GetValue("CantidadMarca2"), Double))
            Else
                e.Desglose.Cantidad2 = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the lot handler, this one picks the movement type from whether IDOrdenEstructura is
    ''' present, not from the sign of the quantity.
    ''' </summary>
    Private Sub mSeries_ShowLotesDialog(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Application.ERP.CommonClasses.ShowDialogEventArgs) Handles mSeries.ShowLotesDialog
        If Length(Grid.GetValue("CantidadMarca1")) > 0 Then
            e.Desglose.Cantidad = Math.Abs(CType(Grid.GetValue("CantidadMarca1"), Double))
        Else
            e.Desglose.Cantidad = 0
        End If
        e.Desglose.Documento = Grid.GetValue("NOrden")
        e.Desglose.IDDocumento = Grid.GetValue("IDOrden")
        e.Desglose.FechaDocumento = Grid.GetValue("FechaInicio")
        If Length(Grid.GetValue("IDOrdenEstructura")) = 0 Then
            e.Desglose.TipoMovimiento = enumTipoMovimiento.VENTA
        Else
            e.Desglose.TipoMovimiento = enumTipoMovimiento.COMPRA
        End If
    End Sub
#End Region

#Region "Cambio de Cantidad de segunda unidad"
    ''' <summary>
    ''' Keeps CantidadMarca1 and CantidadMarca2 consistent. It only works for double-unit,
    ''' stock-managed rows without lots or serials whose row has an IDUdInterna2. With Checking True
    ''' and CantidadMarca2 already filled, nothing is done at all.
    ''' </summary>
    Private Sub AplicarCambioSegundaUnidad(ByVal Checking As Boolean, ByVal ColumnName As String)
        If Not (mblnStkDobleUnidad AndAlso CBool(Grid.Value("GestionStock")) AndAlso CBool(Not Grid.Value("GestionStockPorLotes")) AndAlso CBool(Not Grid.Value("NSerieObligatorio"))) Then Exit Sub
        If Not (Grid.DataSource.Columns.Contains("IDUdInterna2") AndAlso Length(Grid.Value("IDUdInterna2")) > 0) Then Exit Sub

        Dim oFDU As DataFactorDobleUnidad
        Dim Factor As Double
        ' When CantidadMarca2 already holds a value, the edited column drives the recalculation
        ' of the other one.
        If Length(Grid.Value("CantidadMarca2")) > 0 Then
            If Not Checking Then
                ' With the same internal unit, the second quantity simply copies the first.
                If Grid.Value("IDUdInterna") = Grid.Value("IDUdInterna2") Then
                    Grid.Value("CantidadMarca2") = Grid.Value("CantidadMarca1")
                ElseIf Grid.Value("IDUdInterna") <> Grid.Value("IDUdInterna2") Then
                    ' The two Booleans state which column was edited, and the branch below picks
                    ' the direction from CambioIDUDInterna or CambioIDUDInterna2. For example, a
                    ' factor of 2.5 with CantidadMarca1 = 4 gives CantidadMarca2 = 10.
                    oFDU = New DataFactorDobleUnidad(Grid.Value("IDComponente"), ColumnName = "CantidadMarca1", ColumnName = "CantidadMarca2", Grid.Value("IDUDInterna"))
                    Factor = ExpertisApp.ExecuteTask(Of DataFactorDobleUnidad, Double)(AddressOf FactorDobleUnidad, oFDU)
                    If Factor <> 0 Then
                        If oFDU.CambioIDUDInterna Then
                            Grid.Value("CantidadMarca2") = Grid.Value("CantidadMarca1") * Factor
                        ElseIf oFDU.CambioIDUDInterna2 Then
                            Grid.Value("CantidadMarca1") = Grid.Value("CantidadMarca2") * Factor
                        End If
                    Else
                        ' If no factor is found after CantidadMarca1 was edited, the stale second
                        ' quantity is cleared, which then triggers the warning below.
                        If ColumnName <> "CantidadMarca2" Then
                            Grid.Value("CantidadMarca2") = DBNull.Value
                        End If
                    End If
                End If
                ' Warns when the second quantity ended at zero or null after CantidadMarca1 was
                ' edited, or during a check.
                If Nz(Grid.Value("CantidadMarca2"), 0) = 0 AndAlso (Checking OrElse ColumnName = "CantidadMarca1") Then
                    ExpertisApp.GenerateMessage("Debe indicar la Cantidad de la Segunda Unidad Interna.")
                End If
            End If

        ElseIf Length(Grid.Value("CantidadMarca2")) = 0 Then
            ' With CantidadMarca2 empty, a missing factor leaves it empty; Nz then reads it as 0,
            ' so editing CantidadMarca1 raises the warning.
            If Grid.Value("IDUdInterna") = Grid.Value("IDUdInterna2") Then
                Grid.Value("CantidadMarca2") = Grid.Value("CantidadMarca1")
            ElseIf Grid.Value("IDUdInterna") <> Grid.Value("IDUdInterna2") Then
                oFDU = New DataFactorDobleUnidad(Grid.Value("IDComponente"), ColumnName = "CantidadMarca1", ColumnName = "CantidadMarca2", Grid.Value("IDUDInterna"))
                Factor = ExpertisApp.ExecuteTask(Of DataFactorDobleUnidad, Double)(AddressOf FactorDobleUnidad, oFDU)
                If Factor <> 0 Then
                    If oFDU.CambioIDUDInterna Then
                        Grid.Value("CantidadMarca2") = Grid.Value("CantidadMarca1") * Factor
                    ElseIf oFDU.CambioIDUDInterna2 Then
                        Grid.Value("CantidadMarca1") = Grid.Value("CantidadMarca2") * Factor
                    End If
                End If
            End If
            If Nz(Grid.Value("CantidadMarca2"), 0) = 0 AndAlso (Checking OrElse ColumnName = "CantidadMarca1") Then
                ExpertisApp.GenerateMessage("Debe indicar la Cantidad de la Segunda Unidad Interna.")
            End If
        End If
    End Sub
#End Region

End Class
