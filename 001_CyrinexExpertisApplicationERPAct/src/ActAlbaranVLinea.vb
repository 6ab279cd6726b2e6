' Sales-delivery-note lines with stock already posted as final are listed here, and their lot or
' serial-number breakdown is created or edited from this screen. On load, ERP parameters, filter
' combos, toolbar and grid actions and the management centre are set up in that order, and each
' query is filtered to final-stock lines. A lot picker and a serial picker are kept for the life
' of the form. Their results are written back as lot rows, tracking rows or split delivery lines.
' When automatic update is on, stock is then updated and the result is shown before the grid is
' queried again.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine

Public Class ActAlbaranVLinea
    Inherits Expertis.Engine.UI.CIMnto


#Region "Atributos"

    ''' <summary>
    ''' Read from the automatic-update parameter; when true, a confirmed lot or serial change is
    ''' followed at once by a stock update instead of waiting for the toolbar action.
    ''' </summary>
    Private mActualizacionAutomatica As Boolean
    ''' <summary>
    ''' Declared WithEvents so that CloseLotesDialog and ReturningData reach the handlers at the end
    ''' of the class; one instance is reused for every line, and its LoteCollection is keyed by line
    ''' id.
    ''' </summary>
    Private WithEvents mLotes As LoteStockableUserDialog
    ''' <summary>
    ''' Shared by every line; Series rewrites its filter and counting mode before each use, so
    ''' settings from the previous line remain whenever QInterna is zero.
    ''' </summary>
    Private mSeries As NSerieStockableUserDialog
    ''' <summary>
    ''' Warehouse-management and tracking flags; tracking rows are saved in mLotes_ReturningData
    ''' only when both are true.
    ''' </summary>
    Private MBlnGestionBodega As Boolean
    Private MBlnSeguimiento As Boolean
    Private mblnSegundaUnidad As Boolean
    ''' <summary>
    ''' Delivery-note type id used for deposits; compared with IDTipoAlbaran to choose the serial
    ''' selection mode and the serial table to read.
    ''' </summary>
    Private mTipoAlbaranDeposito As String

#End Region

#Region " Código generado por el Diseñador "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        mLotes = New LoteStockableUserDialog
        ' Both pickers read from the form grid and take the line quantity from QInterna; the lot
        ' picker also takes the second quantity from QInterna2.
        mLotes.Text = "ALBARAN DE VENTA"
        mLotes.ClaseMovimiento = CommonClasses.Shared.ClaseMovimiento.Venta
        mLotes.DataSource = Grid
        mLotes.DataSchema.Cantidad = "QInterna"
        mLotes.DataSchema.Cantidad2 = "QInterna2"

        mSeries = New NSerieStockableUserDialog
        mSeries.Text = "ALBARAN DE VENTA"
        mSeries.ClaseMovimiento = CommonClasses.Shared.ClaseMovimiento.Venta
        mSeries.DataSource = Grid
        mSeries.DataSchema.Cantidad = "QInterna"
        mSeries.UsarColumnaSeleccion = True
        ' Defaults for an outgoing line: available serials only, preselected with state "4" and
        ' counted as stockable exits; Series replaces these per line.
        mSeries.ValorPorDefectoSeleccionEstado = "4"
        mSeries.Filtro.Add(New Expertis.Engine.BooleanFilterItem("Disponible", True))
        mSeries.ModoRecuentoSalidas = CommonClasses.Shared.ModoRecuentoSalidas.Stockables

    End Sub

#End Region

#Region "Métodos de formulario"


#Region "Barra de herramientas"

    Protected Overridable Sub LoadErpData()
        Dim objParametro As New Cyrinex.Expertis.Business.General.Parametro
        ' Every flag is read once per load; SettingDobleUnidad and the lot and serial handlers
        ' rely on these values, so this runs first in the Load handler.
        Me.mblnSegundaUnidad = objParametro.GestionDobleUnidad()
        Me.mActualizacionAutomatica = objParametro.ActAutomaticaAlbVenta()
        Me.MBlnGestionBodega = objParametro.GestionBodegas()
        Me.MBlnSeguimiento = objParametro.BodegaSeguimiento()
        Me.mTipoAlbaranDeposito = objParametro.TipoAlbaranDeDeposito()
    End Sub

    Protected Overridable Sub LoadEnums()
        ' Both combos must be bound before LoadInitFilterCriteria assigns enumBoolean.No to them.
        Me.cboLotes.DataSource = New Cyrinex.Expertis.Engine.UI.EnumData("enumBoolean")
        Me.cboNSerie.DataSource = New Cyrinex.Expertis.Engine.UI.EnumData("enumBoolean")
    End Sub

    Protected Overridable Sub LoadToolbarActions()
        Me.FormActions.Add("Repartir Cantidades en Lotes", AddressOf Me.RepartirCantidadLotes)
        Me.FormActions.Add("Actualizar Stock", AddressOf Me.AccionActualizarStock)
    End Sub

    ''' <summary>
    ''' Creates a default lot breakdown for each checked line that is lot-managed and has no lot
    ''' rows saved yet; lines that already have a breakdown are skipped, so running it twice inserts
    ''' nothing new.
    ''' </summary>
    Private Sub RepartirCantidadLotes()
        If Me.Grid.RecordCount > 0 Then
            If Me.CheckedRecordsCount = 0 Then
                Expertis.Engine.UI.ExpertisApp.GenerateMessage("No hay líneas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            Dim row As DataRow
            For Each row In CheckedRecords.Rows
                If CBool(row("GestionStockPorLotes")) = True Then
                    Dim IDLinea As Integer = CInt(row("IDLineaAlbaran"))
                    Dim dtLoteLinea As DataTable = New Business.Negocio.AlbaranVentaLote().Filter(New NumberFilterItem("IDLineaAlbaran", IDLinea))

                    If dtLoteLinea.Rows.Count = 0 Then
                        ' Drops any lot cached for this line id, so the Add below does not collide
                        ' with a lot left over from an earlier dialog.
                        Me.mLotes.LoteCollection.RemoveAt(IDLinea)
                        Dim nuevoLote As CommonClasses.Lote = Me.mLotes.LoadLote(CStr(row("IDArticulo")), CStr(row("IDAlmacen")))
                        nuevoLote.Cantidad = CDbl(row("QInterna"))
                        Dim i As Double?
                        ' The second quantity is copied only when double units are enabled and the
                        ' line has a second unit; otherwise Cantidad2 is set from i, which has no
                        ' value.
                        If Me.mblnSegundaUnidad AndAlso row.Table.Columns.Contains("IDUDInterna2") AndAlso Length(row("IDUDInterna2")) > 0 Then
                            nuevoLote.Cantidad2 = Nz(row("QInterna2"), 0)
                        Else
                            nuevoLote.Cantidad2 = i
                        End If
                        ' RepartirCantidades spreads Cantidad over the stock of the loaded lot
                        ' according to the sales movement class, filling StockData.
                        nuevoLote.RepartirCantidades(Me.mLotes.ClaseMovimiento)
                        Me.mLotes.LoteCollection.Add(nuevoLote, IDLinea)
                        ' AcceptChanges marks the lot table as unchanged; the same table is then
                        ' assigned back to the lot, so the lot and the collection share it.
                        Me.mLotes.LoteCollection(IDLinea).DataTable.AcceptChanges()
                        nuevoLote.DataTable = Me.mLotes.LoteCollection(IDLinea).DataTable
                        ' The distributed StockData is sent with the line id to
                        ' InsertarDesgloseLoteLinea, which runs as a task and saves the breakdown.
                        Dim objLoteData As New Business.Negocio.AlbaranVentaLote.DataInsertLoteLin(nuevoLote.StockData, IDLinea)
                        Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Business.Negocio.AlbaranVentaLote.DataInsertLoteLin)(AddressOf Business.Negocio.AlbaranVentaLote.InsertarDesgloseLoteLinea, objLoteData)
                    End If
                End If
            Next

            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Stock is updated for the checked lines on the server side: the checks are saved there under
    ''' a key, the task reads them by that key, and the checks are deleted afterwards.
    ''' </summary>
    Private Sub AccionActualizarStock()
        If Me.Grid.RecordCount = 0 Then Return

        If Me.CheckedRecordsCount = 0 Then
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("No hay líneas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim key As Guid = Me.Grid.SaveServerChecks()
        ' The copy is used only to stop when no checked rows are returned; the server task itself
        ' works from the saved key.
        Dim dt As DataTable = Me.CheckedRecords.Copy
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub


        Dim res As Business.Negocio.StockUpdateData() = Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Guid, Business.Negocio.StockUpdateData())(AddressOf Business.Negocio.AlbaranVentaCabecera.ActualizarStockLineasAlbaran, key)

        ' Mostrar detalle de actualización de stock.
        Dim frm As New Cyrinex.Expertis.Application.ERP.CommonClasses.DetalleActualizacionStock
        frm.DataSource = res
        ' The dialog is modal, so server checks are deleted and local checks cleared only after
        ' the user closes the detail.
        frm.ShowDialog()
        Me.Grid.DeleteServerChecks()
        Me.UnCheckAllRecords()

        ' Re-runs the query; because the query keeps only final-stock lines, the grid shows the
        ' state after the update.
        Me.ExecuteQuery.InvokeOnClick()
    End Sub

    ' Métodos para cargar los elementos del grid
    ' Métodos para cargar los elementos del grid personalizados    

    Protected Overridable Sub LoadGridActions()
        Me.Grid.Actions.Add("Ver Albarán", AddressOf VerAlbaran, Expertis.Engine.UI.ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
        Me.Grid.Actions.Add("Ver Cliente", AddressOf VerCliente, Expertis.Engine.UI.ExpertisApp.GetIcon("xClientes.ico"))
    End Sub

    Public Sub VerAlbaran()
        ' An open note or customer form is closed first so that it opens again filtered on the id
        ' of the current grid row.
        If Expertis.Engine.UI.ExpertisApp.IsFormOpen("MALB") Then
            Expertis.Engine.UI.ExpertisApp.CloseForm("MALB")
        End If
        Expertis.Engine.UI.ExpertisApp.OpenForm("MALB", New Expertis.Engine.NumberFilterItem("IDAlbaran", Expertis.Engine.FilterOperator.Equal, Me.Grid.GetValue("IDAlbaran")))
    End Sub

    Public Sub VerCliente()
        If Expertis.Engine.UI.ExpertisApp.IsFormOpen("MCLIENTE") Then
            Expertis.Engine.UI.ExpertisApp.CloseForm("MCLIENTE")
        End If
        Expertis.Engine.UI.ExpertisApp.OpenForm("MCLIENTE", New Expertis.Engine.FilterItem("IDCliente", Expertis.Engine.FilterOperator.Equal, Me.Grid.GetValue("IDCliente")))
    End Sub

    ''' <summary>
    ''' Shows the second-quantity column only with double units enabled, and moves it next to
    ''' QInterna; it does nothing if the column is missing.
    ''' </summary>
    Protected Overridable Sub SettingDobleUnidad()
        If Me.Grid.Columns.Contains("QInterna2") Then
            Me.Grid.Columns("QInterna2").Visible = (Me.mblnSegundaUnidad)
            Me.Grid.Columns("QInterna2").Position = Me.Grid.Columns("QInterna").Position + 1
        End If
    End Sub

    Protected Overridable Sub LoadCentroGestion()
        ' The management centre comes from tbPCCentroGestion, matched on IDTPV against this
        ' machine name; with no match the field keeps its current text.
        Dim idTerminal As String = Environment.MachineName
        Dim dtCentroGestion As DataTable = (New Expertis.Engine.BE.DataEngine).Filter("tbPCCentroGestion", New Expertis.Engine.StringFilterItem("IDTPV", idTerminal), "IDCentroGestion")
        If dtCentroGestion.Rows.Count > 0 Then
            Me.advCentroGestion.Text = CStr(dtCentroGestion.Rows(0)("IDCentroGestion"))
        End If
    End Sub

    ''' <summary>
    ''' Both combos start at No, which QueryExecuting treats as no lot or serial filter;
    ''' FilterCleared calls this again to restore that state.
    ''' </summary>
    Protected Overridable Sub LoadInitFilterCriteria()
        Me.cboLotes.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.No
        Me.cboNSerie.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.No
    End Sub

    ''' <summary>
    ''' A lot-managed line opens the lot dialogs; only when it is not lot-managed is the serial flag
    ''' checked, so a line with both flags opens lots.
    ''' </summary>
    Protected Overridable Sub MostrarDesglose()
        If CBool(Me.Grid.GetValue("GestionStockPorLotes")) Then
            Me.Lotes()
        ElseIf CBool(Me.Grid.GetValue("NSerieObligatorio")) Then
            Me.Series()
        End If
    End Sub

    ''' <summary>
    ''' Three cases: saved lot rows exist, so they are listed for editing; none exist but stock is
    ''' final, so the lot picker opens; otherwise the article was not lot-managed when stock was
    ''' posted and a message is shown.
    ''' </summary>
    Private Sub Lotes()
        If CBool(Me.Grid.GetValue("GestionStockPorLotes")) Then
            Dim dt As DataTable = New Business.Negocio.AlbaranVentaLote().Filter(New NumberFilterItem("IDLineaAlbaran", Me.Grid.GetValue("IDLineaAlbaran")))
            If dt.Rows.Count > 0 Then
                Dim dialogLotes As AlbaranVentaLoteUserDialog = New AlbaranVentaLoteUserDialog()
                dialogLotes.mArticulo = CStr(Me.Grid.GetValue("IDArticulo") & String.Empty)
                dialogLotes.mAlmacen = CStr(Me.Grid.GetValue("IDAlmacen") & String.Empty)
                dialogLotes.mDocumento = CStr(Me.Grid.GetValue("NAlbaran") & String.Empty)
                dialogLotes.Grid.DataSource = dt
                ' The handler refreshes the grid whenever lot rows are deleted in the dialog, and
                ' it is removed after the modal close so that repeated openings do not stack
                ' handlers.
                AddHandler dialogLotes.RecordsDeleted, AddressOf AlbaranLoteUserDialogRecordsDeletedHandler
                dialogLotes.ShowDialog()
                RemoveHandler dialogLotes.RecordsDeleted, AddressOf AlbaranLoteUserDialogRecordsDeletedHandler
            ElseIf Nz(Me.Grid.GetValue("EstadoStock"), 0) = Business.Negocio.EstadoStock.Definitivo Then
                ' Tracking mode is set before the picker opens, which is keyed by line id; the
                ' chosen lots are saved in mLotes_ReturningData.
                mLotes.EsSeguimiento = True
                Dim result As DialogResult = CType(mLotes.ShowDialog(Me.Grid.GetValue("IDLineaAlbaran")), DialogResult)
                If result = Windows.Forms.DialogResult.OK Then
                    If Me.mActualizacionAutomatica Then
                        ' Stock is updated for the whole delivery note, not only this line, and
                        ' the detail and requery appear only when the task returns entries.
                        Dim res As Business.Negocio.StockUpdateData() = Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Integer, Business.Negocio.StockUpdateData())(AddressOf Business.Negocio.AlbaranVentaCabecera.ActualizarStockAlbaran, Me.Grid.GetValue("IDAlbaran"))

                        If res IsNot Nothing AndAlso res.Length > 0 Then

                            ' Mostrar detalle de actualización de stock.
                            Dim frm As New Cyrinex.Expertis.Application.ERP.CommonClasses.DetalleActualizacionStock
                            frm.DataSource = res
                            frm.ShowDialog()

                            Me.ExecuteQuery.InvokeOnClick()
                        End If
                    End If
                End If
            Else
                Expertis.Engine.UI.ExpertisApp.GenerateMessage("No es posible acceder a los Lotes. El Artículo no se gestionaba por lotes, cuando se produjo la actualización de stock.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A line that already holds a serial in Lote only shows the serial situation of its article; a
    ''' final-stock line without a serial opens the picker, set up by the sign of QInterna.
    ''' </summary>
    Private Sub Series()
        If Length(Me.Grid.GetValue("IDArticulo")) > 0 AndAlso _
           Length(Me.Grid.GetValue("Lote")) > 0 Then
            Dim dialogSerie As New NSerieSituacion(Me.Grid.GetValue("IDArticulo"))
            dialogSerie.ShowDialog()
        ElseIf Length(Me.Grid.GetValue("IDArticulo")) > 0 AndAlso _
               Length(Me.Grid.GetValue("IDAlmacen")) > 0 AndAlso _
               Length(Me.Grid.GetValue("Lote")) = 0 AndAlso Me.Grid.GetValue("EstadoStock") = Cyrinex.Expertis.Business.BusinessEnum.enumavlEstadoStock.Definitivo Then

            ' A negative quantity is a return: retired serials are listed across all warehouses,
            ' with none preselected and every exit counted.
            If Me.Grid.GetValue("QInterna") < 0 Then
                Me.mSeries.ValorPorDefectoSeleccionEstado = "0"
                Me.mSeries.Filtro.Clear()
                Me.mSeries.Filtro.Add(New Expertis.Engine.BooleanFilterItem("Baja", True))
                Me.mSeries.ModoRecuentoSalidas = CommonClasses.Shared.ModoRecuentoSalidas.Todas
                Me.mSeries.FiltroPorAlmacen = False
                Me.mSeries.UsarColumnaSeleccion = True
            ElseIf Me.Grid.GetValue("QInterna") > 0 Then
                Me.mSeries.Filtro.Clear()
                ' For a deposit note available serials are shown with none preselected and every
                ' exit counted; for other notes they are preselected with state "4" and only
                ' stockable exits are counted, both limited to the line's warehouse.
                If Me.Grid.GetValue("IDTipoAlbaran") = Me.mTipoAlbaranDeposito Then
                    Me.mSeries.ValorPorDefectoSeleccionEstado = "0"
                    Me.mSeries.Filtro.Add(New Expertis.Engine.BooleanFilterItem("Disponible", True))
                    Me.mSeries.ModoRecuentoSalidas = CommonClasses.Shared.ModoRecuentoSalidas.Todas
                Else
                    Me.mSeries.ValorPorDefectoSeleccionEstado = "4"
                    Me.mSeries.Filtro.Add(New Expertis.Engine.BooleanFilterItem("Disponible", True))
                    Me.mSeries.ModoRecuentoSalidas = CommonClasses.Shared.ModoRecuentoSalidas.Stockables
                End If
                Me.mSeries.FiltroPorAlmacen = True
                Me.mSeries.UsarColumnaSeleccion = True
            End If
            If Me.mSeries.ShowDialog(CStr(Me.Grid.GetValue("IDLineaAlbaran"))) = Windows.Forms.DialogResult.OK Then
                Me.NumerosDeSerie()
            End If
        End If
    End Sub

    ''' <summary>
    ''' One line is turned into one line per chosen serial. With serials A, B and C, A is written
    ''' into the existing line and two new lines are created for B and C, each with quantity 1.
    ''' </summary>
    Protected Overridable Sub NumerosDeSerie()
        If CBool(Me.Grid.GetValue("NSerieObligatorio")) Then

            Dim dtSeries As DataTable
            ' Lines already served on a non-deposit note read the retired serials; all other lines
            ' read the selected serials.
            If (Me.Grid.GetValue("QServida") > 0 AndAlso Me.Grid.GetValue("IDTipoAlbaran") <> Me.mTipoAlbaranDeposito) Then
                dtSeries = Me.mSeries.SerieCollection.SeriesDeBajaFormatoDataTable(CType(Me.Grid.GetValue("IDLineaAlbaran"), String))
            Else
                dtSeries = Me.mSeries.SerieCollection.SeriesSeleccionadasFormatoDataTable(CType(Me.Grid.GetValue("IDLineaAlbaran"), String))
            End If

            If dtSeries IsNot Nothing AndAlso dtSeries.Rows.Count > 0 Then

                ' Starts empty, so UBound is -1 and the first ReDim Preserve below grows the array
                ' to one element at index 0.
                Dim lineas() As Integer = New Integer() {}

                Dim albaranLinea As New Business.Negocio.AlbaranVentaLinea
                Dim dt As DataTable
                Dim row As DataRow
                dt = albaranLinea.SelOnPrimaryKey(Me.Grid.GetValue("IDLineaAlbaran"))
                If dt.Rows.Count > 0 Then
                    row = dt.Rows(0)

                    Dim declaracion As BusinessData = New BusinessData
                    ' The declaration passes NSerieObligatorio as true to the "Lote" business
                    ' rule, which fills the line fields derived from the serial; the fields it
                    ' returns are copied back onto the matching columns.
                    declaracion("NSerieObligatorio") = True

                    Dim filaFicticia As BusinessData = New BusinessData(row)
                    filaFicticia = albaranLinea.ApplyBusinessRule("Lote", dtSeries.Rows(0)("NSerie"), filaFicticia, declaracion)
                    Dim column As DataColumn
                    For Each column In dt.Columns
                        If filaFicticia.ContainsKey(column.ColumnName) Then
                            row(column.ColumnName) = filaFicticia(column.ColumnName)
                        End If
                    Next

                    ' Quantities are forced to 1 after the business rule runs, so the rule cannot
                    ' change them.
                    row("QServida") = 1
                    row("QInterna") = 1
                    row("Lote") = dtSeries.Rows(0)("NSerie")
                    row("IDOperario") = dtSeries.Rows(0)("IDOperario")
                    row("IDEstadoActivo") = dtSeries.Rows(0)("IDEstadoActivo")

                    ReDim Preserve lineas(UBound(lineas) + 1)
                    lineas(UBound(lineas)) = CType(row("IDLineaAlbaran"), Integer)

                    For i As Integer = 1 To dtSeries.Rows.Count - 1
                        Dim dtFicticio As DataTable = albaranLinea.AddNewForm()
                        Dim rowFicticia As DataRow = dtFicticio.Rows(0)
                        ' Each extra line gets a new id from GetIDAlbaranLinea, and the id is
                        ' recorded in lineas before the row is filled.
                        Dim lineaAlbaran As Integer = Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Business.Negocio.AlbaranVentaLinea.GetIDAlbaranLinea, Nothing)
                        ReDim Preserve lineas(UBound(lineas) + 1)
                        lineas(UBound(lineas)) = lineaAlbaran
                        ' The new row starts as a full copy of the first line, including the
                        ' fields set by the rule, and then takes its own id, serial, operator and
                        ' asset state.
                        rowFicticia.ItemArray = row.ItemArray
                        rowFicticia("IDLineaAlbaran") = lineaAlbaran

                        Dim dataFicticia As New BusinessData(rowFicticia)
                        dataFicticia = albaranLinea.ApplyBusinessRule("Lote", dtSeries.Rows(i)("NSerie"), dataFicticia, declaracion)
                        For Each column In rowFicticia.Table.Columns
                            If dataFicticia.ContainsKey(column.ColumnName) Then
                                rowFicticia(column.ColumnName) = dataFicticia(column.ColumnName)
                            End If
                        Next

                        rowFicticia("QServida") = IIf(row("QServida") > 0, 1, -1)
                        rowFicticia("QInterna") = IIf(row("QServida") > 0, 1, -1)
                        rowFicticia("Lote") = dtSeries.Rows(i)("NSerie")
                        rowFicticia("IDOperario") = dtSeries.Rows(i)("IDOperario")
                        rowFicticia("IDEstadoActivo") = dtSeries.Rows(i)("IDEstadoActivo")

                        ' The copied values are appended to dt, so the first line and all new
                        ' lines are saved together by the single Update below.
                        dt.Rows.Add(rowFicticia.ItemArray)
                    Next
                    albaranLinea.Update(dt)
                    Me.RetrieveData()

                    ' After the refresh each created or changed line is found by id and checked,
                    ' so that AccionActualizarStock, which works on checked records, updates their
                    ' stock.
                    For Each linea As Integer In lineas
                        If Me.Grid.Find(Me.Grid.Columns("IDLineaAlbaran"), Janus.Windows.GridEX.ConditionOperator.Equal, linea) Then
                            Me.Grid.CheckRecord(Me.Grid.GetRow.Position)
                        End If
                    Next

                    If mActualizacionAutomatica Then
                        Me.AccionActualizarStock()
                    End If
                End If
            End If
            ' The collection is cleared whatever the outcome, so the next line starts with no
            ' serials from this one.
            mSeries.SerieCollection.Clear()
        End If
    End Sub


#End Region

#End Region

    Private Sub ActAlbaranVLinea_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' The order matters: parameters come before SettingDobleUnidad, and combo data sources
        ' come before the initial filter values.
        If Not Me.DesignMode Then
            Me.LoadErpData()
            Me.LoadEnums()
            Me.LoadToolbarActions()
            Me.LoadGridActions()
            Me.SettingDobleUnidad()
            Me.LoadCentroGestion()
            Me.LoadInitFilterCriteria()
        End If
    End Sub

    Private Sub ActAlbaranVLinea_QueryExecuting(sender As System.Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Range and equality filters come from the criteria fields, and the stock-state filter
        ' always limits results to final-stock lines.
        e.Filter.Add("NAlbaran", Expertis.Engine.FilterOperator.GreaterThanOrEqual, Me.advAlbaranDesde.Text, Expertis.Engine.FilterType.String)
        e.Filter.Add("NAlbaran", Expertis.Engine.FilterOperator.LessThanOrEqual, Me.advAlbaranHasta.Text, Expertis.Engine.FilterType.String)
        e.Filter.Add("FechaAlbaran", Expertis.Engine.FilterOperator.GreaterThanOrEqual, Me.cbxFechaDesde.Value, Expertis.Engine.FilterType.Date)
        e.Filter.Add("FechaAlbaran", Expertis.Engine.FilterOperator.LessThanOrEqual, Me.cbxFechaHasta.Value, Expertis.Engine.FilterType.Date)
        e.Filter.Add("IDArticulo", Expertis.Engine.FilterOperator.Equal, Me.advArticulo.Text, Expertis.Engine.FilterType.String)
        e.Filter.Add("IDCliente", Expertis.Engine.FilterOperator.Equal, Me.advCliente.Text, Expertis.Engine.FilterType.String)
        e.Filter.Add("IDAlmacen", Expertis.Engine.FilterOperator.Equal, Me.advAlmacenOrigen.Text, Expertis.Engine.FilterType.String)
        e.Filter.Add("IDAlmacenDestino", Expertis.Engine.FilterOperator.Equal, Me.advAlmacenDestino.Text, Expertis.Engine.FilterType.String)
        e.Filter.Add("RefCliente", Expertis.Engine.FilterOperator.Equal, Me.advRefCliente.Text, Expertis.Engine.FilterType.String)
        e.Filter.Add("EstadoStock", Expertis.Engine.FilterOperator.Equal, Cyrinex.Expertis.Business.BusinessEnum.enumavlEstadoStock.Definitivo, Expertis.Engine.FilterType.Numeric)

        ' A combo left at No, or empty and so treated as No by Nz, adds no filter; only a
        ' different value filters on the flag.
        If Nz(Me.cboLotes.Value, Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.No) <> Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.No Then
            e.Filter.Add("GestionStockPorLotes", Expertis.Engine.FilterOperator.Equal, Me.cboLotes.Value, Expertis.Engine.FilterType.Boolean)
        End If
        If Nz(Me.cboNSerie.Value, Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.No) <> Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.No Then
            e.Filter.Add("NSerieObligatorio", Expertis.Engine.FilterOperator.Equal, Me.cboNSerie.Value, Expertis.Engine.FilterType.Boolean)
        End If

        ' The filter always includes the management centre found for this machine by
        ' LoadCentroGestion.
        e.Filter.Add("IDCentroGestion", Expertis.Engine.FilterOperator.Equal, Me.advCentroGestion.Text, Expertis.Engine.FilterType.String)

    End Sub

    Private Sub ActAlbaranVLinea_FilterCleared(sender As System.Object, e As System.EventArgs) Handles Me.FilterCleared
        Me.LoadInitFilterCriteria()
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' Not applies to the whole comparison, so the lot icon is shown when the flag is true, and
        ' the lot icon takes precedence over the serial icon.
        If Not CBool(e.Row.Cells("GestionStockPorLotes").Value) = False Then
            e.Row.Cells("Desglose").Image = Me.Icons.Images(0)
        ElseIf Not CBool(e.Row.Cells("NSerieObligatorio").Value) = False Then
            e.Row.Cells("Desglose").Image = Me.Icons.Images(1)
        End If
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        ' The breakdown opens only when the click hits a cell of the Desglose column; clicks on
        ' headers or other areas are ignored.
        Dim myColumn As Janus.Windows.GridEX.GridEXColumn = Me.Grid.ColumnFromPoint()
        If Not IsNothing(myColumn) Then
            If Me.Grid.HitTest() = Janus.Windows.GridEX.GridArea.Cell Then
                If myColumn.Key = "Desglose" Then
                    Me.MostrarDesglose()
                End If
            End If
        End If
    End Sub

    Private Sub mLotes_CloseLotesDialog(ByVal sender As Object, ByVal e As System.EventArgs) Handles mLotes.CloseLotesDialog
        ' Discards the lot cached for the current line when the picker closes, so the next opening
        ' reloads it.
        Me.mLotes.LoteCollection.RemoveAt(Me.Grid.GetValue("IDLineaAlbaran"))
    End Sub

    Private Sub AlbaranLoteUserDialogRecordsDeletedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.RetrieveData(Expertis.Engine.DataProviderActions.UpdateData)
    End Sub

    ''' <summary>
    ''' On OK, the lots returned with a non-zero quantity are added to the lot rows already saved
    ''' for the line and saved in one update; entries with zero quantity are skipped.
    ''' </summary>
    Private Sub mLotes_ReturningData(ByVal sender As Object, ByVal e As CommonClasses.ReturningLoteDataEventArgs) Handles mLotes.ReturningData
        If e.DialogResult = Windows.Forms.DialogResult.OK Then

            'Guardar el desglose
            Dim objLote As New Business.Negocio.AlbaranVentaLote
            Dim dt As DataTable = objLote.Filter(New NumberFilterItem("IDLineaAlbaran", Me.Grid.GetValue("IDLineaAlbaran")))

            ' This filter is created but is not used below.
            Dim filtro As Expertis.Engine.Filter
            filtro = New Expertis.Engine.Filter
            Dim stock As Business.Negocio.StockData
            For Each stock In e.Lote.StockData
                If stock.Cantidad <> 0 Then
                    Dim row As DataRow = objLote.AddNewForm.Rows(0)
                    row("IDLineaAlbaran") = Me.Grid.GetValue("IDLineaAlbaran")
                    row("Lote") = stock.Lote
                    row("Ubicacion") = stock.Ubicacion
                    row("QInterna") = stock.Cantidad
                    row("QInterna2") = stock.Cantidad2
                    dt.Rows.Add(row.ItemArray)
                End If
            Next
            objLote.Update(dt)
            ' The grid is refreshed after the lot rows are saved; dt is then reused for tracking,
            ' and it holds both the earlier rows and the new ones.
            Me.RetrieveData()

            'Gestionar seguimiento
            If Me.MBlnGestionBodega AndAlso Me.MBlnSeguimiento Then
                Dim seguimiento As DataTable = e.Seguimiento
                If Not seguimiento Is Nothing AndAlso seguimiento.Rows.Count > 0 Then
                    If dt.Rows.Count > 0 Then
                        Dim objAlbVentaSeg As New Business.Negocio.AlbaranVentaSeguimiento
                        Dim dtVSeguimiento As DataTable = objAlbVentaSeg.AddNew

                        Dim rowVLote As DataRow
                        For Each rowVLote In dt.Select
                            ' Tracking rows are matched to each lot row by lot code, and each
                            ' match becomes a tracking row linked through IDLineaLote.
                            Dim selectSeguimiento() As DataRow = seguimiento.Select("Lote = '" & rowVLote("Lote") & "'")

                            If selectSeguimiento.Length > 0 Then
                                For Each rowSeguimiento As DataRow In selectSeguimiento
                                    Dim rowVSeguimiento As DataRow = dtVSeguimiento.NewRow
                                    rowVSeguimiento("IDLineaLote") = rowVLote("IDLineaLote")
                                    ' Empty tracking values become an empty pallet, a quantity of
                                    ' zero and null range bounds, so the rows can still be added
                                    ' to the table.
                                    rowVSeguimiento("NPallet") = Nz(rowSeguimiento("NPallet"), String.Empty)
                                    rowVSeguimiento("Cantidad") = Nz(rowSeguimiento("Cantidad"), 0)
                                    rowVSeguimiento("NDesde") = Nz(rowSeguimiento("NDesde"), DBNull.Value)
                                    rowVSeguimiento("NHasta") = Nz(rowSeguimiento("NHasta"), DBNull.Value)

                                    dtVSeguimiento.Rows.Add(rowVSeguimiento)
                                Next
                            End If
                        Next
                        ' Rows are validated before they are saved, and the picker's temporary
                        ' tracking is cleared only after both steps finish.
                        objAlbVentaSeg.Validate(dtVSeguimiento)
                        objAlbVentaSeg.Update(dtVSeguimiento)

                        'Una vez actualizados los datos se borran los datos temporales del seguimiento
                        Me.mLotes.ClearSeguimiento()
                    End If
                End If
            End If
        End If
    End Sub

End Class
