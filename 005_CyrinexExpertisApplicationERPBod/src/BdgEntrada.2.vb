' Event handling for an intake maintenance form: it fills defaults in two detail grids, narrows
' the lookups, reads weights from the scale, keeps three search-mode checkboxes exclusive, polls a
' network address in the background and checks a theoretical grade against the limits in the
' analysis grid. Several handlers share state. mblnOnUpdate is raised while code writes lookup
' fields, so that routines such as Cartillista and FwiIdProveedor_Validated do not react to those
' writes. mblnAllowEditLines, set by RefreshEditLinesEnabled, decides whether GridFacturacion
' cells can be edited. MBlnStatusConnection carries the connection state from the worker thread to
' its completion handler. Option Compare Text makes string comparisons here case-insensitive,
' including the Select Case on column keys.
Option Compare Text

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.AdvancedSearch
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business
Imports System.ComponentModel

Partial Public Class BdgEntrada
    Inherits SimpleMnto

    Private Sub jsgCartillista_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jsgCartillista.AddingRecord
        Dim dbl As Double
        Dim TotDeclarado As Double
        Dim dblRestoPorcentaje As Double = 100
        Dim dataRow As DataRow
        Dim dt As DataTable

        'Si la carga fue hecha por código entramos
        If Not (TryCast(fwiDeclarado.Value, System.DBNull) IsNot Nothing) Then
            dbl = fwiDeclarado.Value
        End If
        If Not (TryCast(jsgCartillista.GetValue("Declarado"), System.DBNull) IsNot Nothing) Then
            TotDeclarado = jsgCartillista.GetValue("Declarado")
        End If

        'Se declara el resto y el 100% como siendo de la misma variedad
        If TotDeclarado = 0 Then
            dt = jsgCartillista.DataSource
            'Recorremos el grid para calcular el resto
            If Not dt Is Nothing Then
                For Each dataRow In dt.Rows
                    If dataRow.RowState <> DataRowState.Deleted Then
                        dbl = dbl - dataRow("Declarado")
                        dblRestoPorcentaje = dblRestoPorcentaje - dataRow("Porcentaje")
                    End If
                Next
            End If
            'Si el resto es menor que cero no realizamos la carga
            If dbl >= 0 Then jsgCartillista.SetValue("Declarado", dbl)
            If dblRestoPorcentaje >= 0 Then jsgCartillista.SetValue("Porcentaje", dblRestoPorcentaje)
        End If

        ' Numbers the line one above the highest existing Talon, whether or not the quantities
        ' were filled in above.
        jsgCartillista.SetValue("Talon", GetMaxTalon(jsgCartillista))

    End Sub

    ''' <summary>
    ''' Only the NCartilla column's search is restricted: it is limited to the harvest typed in
    ''' FwiVendimia, together with a null-check filter on NCartilla.
    ''' </summary>
    Private Sub jsgCartillista_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles jsgCartillista.AdvSearchSetPredefinedFilter
        If e.Key = "NCartilla" Then
            e.Filter.Add(New NumberFilterItem("Vendimia", FilterOperator.Equal, FwiVendimia.Text))
            e.Filter.Add(New IsNullFilterItem("NCartilla", False))
        End If
    End Sub

