' Shows the pending material lines of manufacturing orders, filtered by the form's controls, so
' the user can check lines and type the quantities to withdraw. Lot and serial breakdowns are
' captured by two stock dialogs bound to the grid, and their collections are keyed by
' IDOrdenEstructura. Each time a line is checked or its quantity changes, CalcularStock works out
' projected stock from the copy of the data taken after each query. "Sacar Material" packs the
' checked rows and their serialized breakdowns into a business task, then refreshes the grid and
' empties both collections. "Repartir Material" spreads a line's surplus over the other lines that
' share its component and warehouse.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine.UI.BusinessTask
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class MntoValeMateriales

    ''' <summary>
    ''' Lot breakdown dialog. Its LoteCollection holds the lots chosen per IDOrdenEstructura until a
    ''' withdrawal or an uncheck clears them.
    ''' </summary>
    Private WithEvents mLotes As LoteStockableUserDialog
    ''' <summary>
    ''' Serial-number dialog. Its SerieCollection is keyed by IDOrdenEstructura, component and
    ''' warehouse.
    ''' </summary>
    Private WithEvents mSeries As NSerieStockableUserDialog
    ''' <summary>
    ''' Copy of the grid table taken after each query, which keeps the StockFisico values the query
    ''' returned. CalcularStock overwrites StockFisico in the live table, so the original values can
    ''' only be read from here.
    ''' </summary>
    Private mCopia As DataTable
    ''' <summary>
    ''' True while AccionRepartirMaterial checks and edits rows, so that Grid_RecordChecked skips
    ''' CalcularStock during the distribution.
    ''' </summary>
    Private mRepartiendoCantidades As Boolean
    Private mblnStkDobleUnidad As Boolean

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Binds the lot dialog to the grid's component and two quantity columns as an outgoing
        ' movement, so the quantities it breaks down are the ones typed in CantidadMarca1 and
        ' CantidadMarca2.
        mLotes = New LoteStockableUserDialog
        mLotes.MostrarDesglosePrecintas = True
        mLotes.DataSource = Grid
        mLotes.DataSchema.IDArticulo = "IDComponente"
        mLotes.DataSchema.Cantidad = "CantidadMarca1"
        mLotes.DataSchema.Cantidad2 = "CantidadMarca2"
        mLotes.Text = "Descuento de vale de materiales"
        mLotes.ClaseMovimiento = Cyrinex.Expertis.Application.ERP.CommonClasses.[Shared].ClaseMovimiento.Salida


        ' The serial dialog starts configured for outgoing available serials. AbrirNSerie and
        ' mSeries_ShowLotesDialog reconfigure it before each use, depending on the sign of the
        ' quantity.
        mSeries = New NSerieStockableUserDialog

        mSeries.Text = "MOVIENTOS STOCKS ASOCIADOS A UNA ORDEN"
        mSeries.ClaseMovimiento = [Shared].ClaseMovimiento.Salida
        mSeries.DataSource = Me.Grid
        mSeries.DataSchema.IDArticulo = "IDComponente"
        mSeries.DataSchema.Cantidad = "CantidadMarca1"
        mSeries.UsarColumnaSeleccion = True
        mSeries.ValorPorDefectoSeleccionEstado = "4"
        mSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
        mSeries.ModoRecuentoSalidas = [Shared].ModoRecuentoSalidas.UnicasRegistros
    End Sub

    Private Sub LoadActions()
        FormActions.Add("Sacar Material", New ActionProcedure(AddressOf AccionSacarMaterial))
        FormActions.Add("Repartir Material", New ActionProcedure(AddressOf AccionRepartirMaterial))
    End Sub

    Private Sub LoadEnums()
        Me.CmbLotes.DataSource = New EnumData("enumboolean")
    End Sub

    Private Sub LoadDatos()
        clbFechaDocumento.Value = Today.Date
        LoadInitFilterCriteria()
    End Sub

    Private Sub LoadInitFilterCriteria()
        CmbLotes.Value = Business.BusinessEnum.enumBoolean.Ambos
    End Sub

    Private Sub AccionSacarMaterial()
        Dim fecha As Integer

        ' A date is accepted only if it parses and is not later than today. The Integer flag is
        ' then tested as a Boolean, where 1 rejects the date.
        If IsDate(clbFechaDocumento.Value) AndAlso Not clbFechaDocumento.Value > Today Then
            fecha = 0
        Else
            fecha = 1
        End If

        If fecha Then
            ExpertisApp.GenerateMessage("La fecha de documento no es válida.")
            Exit Sub
        End If

        If Me.Grid.CheckedRecordsCount = 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado líneas para la actualización.")
            Exit Sub
        End If

        ' Works on a copy so that the extra Desglose column and the QDescontar values never reach
        ' the grid's own table. The copied table must already have QDescontar and QDescontar2
        ' columns, because only Desglose is added here.
        Dim data As DataTable = Me.CheckedRecords.Copy()

        Dim cantidad As Double
        Dim cantidad2 As Double
        Dim datosStock() As StockData

        data.Columns.Add("Desglose", GetType(String))
        Dim serStockData As New Xml.Serialization.XmlSerializer(GetType(StockData()))
        Dim id As String
        For Each row As DataRow In data.Rows
            cantidad = 0
            cantidad2 = 0
            datosStock = Nothing
            ' A non-numeric or empty quantity cell is sent as 0.
            If IsNumeric(row("CantidadMarca1")) Then cantidad = CDbl(row("CantidadMarca1"))
            If IsNumeric(row("CantidadMarca2")) Then cantidad2 = CDbl(row("CantidadMarca2"))

            row("QDescontar") = cantidad
            row("QDescontar2") = cantidad2

            ' Lots are checked before serials, so a line flagged for both sends only its lot
            ' breakdown. Desglose stays null when no breakdown was captured.
            If CBool(row("GestionStockPorLotes")) Then
                id = CStr(row("IDOrdenEstructura"))
                ' Looked up by IDOrdenEstructura, the same key that Grid_ColumnButtonClick passes
                ' to mLotes.ShowDialog.
                datosStock = mLotes.LoteCollection.GetStockData(id)
                If Not datosStock Is Nothing Then
                    Dim swr As New IO.StringWriter
                    serStockData.Serialize(swr, datosStock)
                    row("Desglose") = swr.ToString
                    swr.Close()
                End If
            ElseIf CBool(row("NSerieObligatorio")) Then
                datosStock = mSeries.SerieCollection.GetStockData(row("IDOrdenEstructura"), row("IDComponente"), row("IDAlmacen"))
                If Not datosStock Is Nothing Then
                    Dim swr As New IO.StringWriter
                    serStockData.Serialize(swr, datosStock)
                    row("Desglose") = swr.ToString
                    swr.Close()
                End If
            End If
        Next


        Dim tarea As New Business.Produccion.OrdenEstructura.DatosActuaValeMaterial
        Dim resultados() As StockUpdateData
        tarea.Data = data
        tarea.Fecha = CDate(clbFechaDocumento.Value)


        ' Runs the business update on the checked rows and the document date, and gets back one
        ' StockUpdateData per stock movement result, which is shown in the detail dialog.
        resultados = ExpertisApp.ExecuteTask(Of Business.Produccion.OrdenEstructura.DatosActuaValeMaterial, StockUpdateData())(AddressOf Business.Produccion.OrdenEstructura.ActualizarValeMaterial, tarea)

        Dim frmd As New DetalleActualizacionStock
        frmd.DataSource = resultados
        frmd.ShowDialog()
        Me.UnCheckAllRecords()

        ' The refresh raises QueryExecuted again, which replaces mCopia with the new stock
        ' figures.
        RetrieveData(DataProviderActions.refresh)

        ' Clears the breakdowns so the lots and serials chosen for this withdrawal cannot be
        ' applied to the refreshed lines.
        Me.mLotes.LoteCollection.Clear()
        Me.mSeries.SerieCollection.Clear()
    End Sub

    ''' <summary>
    ''' Recomputes StockFisico for every loaded row that shares the current row's component and
    ''' warehouse. The new value is the original stock of the current row minus the sum of
    ''' CantidadMarca1 over those rows. For example, with an original stock of 100 and three
    ''' matching rows holding 10, 20 and 5, all three show 65. Both callers ignore the returned
    ''' value.
    ''' </summary>
    Private Function CalcularStock() As Double
        ' importante sumar los pendientes
        Dim conseguido As Double
        Dim filtro As Filter

        Dim row As Janus.Windows.GridEX.GridEXRow = Grid.GetRow

        filtro = New Filter
        filtro.Add(New StringFilterItem("IDComponente", row.Cells("IDComponente").Value))
        filtro.Add(New StringFilterItem("IDAlmacen", row.Cells("IDAlmacen").Value))

        ' Checked and unchecked rows alike count towards the total, because the sum is taken over
        ' the whole data source.
        Dim totalrequerido As Double = CDbl(CType(Grid.DataSource, DataTable).Compute("SUM(CantidadMarca1)", filtro.Compose(New AdoFilterComposer)))

        Dim data As New DataView(CType(Grid.DataSource, DataTable))
        data.RowFilter = filtro.Compose(New AdoFilterComposer)


        ' Taken from the snapshot, so repeated recalculations always start from the queried figure
        ' and do not subtract from an already reduced one.
        Dim partida As Double = StockOriginal()

        For Each rowv As DataRowView In data
            rowv.Row("StockFisico") = partida - totalrequerido
        Next

        Return conseguido
    End Function

    ''' <summary>
    ''' Finds the current row's StockFisico in mCopia by IDOrdenEstructura. When there is no
    ''' snapshot or the row is not found, the function reaches its end without a Return, so it
    ''' yields 0.
    ''' </summary>
    Private Function StockOriginal() As Double
        Dim rownum As Integer

        If Not mCopia Is Nothing Then
            mCopia.DefaultView.Sort = "IDOrdenEstructura"
            rownum = mCopia.DefaultView.Find(Grid.GetValue("IDOrdenEstructura"))
            If rownum >= 0 Then
                Return CDbl(mCopia.DefaultView.Item(rownum).Row.Item("StockFisico"))
            Else
                'Error 
            End If
        Else
            'Error
        End If

    End Function

    ''' <summary>
    ''' Takes what the current checked line asks for above its own pending quantity and hands it to
    ''' the other lines with the same component and warehouse, earliest FechaInicio first. Each line
    ''' receives at most its QPendiente, and whatever is left stays on the current line. For
    ''' example, with CantidadMarca1 50 and QPendiente 20, the surplus is 30. Lines pending 10 and
    ''' 25 get 10 and 20, and the current line ends at 20 + 0 = 20.
    ''' </summary>
    Private Sub AccionRepartirMaterial()
        Dim obj As Janus.Windows.GridEX.GridEXRow
        Dim fila As Janus.Windows.GridEX.GridEXRow
        Dim disponible As Double
        Dim consumido As Double
        Dim fg As DataView
        Dim filtro As Filter
        Dim indexrow As Integer
        Try
            Me.mRepartiendoCantidades = True

            If Grid.RecordCount > 0 Then
                ' Commits any cell still being edited, so the quantity read below is the one on
                ' screen.
                Grid.UpdateData()

                obj = Grid.GetRow
                If Not obj.IsChecked Then
                    ExpertisApp.GenerateMessage("La línea actual no está marcada.")
                    Exit Sub
                End If

                If IsNumeric(obj.Cells("CantidadMarca1").Value) Then
                    disponible = obj.Cells("CantidadMarca1").Value - obj.Cells("QPendiente").Value
                Else
                    Exit Sub
                End If


                ' Zero or negative surplus means there is nothing to give away.
                If disponible <= 0 Then
                    ExpertisApp.GenerateMessage("No hay cantidad suficiente para repartir.")
                    Exit Sub
                End If

                fg = New DataView(CType(Grid.DataSource, DataTable))
                filtro = New Filter
                filtro.Add(New StringFilterItem("IDComponente", obj.Cells("IDComponente").Value))
                filtro.Add(New StringFilterItem("IDAlmacen", obj.Cells("IDAlmacen").Value))
                fg.RowFilter = filtro.Compose(New AdoFilterComposer)
                fg.Sort = "FechaInicio"

                For Each rf As DataRowView In fg
                    consumido = 0
                    If rf.Row.Item("IDOrdenEstructura") <> obj.Cells("IDOrdenEstructura").Value Then
                        ' Moves the grid's current row to the matching record, so that Grid.GetRow
                        ' below returns that record. Rows the grid cannot find are skipped and get
                        ' nothing.
                        If Grid.Find(Grid.RootTable.Columns.Item("IDOrdenEstructura"), Janus.Windows.GridEX.ConditionOperator.Equal, rf.Row.Item("IDOrdenEstructura"), -1, 1) Then

                            If disponible > rf.Row.Item("QPendiente") Then
                                disponible -= rf.Row.Item("QPendiente")
                                consumido = rf.Row.Item("QPendiente")
                            Else
                                consumido = disponible
                                disponible = 0
                            End If

                            If consumido > 0 Then

                                fila = Grid.GetRow
                                ' Checking the record raises Grid_RecordChecked. The
                                ' mRepartiendoCantidades flag stops it from recalculating stock on
                                ' each step.
                                Grid.CheckRecord(fila)

                                fila.BeginEdit()

                                fila.Cells("CantidadMarca1").Value = consumido
                                ' The second unit is reset to 0 on every line this distribution
                                ' touches.
                                fila.Cells("CantidadMarca2").Value = 0
                                fila.EndEdit()

                                ' fg is rebuilt over the checked records so the same quantities
                                ' can be written into that table. The For Each keeps enumerating
                                ' the view it started with.
                                fg = New DataView(Grid.CheckedRecords)
                                fg.Sort = "IDOrdenEstructura"

                                indexrow = fg.Find((fila.Cells("IDOrdenEstructura").Value))


                                If indexrow >= 0 Then
                                    fg.Item(indexrow).Row.Item("CantidadMarca1") = consumido
                                    fg.Item(indexrow).Row.Item("CantidadMarca2") = 0
                                End If

                            End If
                        End If
                    End If
                Next rf

                obj.BeginEdit()
                ' The current line keeps its own pending quantity plus any surplus that no other
                ' line absorbed.
                obj.Cells("CantidadMarca1").Value = obj.Cells("QPendiente").Value + disponible
                obj.Cells("CantidadMarca2").Value = 0
                obj.EndEdit()

                fg = New DataView(Grid.CheckedRecords)
                fg.Sort = "IDOrdenEstructura"

                indexrow = fg.Find((obj.Cells("IDOrdenEstructura").Value))


                If indexrow >= 0 Then
                    fg.Item(indexrow).Row.Item("CantidadMarca1") = fg.Item(indexrow).Row.Item("QPendiente") + disponible
                    fg.Item(indexrow).Row.Item("CantidadMarca2") = 0
                End If


                ' Returns the selection to the line the user started from, since the Find calls
                ' moved it.
                Grid.Row = obj.Position
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every exit path, including the early Exit Sub returns, so check events
            ' resume recalculating stock.
            Me.mRepartiendoCantidades = False
        End Try
    End Sub

    Private Sub MntoValeMateriales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Registration and defaults run only at run time, so the designer does not call
        ' ExpertisApp or read parameters.
        If Not Me.DesignMode Then
            LoadActions()
            LoadEnums()
            LoadDatos()
            LoadGridActions()
            SettingDobleUnidad()
        End If

    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Orden", New Engine.UI.ActionProcedure(AddressOf AbrirOrden), ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
        Grid.Actions.Add("Abrir Articulo", New Engine.UI.ActionProcedure(AddressOf AbrirArticulo), ExpertisApp.GetIcon("xArticulos.ico"))

    End Sub

    Private Sub AbrirOrden()
        If Length(Grid.Value("IDOrden")) > 0 Then
            ExpertisApp.OpenForm("MORDFABR", New FilterItem("IDOrden", FilterOperator.Equal, Grid.Value("IDOrden")))
        End If
    End Sub

    Private Sub AbrirArticulo()
        If Length(Grid.Value("IDComponente")) > 0 Then
            ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Grid.Value("IDComponente")))
        End If
    End Sub

    Private Sub MntoValeMateriales_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        e.Filter.Add("IDComponente", FilterOperator.Equal, AdvArticulo.Text, FilterType.String)
        e.Filter.Add("IDAlmacen", FilterOperator.Equal, AdvAlmacen.Text, FilterType.String)

        e.Filter.Add("FechaInicio", FilterOperator.GreaterThanOrEqual, ClbFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaInicio", FilterOperator.LessThanOrEqual, ClbFechaHasta.Value, FilterType.DateTime)

        e.Filter.Add("NOrden", FilterOperator.GreaterThanOrEqual, AdvOrdenDesde.Text, FilterType.String)
        e.Filter.Add("NOrden", FilterOperator.LessThanOrEqual, AdvOrdenHasta.Text, FilterType.String)

        ' Only lines with more pending than the value in NtbPendiente are returned.
        e.Filter.Add("QPendiente", FilterOperator.GreaterThan, NtbPendiente.Value, FilterType.Numeric)

        ' The lot filter is added only when the combo is set to something other than Ambos, so
        ' Ambos returns lines with and without lot control.
        If Nz(CmbLotes.Value, Business.BusinessEnum.enumBoolean.Ambos) <> Business.BusinessEnum.enumBoolean.Ambos Then
            e.Filter.Add("GestionStockPorLotes", FilterOperator.Equal, CmbLotes.Value, FilterType.Numeric)
        End If

        ' Restricts every query to lines whose output parameter is Material.
        e.Filter.Add("ParamMaterial", FilterOperator.Equal, Business.BusinessEnum.enumofParametrosSalida.Material, FilterType.Numeric)

    End Sub

    Private Sub MntoValeMateriales_QueryExecuted(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        If Not Grid.DataSource Is Nothing Then
            ' Taken after every query, and after the refresh at the end of AccionSacarMaterial, so
            ' StockOriginal always reads the figures of the latest load.
            mCopia = CType(Grid.DataSource, DataTable).Copy
        End If
    End Sub

    Private Sub MntoValeMateriales_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        ' Puts the lot combo back to Ambos after a filter clear.
        LoadInitFilterCriteria()
    End Sub

    Private Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick
        ' The quantity button opens the lot dialog for lot-controlled lines and the serial dialog
        ' for serial-controlled ones. Other lines get no button, as set in Grid_EditingCell.
        If e.Column.Key = "CantidadMarca1" Then
            If CBool(Grid.GetValue("GestionStockPorLotes")) Then
                mLotes.ShowDialog(Grid.GetValue("IDOrdenEstructura"))
            ElseIf CBool(Grid.GetValue("NSerieObligatorio")) Then
                AbrirNSerie()
            End If
        End If
    End Sub

    Private Sub Grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid.KeyDown
        If Not Me.DesignMode Then
            ' F4 without Shift on the quantity column does the same as the quantity button.
            If e.KeyCode = Keys.F4 And Not e.Shift Then
                If Grid.Col = Grid.Columns("CantidadMarca1").Position Then
                    If CBool(Grid.GetValue("GestionStockPorLotes")) Then
                        mLotes.ShowDialog(Grid.GetValue("IDOrdenEstructura"))
                    ElseIf CBool(Grid.GetValue("NSerieObligatorio")) Then
                        AbrirNSerie()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Grid_RecordChecked(ByVal sender As System.Object, ByVal e As Engine.UI.CheckedEventArgs) Handles Me.RecordChecked
        ' Stock is recalculated only when a row becomes checked by hand, not while
        ' AccionRepartirMaterial checks rows itself.
        If Not Me.mRepartiendoCantidades AndAlso e.CheckState = Engine.UI.CheckStates.Checked Then
            CalcularStock()
        End If
        If e.CheckState = Engine.UI.CheckStates.Unchecked Then
            ' Unchecking drops the lot breakdown stored for that order line. Checking a
            ' serial-controlled line drops its serial breakdown, so serials are chosen again after
            ' it is checked.
            mLotes.LoteCollection.RemoveAt(e.RowData.Item("IDOrdenEstructura"))
        Else
            If CBool(e.Row.Cells("NSerieObligatorio").Value) Then
                mSeries.SerieCollection.RemoveAt(e.RowData.Item("IDordenEstructura"), e.RowData.Item("IDComponente"), e.RowData.Item("IDAlmacen"))
            End If
        End If

    End Sub

    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
        If e.Column.Key = "CantidadMarca1" Then

            ' Any numeric edit of the quantity updates the projected stock of every line that
            ' shares the component and warehouse.
            If IsNumeric(Grid.Value("CantidadMarca1")) Then CalcularStock()
        End If
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' Lines whose projected stock has gone below zero after CalcularStock are drawn with the
        ' StockNegativo style.
        If e.Row.Cells("StockFisico").Value < 0 Then
            e.Row.Cells("StockFisico").FormatStyle = Grid.FormatStyles("StockNegativo")
        End If
    End Sub

    ''' <summary>
    ''' Chooses the button shown on the quantity column for the row being edited. Image 0 marks lot
    ''' control, image 1 marks serial control, and any other row gets no button.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        If CBool(Grid.GetValue("GestionStockPorLotes")) Then
            Grid.Columns("CantidadMarca1").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
            Grid.Columns("CantidadMarca1").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
            Grid.Columns("CantidadMarca1").ButtonImage = Icons.Images.Item(0)
        ElseIf CBool(Grid.GetValue("NSerieObligatorio")) Then
            Grid.Columns("CantidadMarca1").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
            Grid.Columns("CantidadMarca1").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
            Grid.Columns("CantidadMarca1").ButtonImage = Icons.Images.Item(1)
        Else
            Grid.Columns("CantidadMarca1").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
        End If
        If e.Column.Key = "CantidadMarca2" Then
            'No hay segunda unidad
            If Grid.GetValue("IDUdInterna2") Is System.DBNull.Value Then
                ' The second quantity cannot be edited on articles without a second internal unit.
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the serial breakdown request from the current row. A negative quantity lists serials
    ''' flagged Baja from any warehouse, with "0" as the default selection value. Otherwise it lists
    ''' available serials in the line's warehouse for an exit, with "5" as the default selection
    ''' value.
    ''' </summary>
    Private Sub mSeries_ShowLotesDialog(ByVal sender As Object, ByVal e As ShowDialogEventArgs) Handles mSeries.ShowLotesDialog
        If IsNumeric(Grid.GetValue("CantidadMarca1")) Then
            e.Desglose.Cantidad = (Grid.GetValue("CantidadMarca1"))
        Else
            e.Desglose.Cantidad = 0
        End If

        If e.Desglose.Cantidad < 0 Then
            mSeries.ModoRecuentoSalidas = [Shared].ModoRecuentoSalidas.Todos
            mSeries.ValorPorDefectoSeleccionEstado = "0"
            mSeries.UsarColumnaSeleccion = True
            mSeries.Filtro.Clear()
            mSeries.Filtro.Add(New BooleanFilterItem("Baja", True))
            mSeries.FiltroPorAlmacen = False
        Else
            mSeries.ClaseMovimiento = [Shared].ClaseMovimiento.Salida
            mSeries.ModoRecuentoSalidas = [Shared].ModoRecuentoSalidas.UnicasRegistros
            mSeries.ValorPorDefectoSeleccionEstado = "5"
            mSeries.UsarColumnaSeleccion = True
            mSeries.Filtro.Clear()
            mSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
            mSeries.FiltroPorAlmacen = True
        End If

        ' The order number, order id and start date go on the stock movement as the source
        ' document, imputed to the order.
        e.Desglose.Documento = CType(Grid.GetValue("NOrden"), String)
        e.Desglose.IDDocumento = CType(Grid.GetValue("IDOrden"), Integer)
        e.Desglose.FechaDocumento = CType(Grid.GetValue("FechaInicio"), Date)
        e.Desglose.TipoMovimiento = enumTipoMovimiento.ImputarOrden
    End Sub
    ''' <summary>
    ''' Applies the same sign-based set-up as mSeries_ShowLotesDialog, then opens the serial dialog
    ''' keyed by the line's IDOrdenEstructura. It also sets ClaseMovimiento to an exit in the
    ''' negative case.
    ''' </summary>
    Protected Overridable Sub AbrirNSerie()
        If IsNumeric(Grid.GetValue("CantidadMarca1")) AndAlso CDbl(Grid.GetValue("CantidadMarca1")) < 0 Then
            mSeries.ModoRecuentoSalidas = [Shared].ModoRecuentoSalidas.Todos
            mSeries.ValorPorDefectoSeleccionEstado = "0"
            mSeries.ClaseMovimiento = [Shared].ClaseMovimiento.Salida
            mSeries.UsarColumnaSeleccion = True
            mSeries.Filtro.Clear()
            mSeries.Filtro.Add(New BooleanFilterItem("Baja", True))
            mSeries.FiltroPorAlmacen = False
        Else
            mSeries.ClaseMovimiento = [Shared].ClaseMovimiento.Salida
            mSeries.ModoRecuentoSalidas = [Shared].ModoRecuentoSalidas.UnicasRegistros
            mSeries.ValorPorDefectoSeleccionEstado = "5"
            mSeries.UsarColumnaSeleccion = True
            mSeries.Filtro.Clear()
            mSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
            mSeries.FiltroPorAlmacen = True
        End If
        mSeries.ShowDialog(Grid.GetValue("IDOrdenEstructura"))
    End Sub

    Private Sub mLotes_ShowLotesDialog(ByVal sender As Object, ByVal e As ShowDialogEventArgs) Handles mLotes.ShowLotesDialog
        ' Non-numeric quantities are passed to the lot dialog as 0 in each unit.
        If IsNumeric(Grid.GetValue("CantidadMarca1")) Then
            e.Desglose.Cantidad = CType(Grid.GetValue("CantidadMarca1"), Double)
        Else
            e.Desglose.Cantidad = 0
        End If
        If IsNumeric(Grid.GetValue("CantidadMarca2")) Then
            e.Desglose.Cantidad2 = CType(Grid.GetValue("CantidadMarca2"), Double)
        Else
            e.Desglose.Cantidad2 = 0
        End If
        e.Desglose.Documento = CType(Grid.GetValue("NOrden"), String)
        e.Desglose.IDDocumento = CType(Grid.GetValue("IDOrden"), Integer)
        e.Desglose.TipoMovimiento = enumTipoMovimiento.ImputarOrden
    End Sub

    ''' <summary>
    ''' Reads the double-unit parameter once at load time. The second-unit columns are shown or
    ''' hidden only if the grid actually defines them.
    ''' </summary>
    Private Sub SettingDobleUnidad()
        Dim objparametro As New Business.General.Parametro

        mblnStkDobleUnidad = objparametro.GestionDobleUnidad()

        'Porque se borra las barras y se da espacio al FechaStock mostramos y ocultamos segun los parametros
        If Me.Grid.Columns.Contains("CantidadMarca2") Then Me.Grid.Columns.Item("CantidadMarca2").Visible = mblnStkDobleUnidad
        If Me.Grid.Columns.Contains("StockFisico2") Then Me.Grid.Columns.Item("StockFisico2").Visible = mblnStkDobleUnidad
    End Sub
End Class
