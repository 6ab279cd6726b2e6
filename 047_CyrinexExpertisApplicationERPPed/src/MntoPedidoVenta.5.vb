' Drives the order-line grid of the sales order maintenance form. Grid events open editing
' dialogs, apply lookup filters, validate edited cells and style rows, and the header date boxes
' are checked against each other. Selecting a configurable article starts a two-step flow:
' CellUpdated saves the row, the article and the quantity into form fields and opens the
' configurator without blocking. FrmActionClosed runs when that form is disposed, restores the
' saved row, reruns the business rules and commits. With Option Compare Text, every plain string
' comparison here, including each Select Case on column keys, ignores letter case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Utilidades
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Application.Utilidades
Imports Cyrinex.Expertis.Business

Partial Public Class MntoPedidoVenta : Inherits SimpleMnto

    ''' <summary>
    ''' Advanced search over commercial offer detail lines. Its filter and selection events are
    ''' handled below, and CargarSearchOfertaComercialDetalle opens it.
    ''' </summary>
    Protected WithEvents advOfertaComercial As Cyrinex.Expertis.Engine.UI.AdvancedSearch

    ''' <summary>
    ''' Works out which column was clicked from the mouse position and acts only on the two grid
    ''' hit-test areas listed. The analytic and representative buttons also need the form to be in
    ''' the DataLoaded state.
    ''' </summary>
    Protected Overridable Sub gridLineaPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridLineaPedido.Click
        With Me.gridLineaPedido
            'Obtenomos la columna de la grid correspondiente a las coordenadas del botón del mouse
            Dim column As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()

            If Not column Is Nothing Then
                Select Case .HitTest()
                    Case CType(9, GridArea), CType(13, GridArea)
                        Dim ColKey As String = column.Key
                        Select Case ColKey
                            Case "BotonAnalitica"
                                If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.DataLoaded Then
                                    Me.Analitica()
                                End If
                            Case "BotonRepresentante"
                                If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.DataLoaded Then
                                    Me.Representantes()
                                End If
                            ' The text editor opens in any record state, unlike the two buttons
                            ' above.
                            Case "Texto"
                                Dim frmTexto As New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
                                ' Appending String.Empty turns a null cell into an empty string,
                                ' so the dialog always gets text.
                                frmTexto.Texto = .Value("Texto") & String.Empty
                                frmTexto.CrearObservaciones = True
                                frmTexto.ShowDialog()
                                ' Ordinal comparison, unlike the file's text compare, so a change
                                ' only in letter case still counts and gets written. An unchanged
                                ' text leaves the cell untouched and does not mark the row as
                                ' edited.
                                If Not String.Equals(.Value("Texto") & String.Empty, frmTexto.Texto, System.StringComparison.Ordinal) Then
                                    .SetValue(.Columns("Texto").Index, frmTexto.Texto)
                                End If
                                ' A form shown with ShowDialog is not disposed when it closes, so
                                ' it is disposed here once its text has been read.
                                frmTexto.Dispose()
                            Case "BotonCaracteristica"
                                'OT 9-11090
                                Me.BuscarArticuloCaracteristica()
                        End Select
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the analytic distribution for the selected line. It needs a row and an article, and
    ''' ComprobarAnaliticaCuentas must accept the line's ledger account for the header's fiscal
    ''' year. The dialog edits PedidoVentaAnalitica records linked through IDLineaPedido.
    ''' </summary>
    Protected Overridable Sub Analitica()

        With Me.gridLineaPedido
            If Not .Row = -1 And Length(.Value("IDArticulo")) Then
                If CommonMembers.ComprobarAnaliticaCuentas(.GetValue("CContable"), Me.CurrentRow.Item("IDEjercicio")) Then
                    Dim frmAnalitica As New Analitica()
                    frmAnalitica.EntityName = "PedidoVentaLinea"
                    frmAnalitica.ViewName = "tbPedidoVentaLinea"

                    frmAnalitica.jngAnalitica.EntityName = "PedidoVentaAnalitica"
                    frmAnalitica.jngAnalitica.PrimaryDataFields = "IDLineaPedido"
                    frmAnalitica.jngAnalitica.SecondaryDataFields = "IDLineaPedido"
                    frmAnalitica.jngAnalitica.ViewName = "VfrmMntoPedidoVentaAnalitica"

                    ' The line's analytics can be edited only while it is pending approval or not
                    ' yet processed. Any other state opens them read-only.
                    If .Value("estado") = enumpvlEstado.enumpvlEstadoPendienteAprobación Or .Value("estado") = enumpvlEstado.enumpvlEstadoSinTramitar Then
                        frmAnalitica.SoloLectura = False
                    Else
                        frmAnalitica.SoloLectura = True
                    End If
                    ' Currency and date come from the first row of the header data, not from the
                    ' line.
                    frmAnalitica.IDMoneda = Me.CurrentData().Rows(0).Item("IDMoneda")
                    frmAnalitica.Fecha = Me.CurrentData().Rows(0).Item("FechaPedido")
                    frmAnalitica.FilterCriteria = New NumberFilterItem("IDLineaPedido", FilterOperator.Equal, .Value("IDLineaPedido"))
                    frmAnalitica.ShowDialog()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as Analitica, for the line's sales representatives. Lines flagged Especial are
    ''' skipped, with a null flag read as False, and no ledger check is made. The client from the
    ''' header goes to the dialog.
    ''' </summary>
    Protected Overridable Sub Representantes()
        With Me.gridLineaPedido
            If Not (.Row = -1) AndAlso Not (Length(.Value("IDArticulo")) = 0) AndAlso Not Nz(.Value("Especial"), False) Then
                Dim frmRepresentantes As New Representantes
                frmRepresentantes.EntityName = "PedidoVentaLinea"
                frmRepresentantes.ViewName = "tbPedidoVentaLinea"

                frmRepresentantes.jngRepresentantes.EntityName = "PedidoVentaRepresentante"
                frmRepresentantes.jngRepresentantes.PrimaryDataFields = "IDLineaPedido"
                frmRepresentantes.jngRepresentantes.SecondaryDataFields = "IDLineaPedido"
                frmRepresentantes.jngRepresentantes.ViewName = "VFrmMntoPedidoVentaRepresentante"

                frmRepresentantes.IDCliente = Me.CurrentData().Rows(0).Item("IDCliente")

                If .Value("estado") = enumpvlEstado.enumpvlEstadoPendienteAprobación Or .Value("estado") = enumpvlEstado.enumpvlEstadoSinTramitar Then
                    frmRepresentantes.SoloLectura = False
                Else
                    frmRepresentantes.SoloLectura = True
                End If
                frmRepresentantes.IDMoneda = Me.CurrentData().Rows(0).Item("IDMoneda")
                frmRepresentantes.Fecha = Me.CurrentData().Rows(0).Item("FechaPedido")
                frmRepresentantes.FilterCriteria = New NumberFilterItem("IDLineaPedido", FilterOperator.Equal, .Value("IDLineaPedido"))
                frmRepresentantes.ShowDialog()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Acts only when the grid's Row is -1. A confirmed pick is written to IDArticulo, then the
    ''' business rules get the new and old values, so dependent fields are recalculated as if the
    ''' article had been typed.
    ''' </summary>
    Protected Overridable Sub BuscarArticuloCaracteristica()
        With Me.gridLineaPedido
            If .Row = -1 Then
                Dim frmCaracteristica As New Cyrinex.Expertis.Application.ERP.CommonClasses.CIBusquedaCaracteristicas
                frmCaracteristica.AccAnadirArticulo = True
                If frmCaracteristica.ShowDialog() = DialogResult.OK Then
                    Dim ValorOriginal As String = .GetValue("IDArticulo")
                    .SetValue("IDArticulo", frmCaracteristica.IDArticulo)
                    .InvokeBusinessRules("IDArticulo", frmCaracteristica.IDArticulo, ValorOriginal)
                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' Adds fixed lookup filters per column. Warehouses must be active. Articles must be active and
    ''' sellable. Accounts are limited to mstrEjercicio only when it is not empty. Client references
    ''' are limited to the client in the header search box.
    ''' </summary>
    Protected Overridable Sub gridLineaPedido_AdvSearchSetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles gridLineaPedido.AdvSearchSetPredefinedFilter
        With Me.gridLineaPedido
            Select Case e.Key
                Case "IDAlmacen"
                    e.Filter.Add(New BooleanFilterItem("Activo", True))
                Case "IDArticulo"
                    e.Filter.Add(New BooleanFilterItem("Activo", True))
                    e.Filter.Add(New BooleanFilterItem("Venta", True))
                Case "CContable"
                    If Len(mstrEjercicio) > 0 Then
                        e.Filter.Add("IdEjercicio", FilterOperator.Equal, mstrEjercicio)
                    End If
                Case "RefCliente"
                    e.Filter.Add("IDCliente", FilterOperator.Equal, Me.advIDCliente.Text)
                    e.Filter.Add(New BooleanFilterItem("Activo", True))
            End Select

        End With
    End Sub

    ''' <summary>
    ''' The analytic button column is shown only when mblnCAnalitica is set.
    ''' </summary>
    Protected Overridable Sub gridLineaPedido_FormattingColumns() Handles gridLineaPedido.FormattingColumns
        Me.gridLineaPedido.Columns("BotonAnalitica").Visible = mblnCAnalitica
    End Sub

    ''' <summary>
    ''' A new line is refused whenever ValidarUpdate, called with the adding flag, fails.
    ''' </summary>
    Protected Overridable Sub gridLineaPedido_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridLineaPedido.AddingRecord
        e.Cancel = Not ValidarUpdate(True)
    End Sub

    ''' <summary>
    ''' Record rows get one of two styles, depending on whether FechaPreparacion holds a valid date.
    ''' QFacturada is hidden on every row format, and only assigned when it is visible.
    ''' </summary>
    Protected Overridable Sub gridLineaPedido_FormattingRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles gridLineaPedido.FormattingRow
        Dim Grid As Grid = Me.gridLineaPedido

        If (e.Row.RowType = RowType.Record) Then
            If Not IsDate(e.Row.Cells("FechaPreparacion").Value) Then
                e.Row.RowStyle = Grid.FormatStyles("SinFechaPreparacFormat")
            Else
                e.Row.RowStyle = Grid.FormatStyles("ConFechaPreparacFormat")
            End If
        End If
        If Grid.Columns("QFacturada").Visible Then
            Grid.Columns("QFacturada").Visible = False
        End If
    End Sub

    Protected Overridable Sub gridLineaPedido_UpdatingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles gridLineaPedido.UpdatingCell
        With Me.gridLineaPedido
            Select Case e.Column.Key
                'lllamada a avulsa con numero ejercicio por que en este momento, aun no estan disponibles los datoas persistentes 
                'del registro y se produce un error al intantar tomar el valor de IDEjercicio
                Case "CContable"
                    ' Runs only once the header has a fiscal year. The year's auxiliary digit
                    ' count is fetched through ExpertisApp.ExecuteTask and passed with the typed
                    ' value to PuntoPorCero, whose result replaces the value. A null value is sent
                    ' as an empty string.
                    If Length(Me.CurrentRow.Item("IDEjercicio")) > 0 Then
                        Dim IDEjercicio As String = Me.CurrentRow.Item("IDEjercicio")
                        Dim IDNDigitosAux As Integer = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, IDEjercicio)
                        e.Value = CommonMembers.PuntoPorCero(Nz(e.Value, String.Empty), IDNDigitosAux, IDEjercicio)
                    End If
                ' A blank discount becomes 0. Any value above 100 shows a warning and cancels the
                ' edit, so the cell keeps its previous value. For example, 150 is rejected and 100
                ' is accepted.
                Case "Dto1", "Dto2", "Dto3", "Dto", "DtoProntoPago"
                    If Length(e.Value) = 0 Then
                        e.Value = 0
                    End If
                    If e.Value > 100 Then

                        ExpertisApp.GenerateMessage("El Descuento introducido no puede ser superior a 100%.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        e.Cancel = True
                    End If
                ' Unlike the discount check, this does not cancel the edit. It puts the state back
                ' to the value the cell had when editing started.
                Case "Estado"
                    'OT 7-10830 No poder cambiar manualmente el estado de una linea de pedido a parcialmente servido o servido
                    If e.Value = enumpvlEstado.pvlParcialmenteServido OrElse e.Value = enumpvlEstado.pvlServido Then
                        ExpertisApp.GenerateMessage("No se puede establecer manualmente el valor de Parcialmente Servido o Servido en el Estado de la linea de pedido.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        e.Value = e.InitialValue
                    End If
            End Select

        End With
    End Sub

    ''' <summary>
    ''' After a line is added, TratarOrdenesLinea reprocesses the IDOrdenLinea ordering of the whole
    ''' data source, and the result is bound back to the grid.
    ''' </summary>
    Protected Overridable Sub gridLineaPedido_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridLineaPedido.RecordAdded
        Me.gridLineaPedido.DataSource = CommonMembers.TratarOrdenesLinea(Me.gridLineaPedido.DataSource, "IDOrdenLinea", True)
    End Sub

    ''' <summary>
    ''' Handles only IDArticulo changes. The configurator prompt appears only when
    ''' mblnAbrirEvaluador was set for this article. The flag is cleared whether or not the user
    ''' accepts.
    ''' </summary>
    Protected Overridable Sub gridLineaPedido_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles gridLineaPedido.CellUpdated
        Select Case e.Column.Key
            Case Me.gridLineaPedido.Columns("IDArticulo").Key
                If mblnAbrirEvaluador Then
                    If ExpertisApp.GenerateMessage("Este Artículo es configurable. ¿Desea realizar su configuración.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' Saves the row, the article and the quantity for FrmActionClosed. Turning
                        ' off UpdateOnLeave keeps the row from being committed while the
                        ' configurator is open.
                        mintRow = Me.gridLineaPedido.Row
                        mOriginalValueArticulo = Me.gridLineaPedido.Value("IDArticulo")
                        mOriginalValueQPedida = Me.gridLineaPedido.Value("QPedida")
                        mIDArticuloConfig = Me.gridLineaPedido.Value("IDArticulo")
                        Me.gridLineaPedido.UpdateOnLeave = False

                        Dim Parameters As New Hashtable
                        Parameters("IDArticulo") = Me.gridLineaPedido.Value("IDArticulo")
                        ' The configurator is opened without blocking, and its Disposed event
                        ' continues the flow in FrmActionClosed.
                        Dim frm As Object = ExpertisApp.OpenForm("EVALUADOR", Nothing, Parameters, Nothing)
                        AddHandler CType(frm, Form).Disposed, AddressOf Me.FrmActionClosed
                    End If
                    mblnAbrirEvaluador = False
                End If
                ' A pending article in MDatArt replaces the typed one and is then cleared, so it
                ' is applied once.
                If Not Me.MDatArt Is Nothing Then
                    If Length(Me.MDatArt.IDArticulo) > 0 Then
                        Me.gridLineaPedido.SetValue("IDArticulo", Me.MDatArt.IDArticulo)
                        Me.MDatArt = Nothing
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Unhooks itself first, so a form handles its disposal once. IDArticuloConfigurado and
    ''' IDEvaluacion are read late-bound from the closing form.
    ''' </summary>
    Protected Overridable Sub FrmActionClosed(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler CType(sender, Form).Disposed, AddressOf Me.FrmActionClosed
        Dim blnMal As Boolean
        Dim blnSeguir As Boolean

        If Length(sender.IDArticuloConfigurado) > 0 Then
            mIDArticuloConfig = sender.IDArticuloConfigurado
        End If
        ' The comparison ignores case under Option Compare Text. When the configured article
        ' differs, the grid goes back to the saved row. The article rules run with the new and the
        ' original article, then the quantity rules run with 1 against the saved quantity. For
        ' example, a quantity of 5 is reset to 1.
        If Not mIDArticuloConfig = mOriginalValueArticulo Then
            ' Si el que viene del configurador es el mismo articulo padre que venia originalmente no hago ningun cambio
            Me.gridLineaPedido.Row = mintRow
            Me.gridLineaPedido.InvokeBusinessRules("IDArticulo", mIDArticuloConfig, mOriginalValueArticulo)
            Me.gridLineaPedido.InvokeBusinessRules("QPedida", 1, mOriginalValueQPedida)
        End If
        ' The evaluation id is stored only when the line has no evaluator yet, with null treated
        ' as 0.
        If Length(sender.IDEvaluacion) > 0 AndAlso Nz(Me.gridLineaPedido.Value("IDEvaluador"), 0) = 0 Then
            Me.gridLineaPedido.SetValue("IDEvaluador", sender.IDEvaluacion)
        End If
        ' Validates as an insert when the grid is on row -1. Only on success is UpdateOnLeave
        ' turned back on, the row committed and the saved values reset. On failure UpdateOnLeave
        ' stays off.
        blnMal = Not Me.ValidarUpdate(Me.gridLineaPedido.Row = -1)
        blnSeguir = Not (blnMal)
        If blnSeguir Then
            Me.gridLineaPedido.UpdateOnLeave = True
            Me.gridLineaPedido.UpdateData()
            mOriginalValueArticulo = String.Empty
            mOriginalValueQPedida = 0
        End If
    End Sub

    ''' <summary>
    ''' On right-click, shows the open-offer, open-program and open-promotion commands of the grid's
    ''' third context menu only when the current line has the matching id.
    ''' </summary>
    Protected Overridable Sub gridLineaPedido_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridLineaPedido.MouseUp
        With Me.gridLineaPedido
            If e.Button = MouseButtons.Right Then
                If .RowCount > 0 Then
                    .UiCommandManager1.ContextMenus(2).Commands(cnABRIROFERTACOMERCIAL).IsVisible = _
                                    IIf(Length(.GetValue("IDOfertaComercial")) > 0, True, False)
                    .UiCommandManager1.ContextMenus(2).Commands(cnABRIRPROGRAMA).IsVisible = _
                                   IIf(Length(.GetValue("IDPrograma")) > 0, True, False)
                    .UiCommandManager1.ContextMenus(2).Commands(cnABRIRPROMOCION).IsVisible = _
                                     IIf(Length(.GetValue("IDPromocion")) > 0, True, False)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Default values for new lines are reloaded each time the grid gets focus.
    ''' </summary>
    Protected Overridable Sub gridLineaPedido_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridLineaPedido.GotFocus
        LoadGridDefaultValues()
    End Sub

    ''' <summary>
    ''' Limits the offer search to the current line's article when one is set. With no article, no
    ''' filter is added.
    ''' </summary>
    Protected Overridable Sub sctOfertaComercial_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advOfertaComercial.SetPredefinedFilter
        With gridLineaPedido
            If Len(.Value(.Columns("IDArticulo").Index) & String.Empty) > 0 Then
                e.Filter.Add("IdArticulo", FilterOperator.Equal, .Value(.Columns("IDArticulo").Index))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies the offer detail line id and offer number from the first selected row into the
    ''' current grid line.
    ''' </summary>
    Protected Overridable Sub sctOfertaComercial_SelectionChanged(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advOfertaComercial.SelectionChanged
        With Me.gridLineaPedido
            .Value(.Columns("IDLineaOfertaDetalle").Index) = Me.advOfertaComercial.SelectedRow.Rows(0).Item("IDLineaOfertaDetalle")
            .Value(.Columns("NumOferta").Index) = Me.advOfertaComercial.SelectedRow.Rows(0).Item("NumOferta")
        End With
    End Sub

    Protected Overridable Sub CargarSearchOfertaComercialDetalle()
        Dim tb As DataTable
        ' Reads the whole offer detail view with an empty filter, only to check whether any row
        ' exists. The search opens only when rows are found.
        tb = New DataEngine().Filter("vFrmOfertaComercialDetalle", New Filter, Nothing, Nothing, False, False)
        If Not tb Is Nothing AndAlso tb.Rows.Count > 0 Then
            Me.advOfertaComercial.Open()
        End If
    End Sub

    ''' <summary>
    ''' Compares the trimmed date texts only when both are filled in. For example, a delivery date
    ''' one day before the order date shows the warning and sends focus back to the delivery date
    ''' box.
    ''' </summary>
    Protected Overridable Sub cbxFechaEntrega_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxFechaEntrega.Validating
        Dim StrFechaEntrega As String = Trim(Me.cbxFechaEntrega.Text)
        Dim strFechaPedido As String = Trim(Me.cbxFechaPedido.Text)

        If Len(StrFechaEntrega) > 0 Then
            If Len(strFechaPedido) > 0 Then
                If DateValue(Me.cbxFechaEntrega.Text) < DateValue(Me.cbxFechaPedido.Text) Then
                    ExpertisApp.GenerateMessage("La Fecha de Entrega no puede ser inferior a la Fecha de Pedido.", _
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    Me.cbxFechaEntrega.Focus()
                End If
            End If
        End If
    End Sub


End Class