#Region "Grid en entrdas facturacion"
    ''' <summary>
    ''' Every new billing line gets a fresh Guid key first. Then, if its Declarado is empty or zero,
    ''' it proposes FwiNeto minus the Declarado of all non-deleted lines, and 100 minus their
    ''' Porcentaje. Example: Neto 5000 with one line of 3000/60% gives 2000 and 40%. Unlike the
    ''' cartillista grid, the condition tests the line's own value and the total comes from the net
    ''' weight.
    ''' </summary>
    Private Sub GridFacturacion_AddingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridFacturacion.AddingRecord
        Dim dbl As Double
        Dim TotDeclarado As Double
        Dim dblRestoPorcentaje As Double = 100
        Dim dataRow As DataRow
        Dim dt As DataTable
        Dim tvar As BdgTipoVariedad

        ' Assigned before any other check, so lines whose quantities were already supplied still
        ' get a key.
        GridFacturacion.SetValue("IDEntradaFacturacion", Guid.NewGuid)

        'Si la carga fue hecha por código entramos
        If Not (TryCast(GridFacturacion.GetValue("Declarado"), DBNull) IsNot Nothing) Then
            dbl = GridFacturacion.GetValue("Declarado")
        End If

        'Se declara el resto y el 100% como siendo de la misma variedad
        If dbl = 0 Then
            If Not (TryCast(FwiNeto.Value, DBNull) IsNot Nothing) Then
                TotDeclarado = FwiNeto.Value
            End If
            dt = GridFacturacion.DataSource
            'Recorremos el grid para calcular el resto
            If Not dt Is Nothing Then
                For Each dataRow In dt.Rows
                    If dataRow.RowState <> DataRowState.Deleted Then
                        dblRestoPorcentaje = dblRestoPorcentaje - dataRow("Porcentaje")
                        TotDeclarado = TotDeclarado - dataRow("Declarado")
                    End If
                Next
            End If
            'Si el resto es menor que cero no realizamos la carga
            If dblRestoPorcentaje >= 0 Then GridFacturacion.SetValue("Porcentaje", dblRestoPorcentaje)
            If TotDeclarado >= 0 Then GridFacturacion.SetValue("Declarado", TotDeclarado)
            ' TipoVariedad is resolved through a business task from the header variety. This is
            ' only done inside the remainder branch, so lines arriving with Declarado already set
            ' do not receive it.
            If Length(FwiIDVariedad.Value) > 0 Then
                tvar = ExpertisApp.ExecuteTask(Of String, BdgTipoVariedad)(AddressOf BdgProcesoEntrada.TipoVariedad, FwiIDVariedad.Value)
                GridFacturacion.SetValue("TipoVariedad", tvar)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Edits follow mblnAllowEditLines. When editing is not allowed, every cell edit is cancelled
    ''' and the IDProveedor drop-down button is hidden. When it is allowed, IDProveedor can only be
    ''' chosen on the row where Row is -1, which the code treats as the new-record row. Existing
    ''' lines keep their supplier, and all other columns stay editable.
    ''' </summary>
    Private Sub GridFacturacion_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridFacturacion.EditingCell
        If Not mblnAllowEditLines Then
            e.Cancel = True
            Select Case e.Column.Key
                Case "IDProveedor"
                    GridFacturacion.Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            End Select
        Else
            Select Case e.Column.Key
                Case "IDProveedor"
                    If GridFacturacion.Row = -1 Then
                        GridFacturacion.Columns(e.Column.Index).EditType = Janus.Windows.GridEX.EditType.Combo
                        GridFacturacion.Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDown
                    Else
                        e.Cancel = True
                        GridFacturacion.Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    End If
            End Select

        End If

    End Sub

    ''' <summary>
    ''' On right-click, the open-invoice command is shown only for a line with a non-zero
    ''' IDLineaFactura; Nz turns a null into 0, so that command is hidden.
    ''' </summary>
    Private Sub GridFacturacion_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridFacturacion.MouseUp
        If e.Button = MouseButtons.Right Then
            ' GetValue needs a current row, hence the RowCount check.
            If Not GridFacturacion Is Nothing AndAlso GridFacturacion.RowCount > 0 Then
                If Nz(GridFacturacion.GetValue("IDLineaFactura"), 0) <> 0 Then ' Esta vinculada
                    GridFacturacion.UiCommandManager1.Commands.Item(Me.cnABRIR_FACTURA).Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    GridFacturacion.UiCommandManager1.Commands.Item(Me.cnABRIR_FACTURA).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' With a non-numeric harvest no filter is added, so the search is unrestricted.
    ''' </summary>
    Private Sub FwiNCartilla_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles fwiNCartilla.SetPredefinedFilter
        If IsNumeric(FwiVendimia.Text) Then
            e.Filter.Add(New NumberFilterItem("Vendimia", FilterOperator.Equal, FwiVendimia.Text))
            e.Filter.Add(New IsNullFilterItem("NCartilla", False))
        End If
    End Sub


    ''' <summary>
    ''' The lookup by cartilla number needs harvest text, cartilla text and a numeric harvest. The
    ''' Vendimia control is refreshed afterwards in every case, so clearing the harvest also clears
    ''' it.
    ''' </summary>
    Private Sub FwiNCartilla_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiNCartilla.Validated
        If Len(FwiVendimia.Text) > 0 And Len(fwiNCartilla.Text) AndAlso IsNumeric(FwiVendimia.Text) Then
            Cartillista(fwiNCartilla.Text, FwiVendimia.Text)
        End If
        Call RefreshVendimiaOnPk()
    End Sub

    Private Sub FwiNCartilla_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiNCartilla.SelectionChanged
        Call RefreshVendimiaOnPk()
    End Sub

    ''' <summary>
    ''' The flag is raised during the write so that code checking mblnOnUpdate ignores it. The
    ''' Cartillista loop detects a successful pick by finding fwiIDCartillista filled after the
    ''' search closes. The first selected row is read without a count check.
    ''' </summary>
    Private Sub sctCartillista_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctCartillista.SelectionChanged
        mblnOnUpdate = True
        fwiIDCartillista.Text = e.Selected.Rows(0)("IDCartillista")
        mblnOnUpdate = False
    End Sub

    ''' <summary>
    ''' The two conditions are joined with Or in one group. Rows qualify if their Vendimia is at
    ''' most mlngVendimia or if they match the NCartilla null-check.
    ''' </summary>
    Private Sub sctCartillista_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles sctCartillista.SetPredefinedFilter
        Dim flt As New Filter(FilterUnionOperator.Or)
        flt.Add("Vendimia", FilterOperator.LessThanOrEqual, mlngVendimia, FilterType.Numeric)
        flt.Add(New IsNullFilterItem("NCartilla"))

        e.Filter.Add(flt)

    End Sub

    ''' <summary>
    ''' Cancels the not-in-list handling for any farm code typed that is absent from the list.
    ''' </summary>
    Private Sub advIDFinca_NotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NotInListEventArgs) Handles advIDFinca.NotInList
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' The farm id is written to the current record before TratarCosteKgUva runs, so the cost
    ''' routine is called after the new farm is in place.
    ''' </summary>
    Private Sub advIDFinca_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advIDFinca.SelectionChanged
        If Not (e.Selected Is Nothing OrElse e.Selected.Rows.Count = 0) Then
            CurrentRow.Item("IdFinca") = e.Selected.Rows(0).Item("IdFinca")
            TratarCosteKgUva()
        End If
    End Sub

    ''' <summary>
    ''' Emptying the farm also blanks the municipality and variety fields and sets IdFinca to DBNull
    ''' in the record.
    ''' </summary>
    Private Sub advIDFinca_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDFinca.Validated
        If Len(advIDFinca.Text) = 0 Then
            FwiIDMunicipio.Text = String.Empty
            FwiIDVariedad.Text = String.Empty
            CurrentRow.Item("IdFinca") = DBNull.Value
        End If
    End Sub

    ''' <summary>
    ''' Supplier and operator filters are added independently, so when both are filled the
    ''' cartillista must match both.
    ''' </summary>
    Private Sub fwiIDCartillista_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles fwiIDCartillista.SetPredefinedFilter
        If Len(FwiIdProveedor.Text) > 0 Then
            e.Filter.Add("IdProveedor", FilterOperator.Equal, FwiIdProveedor.Text, FilterType.String)
        End If
        If Len(advIDExplotadorFincas.Text) > 0 Then
            e.Filter.Add("IDExplotadorFincas", FilterOperator.Equal, advIDExplotadorFincas.Text, FilterType.String)
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen cartillista's supplier under mblnOnUpdate. NCartilla is then called with
    ''' the cartillista id only when the harvest is numeric.
    ''' </summary>
    Private Sub fwiIDCartillista_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiIDCartillista.SelectionChanged
        If Not (e.Selected Is Nothing OrElse e.Selected.Rows.Count = 0) Then
            mblnOnUpdate = True
            FwiIdProveedor.Text = e.Selected.Rows(0)("IdProveedor")
            mblnOnUpdate = False
            If IsNumeric(FwiVendimia.Text) Then
                Call NCartilla(e.Selected.Rows(0)("IDCartillista"), FwiVendimia.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up cartillistas by supplier, doubling single quotes so the text can sit inside the
    ''' quoted filter. Exactly one match fills fwiIDCartillista, while zero or several matches clear
    ''' it. A Nothing result changes nothing. An empty supplier clears the cartillista unless the
    ''' change came from code under mblnOnUpdate.
    ''' </summary>
    Private Sub FwiIdProveedor_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiIdProveedor.Validated
        Dim dt As DataTable
        If FwiIdProveedor.Text <> String.Empty Then
            dt = New Cyrinex.Expertis.Business.Bodega.BdgCartillista().Filter("IdCartillista", "IdProveedor ='" & Replace(FwiIdProveedor.Text, "'", "''") & "'", Nothing)
            If Not dt Is Nothing Then
                If dt.Rows.Count = 1 Then
                    fwiIDCartillista.Text = dt.Rows(0)("IdCartillista")
                Else
                    fwiIDCartillista.Text = String.Empty
                End If
            End If
        Else
            If Not mblnOnUpdate Then fwiIDCartillista.Text = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Without a market in mstrIDMercado the supplier search is left unfiltered.
    ''' </summary>
    Private Sub FwiIDProveedor_SetPredefinedFilter1(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiIdProveedor.SetPredefinedFilter
        If Len(mstrIDMercado) = 0 Then Exit Sub

        e.Filter.Add(New StringFilterItem("IDMercado", FilterOperator.Equal, mstrIDMercado))
    End Sub

    ''' <summary>
    ''' Restricts the search to TipoTransporte 0. No Handles clause appears here, so it runs only
    ''' where it is attached as a handler.
    ''' </summary>
    Private Sub IDTransportista_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs)
        e.Filter.Add("TipoTransporte", FilterOperator.Equal, 0, FilterType.Numeric)
    End Sub

    ''' <summary>
    ''' Restricts the search to TipoTransporte 2. Like the handler above, it has no Handles clause.
    ''' </summary>
    Private Sub fwiIDRemolque_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs)
        e.Filter.Add("TipoTransporte", FilterOperator.Equal, 2, FilterType.Numeric)
    End Sub

    ''' <summary>
    ''' Copies the selected tractor's Tara into the record, only when the tractor field has a value
    ''' and a row was actually selected.
    ''' </summary>
    Private Sub fwiIDTractor_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiIDTractor.SelectionChanged
        If Length(fwiIDTractor.Value) > 0 Then
            If e.Selected Is Nothing OrElse e.Selected.Rows.Count = 0 Then Exit Sub
            CurrentRow("Tara") = e.Selected.Rows(0)("Tara")
        End If
    End Sub

    ''' <summary>
    ''' Restricts the search to rows with Externo equal to 1.
    ''' </summary>
    Private Sub fwiIDCuadrilla_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs)
        e.Filter.Add("Externo", FilterOperator.Equal, 1, FilterType.Numeric)
    End Sub

    ''' <summary>
    ''' Keeps the declared total equal to the net weight; jsgCartillista_AddingRecord uses
    ''' fwiDeclarado as the total it splits across lines.
    ''' </summary>
    Private Sub FwiNeto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiNeto.Validated
        fwiDeclarado.Value = FwiNeto.Value
    End Sub

    ''' <summary>
    ''' The farm filter from SetPredefinedFilterFincas is added only in one of the three search
    ''' modes. ForcePredefinedFilter is set on every call.
    ''' </summary>
    Private Sub advIDFinca_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDFinca.SetPredefinedFilter
        If chkPorProveedor.Checked Or chkPorExplotador.Checked Or chkCartillista.Checked Then
            e.Filter.Add(SetPredefinedFilterFincas())
        End If
        e.ForcePredefinedFilter = True
    End Sub

    ''' <summary>
    ''' Picks the search view from the active mode. The cartillista mode uses the same view as the
    ''' operator mode, and with no box checked the plain farm view is used.
    ''' </summary>
    Private Sub advIDFinca_OpenningAdvSearch(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles advIDFinca.OpenningAdvSearch

        If chkPorProveedor.Checked Then
            Me.advIDFinca.ViewName = "frmBdgFincaPorProveedor"
        ElseIf chkPorExplotador.Checked Then
            Me.advIDFinca.ViewName = "frmBdgFincaPorExplotadorFincas"
        ElseIf chkCartillista.Checked Then
            Me.advIDFinca.ViewName = "frmBdgFincaPorExplotadorFincas"
        Else
            Me.advIDFinca.ViewName = "frmBdgFinca"
        End If

    End Sub

    ''' <summary>
    ''' Setting Value from code does not raise Validated, so the handler is called directly to copy
    ''' the scale reading into fwiDeclarado as well.
    ''' </summary>
    Protected Overridable Sub btnNeto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNeto.Click
        FwiNeto.Value = General.LeerPesoBascula()
        FwiNeto_Validated(FwiNeto, New EventArgs())
    End Sub

    ''' <summary>
    ''' The gross weight is only stored; nothing else is derived from it here.
    ''' </summary>
    Protected Overridable Sub btnBruto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBruto.Click
        FwiBruto.Value = General.LeerPesoBascula()
    End Sub

    ''' <summary>
    ''' Stores the scale reading as tare without any follow-up.
    ''' </summary>
    Private Sub btnTara_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTara.Click
        FwiTara.Value = General.LeerPesoBascula()
    End Sub

    ''' <summary>
    ''' Stores the scale reading in the destrio field without any follow-up.
    ''' </summary>
    Private Sub btnDestrio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDestrio.Click
        ntxtDestrio.Value = General.LeerPesoBascula()
    End Sub

    ''' <summary>
    ''' When a variety is set, the article from GetArtDesc becomes the default IdArticulo and
    ''' DescArticulo for new deposit lines, and the grape cost is recalculated. Clearing the variety
    ''' leaves the previous defaults in place.
    ''' </summary>
    Private Sub FwiIDVariedad_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiIDVariedad.ValueChanged
        Dim art As ArtDesc
        If Length(FwiIDVariedad.Value) > 0 Then
            art = GetArtDesc()
            jsgDepositos.Columns("IdArticulo").DefaultValue = ""
            jsgDepositos.Columns("IdArticulo").DefaultValue = art.IDArticulo
            jsgDepositos.Columns("DescArticulo").DefaultValue = ""
            jsgDepositos.Columns("DescArticulo").DefaultValue = art.DescArticulo

            TratarCosteKgUva()

        End If
    End Sub

    ''' <summary>
    ''' Checking this box unchecks the other two. Their handlers then run with Checked False and do
    ''' nothing, so at most one mode stays active. Unchecking the active box leaves no mode at all.
    ''' </summary>
    Private Sub chkPorExplotador_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPorExplotador.CheckedChanged
        If chkPorExplotador.Checked Then
            If chkCartillista.Checked Then
                chkCartillista.Checked = False
            End If
            If chkPorProveedor.Checked Then
                chkPorProveedor.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same exclusivity rule as the operator box, applied from the supplier box.
    ''' </summary>
    Private Sub chkPorProveedor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPorProveedor.CheckedChanged
        If chkPorProveedor.Checked Then
            If chkPorExplotador.Checked Then
                chkPorExplotador.Checked = False
            End If
            If chkCartillista.Checked Then
                chkCartillista.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same exclusivity rule, applied from the cartillista box.
    ''' </summary>
    Private Sub chkCartillista_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCartillista.CheckedChanged
        If chkCartillista.Checked Then
            If chkPorExplotador.Checked Then
                chkPorExplotador.Checked = False
            End If
            If chkPorProveedor.Checked Then
                chkPorProveedor.Checked = False
            End If
        End If
    End Sub

#Region "Status Connection"
    ''' <summary>
    ''' A new check starts only when the previous one has finished. BackgroundWorker.RunWorkerAsync
    ''' throws if the worker is still busy.
    ''' </summary>
    Private Sub TimeCheck_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeCheck.Tick

        If Not BgWorkStatus.IsBusy Then
            BgWorkStatus.RunWorkerAsync(mStrDirecIPCheckStatus)
        End If

    End Sub

    ''' <summary>
    ''' Runs off the UI thread and only updates MBlnStatusConnection and e.Result. A lost-connection
    ''' message is produced only on the change from connected to disconnected, while a connected
    ''' check always produces a message.
    ''' </summary>
    Private Sub BgWorkStatus_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BgWorkStatus.DoWork
        Dim CheckConstatus As Boolean

        CheckConstatus = CheckForInternetConnection(e.Argument)
        If Not CheckConstatus Then
            If MBlnStatusConnection Then
                MBlnStatusConnection = False
                e.Result = "Se ha perdido la conexión con la dirección: " & e.Argument
            End If
        Else
            If Not MBlnStatusConnection Then
                MBlnStatusConnection = True
                e.Result = "Hay conexión con la dirección: " & e.Argument
            Else
                e.Result = "Hay conexión con la dirección: " & e.Argument
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on the thread that started the worker, where the picture and tooltip can be updated
    ''' from the shared state flag.
    ''' </summary>
    Private Sub BgWorkStatus_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BgWorkStatus.RunWorkerCompleted
        If MBlnStatusConnection Then
            PicStatusConnection.Image = ImgStatusConnection.Images(0) 'Green
        Else
            PicStatusConnection.Image = ImgStatusConnection.Images(1) 'Red
        End If
       ToolStatus.SetToolTip(PicStatusConnection, e.Result)
    End Sub

#End Region


    ''' <summary>
    ''' Checks the typed theoretical grade against the Minimo and Maximo of the analysis row for
    ''' mstrVariableGrado. Example with limits 10 and 15: typing 13 stores 13 in Valor, typing 0
    ''' clears Valor, and typing 20 puts the previous Valor back in the box and raises an error.
    ''' </summary>
    Private Sub ntxtGradoTeorico_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntxtGradoTeorico.Validated
        Dim dt As DataTable = jsgAnalisis.DataSource
        Dim strDato() As DataRow
        Dim flt As Filter
        Dim intMin As Integer
        Dim intMax As Integer

        'Comprueba si el valor está entre los admitidos
        If Length(ntxtGradoTeorico.Text) > 0 AndAlso Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

            'Filtramos el dt
            flt = New Filter
            flt.Add("IDVariable", mstrVariableGrado)
            ' The Filter is composed into an ADO expression for DataTable.Select, and only the
            ' first matching row is used.
            strDato = dt.Select(flt.Compose(New AdoFilterComposer))

            If strDato.Length > 0 Then
                If strDato(0).Item("Minimo") <= ntxtGradoTeorico.Text AndAlso ntxtGradoTeorico.Text <= strDato(0).Item("Maximo") Then
                    strDato(0).Item("Valor") = ntxtGradoTeorico.Text
                Else
                    If CDbl(ntxtGradoTeorico.Text) = 0 Then
                        strDato(0).Item("Valor") = DBNull.Value
                    Else
                        If Length(strDato(0).Item("Valor")) > 0 Then
                            ntxtGradoTeorico.Text = strDato(0).Item("Valor")
                        End If
                        ApplicationService.GenerateError("El valor de la variable no está dentro del intervalo establecido.")
                    End If


                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggling manual management hands over to CheckGridFacturacion.
    ''' </summary>
    Private Sub chkGestionmanual_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkGestionmanual.CheckedChanged
        CheckGridFacturacion()
    End Sub

    ''' <summary>
    ''' Asks a business task whether the current entry's billing lines may be edited, using a status
    ''' object built from CurrentRow's IDEntrada. The answer feeds mblnAllowEditLines, which
    ''' GridFacturacion_EditingCell reads, and it enables the manual checkbox and shows the status
    ''' text.
    ''' </summary>
    Private Sub RefreshEditLinesEnabled()
        Dim GesFac As New Global.Cyrinex.Expertis.Business.Bodega.BdgEntrada.clsEstadoFacturacion(CurrentRow("IDEntrada"))

        GesFac = ExpertisApp.ExecuteTask(Of Global.Cyrinex.Expertis.Business.Bodega.BdgEntrada.clsEstadoFacturacion, Global.Cyrinex.Expertis.Business.Bodega.BdgEntrada.clsEstadoFacturacion)(AddressOf Global.Cyrinex.Expertis.Business.Bodega.BdgEntrada.PermitirEdicionFacturacion, GesFac)
        mblnAllowEditLines = GesFac.blPermitirEdicionFacturacion
        chkGestionmanual.Enabled = mblnAllowEditLines
        txtEstado.Text = GesFac.strEstado
    End Sub

    ''' <summary>
    ''' MAX over Talon plus one, used for new cartillista lines. An empty table returns DBNull,
    ''' which Nz turns into 0, giving 1. Example: talons 1, 2 and 5 give 6. Without a data source it
    ''' also returns 1.
    ''' </summary>
    Private Function GetMaxTalon(ByVal GridEnt As Cyrinex.Expertis.Engine.UI.Grid) As Integer
        If Not GridEnt.DataSource Is Nothing Then
            Return Nz(CType(GridEnt.DataSource, DataTable).Compute("MAX(Talon)", String.Empty), 0) + 1
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' True only when CurrentData exists and holds at least one row.
    ''' </summary>
    Private Function IsValidPrimaryRecordset() As Boolean
        Dim blnOK As Boolean = False

        If Me.CurrentData Is Nothing Then
            blnOK = False
        Else
            If Me.CurrentData.Rows.Count > 0 Then
                blnOK = True
            Else
                blnOK = False
            End If
        End If

        Return blnOK
    End Function

    ''' <summary>
    ''' Takes the cartillista from the header field when the grid is on row -1, otherwise from the
    ''' grid's current line. It refreshes the Vendimia control only when an id was found and the
    ''' harvest is numeric, passing False as the third argument where RefreshVendimiaOnPk passes
    ''' True.
    ''' </summary>
    Private Sub RefreshVendimiaOnGrid()
        Dim NCartilla As String = String.Empty

        If IsNumeric(FwiVendimia.Text) Then
            If jsgCartillista.Row = -1 Then
                NCartilla = fwiIDCartillista.Text + String.Empty
            Else
                If jsgCartillista.RecordCount > 0 Then
                    NCartilla = jsgCartillista.Value("IDCartillista") & String.Empty
                End If
            End If
        End If

        If Len(NCartilla) > 0 And IsNumeric(FwiVendimia.Text) Then
            PrvtCV1.RefreshVendimia(NCartilla, FwiVendimia.Text, False, False)
        End If
    End Sub

    ''' <summary>
    ''' Resolves a cartilla number for a harvest into fwiIDCartillista through
    ''' BdgCartillistaVendimia, and does nothing while mblnOnUpdate is set. With no match it clears
    ''' the id and keeps asking. OK opens a search of available cartillistas and repeats until a
    ''' selection fills the id, while Cancel clears the cartilla number and stops.
    ''' </summary>
    Private Function Cartillista(ByVal NCartilla As String, ByVal lngVendimia As Integer) As String
        Dim dt As DataTable
        Dim flt As Filter
        Dim ow As BdgCartillistaVendimia

        If Not mblnOnUpdate Then
            ow = New BdgCartillistaVendimia
            flt = New Filter
            flt.Add("NCartilla", FilterOperator.Equal, NCartilla)
            flt.Add("Vendimia", FilterOperator.Equal, lngVendimia)
            dt = ow.Filter(flt, Nothing, Nothing)

            If Not dt Is Nothing Then
                If dt.Rows.Count > 0 Then
                    mblnOnUpdate = True
                    fwiIDCartillista.Text = dt.Rows(0)("IDCartillista")
                    mblnOnUpdate = False
                Else
                    mblnOnUpdate = True
                    fwiIDCartillista.Text = Nothing
                    mblnOnUpdate = False
                    Do While True
                        If ExpertisApp.GenerateMessage("El número de cartilla | no está asociado en esta vendimia a ningún cartillista.|Para realizar la entrada es necesario asociar este Nº de Cartilla a un cartillista.", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, NCartilla, vbCrLf) = System.Windows.Forms.DialogResult.OK Then
                            ' sctCartillista is declared WithEvents, so assigning a new instance
                            ' moves its Handles subscriptions to it. Its SelectionChanged handler
                            ' writes fwiIDCartillista, which the check after Open relies on.
                            sctCartillista = New AdvancedSearch
                            sctCartillista.EntityName = "BdgCartillistaVendimia"
                            sctCartillista.ViewName = "FrmBdgCartillistaDisponibleVendimia"
                            sctCartillista.Open()
                            If Len(fwiIDCartillista.Text) > 0 Then Exit Do
                        Else
                            fwiNCartilla.Text = Nothing
                            Exit Do
                        End If
                    Loop
                End If
            End If
        End If

    End Function

    ''' <summary>Carga de valores en PkVendimia</summary>
    Private Sub RefreshVendimiaOnPk()
        ' An empty harvest clears the Vendimia control, a numeric one refreshes it with the
        ' current cartillista, and any other text leaves it unchanged.
        If FwiVendimia.Text <> String.Empty Then
            If IsNumeric(FwiVendimia.Text) Then
                Call PrvtCV1.RefreshVendimia(fwiIDCartillista.Text + String.Empty, FwiVendimia.Text, True, False)
            End If
        Else
            PrvtCV1.ClearVendimia()
        End If
    End Sub

End Class
