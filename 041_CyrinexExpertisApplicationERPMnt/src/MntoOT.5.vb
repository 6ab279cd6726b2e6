' Handles the maintenance work-order form's material, lookup, report and save events. Desglose
' opens a lot dialog, and on OK Lotes splits the selected material line into one line per lot
' taken from MLotes.LoteCollection; for mandatory serial numbers it opens MSeries and, on OK,
' calls NumerosDeSerie. The field mDtGridLineas holds the material lines table across Lotes,
' Desglose and record cancel, and blnIDPrevent decides whether saving calls ValidarPreventivo. The
' action, cause and defect grids share one asset-class filter and lock their lookup column once
' the header's state has Cierre set. With Option Compare Text, string comparisons here, such as
' the "SO" state check, ignore case.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Shared
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.UI
Imports System.ComponentModel.Design
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine

Partial Public Class MntoOT
    Inherits SimpleMnto

#Region "Miembros"

    ''' <summary>
    ''' Serial-number dialog, set up in Desglose according to whether the line consumes or returns
    ''' faulty stock.
    ''' </summary>
    Private MSeries As NSerieStockableUserDialog
    ''' <summary>
    ''' Cached material lines table; Lotes fills it from the grid when it is empty and adds split
    ''' rows to it, and RecordCanceled empties it.
    ''' </summary>
    Private mDtGridLineas As DataTable
    ''' <summary>
    ''' When True, RecordUpdating calls ValidarPreventivo for records that have an asset.
    ''' </summary>
    Private blnIDPrevent As Boolean

#End Region

    ''' <summary>
    ''' Replaces the selected material line with one line per lot, keeping each lot's share of the
    ''' amount proportional to its quantity.
    ''' </summary>
    Private Sub Lotes()
        ' Runs only for lot-managed articles whose line has a control id, because that id is the
        ' key for the lot collection.
        If CType(Nz(GridMaterialesCtrl.GetValue("GestionStockPorLotes"), False), Boolean) AndAlso _
            Length(GridMaterialesCtrl.GetValue("IDMntoOTcontrol")) > 0 Then

            ' Clone copies only the schema, so dtGridDest starts empty and gathers the split rows.
            Dim dtGridDest As DataTable = CType(GridMaterialesCtrl.DataSource, DataTable).Clone
            Dim dv As DataRowView = CType(GridMaterialesCtrl.GetRow.DataRow, DataRowView)
            Dim dtLotes As DataTable = MLotes.LoteCollection.GetDataTable(CStr(GridMaterialesCtrl.GetValue("IDMntoOTcontrol")))

            Dim oBD As New BusinessData
            oBD("GestionStockPorLotes") = True
            If Not dtLotes Is Nothing AndAlso dtLotes.Rows.Count > 0 Then
                Dim oOTBuss As New MntoOTControlLinea
                Dim bdOT As New BusinessData(dv.Row)
                ' Applies the "Lote" business rule with the first lot and the lot-management flag,
                ' then copies every recalculated column back into the grid row.
                bdOT = oOTBuss.ApplyBusinessRule("Lote", dtLotes.Rows(0)("lote"), bdOT, oBD)
                For Each col As DataColumn In dv.Row.Table.Columns
                    dv.Row(col.ColumnName) = bdOT(col.ColumnName)
                Next
                ' The totals are read before the loop overwrites them. With ImporteA 100,
                ' QConsumida 4 and lots of 3 and 1, the lines get 75 and 25.
                Dim importA As Double = CDbl(dv("ImporteA"))
                Dim qConsumida As Double = CDbl(dv("QConsumida"))

                For i As Integer = 0 To dtLotes.Rows.Count - 1
                    ' Lots with zero quantity produce no line.
                    If dtLotes.Rows(i)("Cantidad") <> 0 Then

                        Dim dr As DataRow
                        ' The first lot reuses the existing row. Each later lot is a copy with
                        ' IDMntoOTcontrol cleared, so it has no line id of its own.
                        If i > 0 Then
                            dr = dtGridDest.NewRow()
                            dr.ItemArray = dv.Row.ItemArray
                            dr("IDMntoOTcontrol") = DBNull.Value
                            Dim bd As New BusinessData(dr)
                            For Each col As DataColumn In dr.Table.Columns
                                dr(col.ColumnName) = bd(col.ColumnName)
                            Next
                        Else
                            dr = dv.Row
                        End If

                        dr("Lote") = dtLotes.Rows(i)("Lote")
                        If dtLotes.Columns.Contains("Ubicacion") Then dr("Ubicacion") = dtLotes.Rows(i)("Ubicacion")
                        dr("QConsumida") = dtLotes.Rows(i)("Cantidad")
                        ' Uses the captured totals, not the row's current values, which were
                        ' already changed for earlier lots.
                        dr("ImporteA") = importA * dtLotes.Rows(i)("Cantidad") / qConsumida

                        If i > 0 Then
                            ' Rows.Add with the ItemArray inserts the copy as an Added row.
                            dtGridDest.Rows.Add(dr.ItemArray)
                        Else
                            ' The edit is closed before ImportRow, which copies the row with its
                            ' current values and state into dtGridDest.
                            dr.BeginEdit()
                            dr.EndEdit()
                            dtGridDest.ImportRow(dr)
                        End If
                    End If
                Next
                ' When nothing is cached, or the cache was emptied by a cancel, the grid's own
                ' table becomes the cache.
                If mDtGridLineas Is Nothing OrElse mDtGridLineas.Rows.Count = 0 Then
                    mDtGridLineas = CType(GridMaterialesCtrl.DataSource, DataTable)
                End If
                If Not mDtGridLineas Is Nothing AndAlso mDtGridLineas.Rows.Count > 0 Then
                    For Each rw As DataRow In dtGridDest.Select
                        ' Deletes cached rows that are added or modified and share the article, so
                        ' the split rows replace them rather than doubling them. Single quotes are
                        ' doubled to keep the filter string valid.
                        Dim rowsInt() As DataRow = mDtGridLineas.Select("IDArticulo = '" & Replace(rw("IDArticulo") & "", "'", "''") & "'", "", DataViewRowState.Added + DataViewRowState.ModifiedCurrent)
                        If rowsInt.Length > 0 Then
                            For Each rwInt As DataRow In rowsInt
                                rwInt.Delete()
                            Next
                        End If
                    Next
                End If
                ' Each split row is added to the cache as a new Added row, and the cache is then
                ' bound to the grid.
                For Each rw As DataRow In dtGridDest.Select
                    mDtGridLineas.Rows.Add(rw.ItemArray)
                Next

                GridMaterialesCtrl.DataSource = mDtGridLineas

            End If
            ' The lot collection is cleared even when it held no lots, so the next dialog starts
            ' empty.
            MLotes.LoteCollection.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Chooses between the lot dialog and the serial-number dialogs for the selected material line.
    ''' </summary>
    Private Sub Desglose()

        With GridMaterialesCtrl
            If CType(.GetValue("GestionStockPorLotes"), Boolean) Then
                If .Row <> -1 Then
                    ' Lots are only split in View state, meaning no grid edits are pending;
                    ' otherwise the user is told there are pending updates.
                    If RecordsState = Engine.UI.RecordsState.View Then 'Se sale cuando se ha actualizado sobre grid.
                        ' The lot dialog opens only for a line that has an article but no lot yet.
                        If Length(GridMaterialesCtrl.GetValue("IDArticulo")) > 0 AndAlso Length(.GetValue("Lote")) = 0 Then
                            If MLotes.ShowDialog(CStr(.GetValue("IDMntoOTcontrol"))) = Windows.Forms.DialogResult.OK Then
                                Lotes()
                            End If
                        End If
                    Else
                        ExpertisApp.GenerateMessage("Existen actualizaciones pendientes.")
                    End If
                End If
            ElseIf CType(.GetValue("NSerieObligatorio"), Boolean) Then
                If .Row <> -1 Then
                    ' With a lot already set, only the serial situation of the article is shown.
                    If Length(GridMaterialesCtrl.GetValue("IDArticulo")) > 0 AndAlso Length(.GetValue("Lote")) > 0 Then
                        Dim MO As New NSerieSituacion(CStr(.GetValue("IDArticulo")))
                        MO.ShowDialog()
                    ElseIf Length(.GetValue("IDArticulo")) > 0 AndAlso Length(.GetValue("IDAlmacen")) > 0 AndAlso Length(.GetValue("Lote")) = 0 Then
                        'Se comprueba que no sea Cero, se están realizando consumos O devoluciones, no pueden ser las dos a la vez.
                        If .GetValue("EstadoStock") = enumavlEstadoStock.Averiados Then
                            ' A negative quantity is a return. The dialog lists serials with Baja
                            ' set, across all warehouses, and leaves the exit count unchanged.
                            ' When QConsumida is zero neither block runs and MSeries keeps its
                            ' earlier settings.
                            If GridMaterialesCtrl.GetValue("QConsumida") < 0 Then 'Nos estan devolviendo algo como averiado, obtenemos averiados.
                                MSeries.ValorPorDefectoSeleccionEstado = "0"
                                MSeries.Filtro.Clear()
                                MSeries.Filtro.Add(New BooleanFilterItem("Baja", True))
                                MSeries.ModoRecuentoSalidas = ModoRecuentoSalidas.NoActualizarNumeroSalidas
                                MSeries.FiltroPorAlmacen = False
                                MSeries.UsarColumnaSeleccion = True
                            ElseIf GridMaterialesCtrl.GetValue("QConsumida") > 0 Then 'Están realizando consumo de averiados, obtenemos los averiados del almacén seleccionado
                                ' A positive quantity consumes faulty stock. The dialog lists
                                ' available serials in the line's warehouse and updates the exit
                                ' count.
                                MSeries.Filtro.Clear()
                                MSeries.ValorPorDefectoSeleccionEstado = "5"
                                MSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
                                MSeries.ModoRecuentoSalidas = ModoRecuentoSalidas.ActualizarNumeroSalidas
                                MSeries.FiltroPorAlmacen = True
                                MSeries.UsarColumnaSeleccion = True
                            End If
                            ' The grid's table is stored in mDtGridLineas before the dialog opens.
                            mDtGridLineas = CType(GridMaterialesCtrl.DataSource, DataTable)
                            If Length(.GetValue("IDMntoOTcontrol")) > 0 Then
                                If MSeries.ShowDialog(CStr(.GetValue("IDMntoOTcontrol"))) = Windows.Forms.DialogResult.OK Then
                                    NumerosDeSerie()
                                End If
                            End If
                        End If
                    End If
                End If

            End If
        End With

    End Sub

#Region "Grid DCA"

    ''' <summary>
    ''' Builds an OR filter so that lookups show items with no asset class plus those of the
    ''' selected asset's class. For an asset of class "B", it shows null-class and "B" rows.
    ''' </summary>
    Private Function CrearFiltroDCAs() As Filter
        Dim oFilter As New Filter(FilterUnionOperator.Or)

        oFilter.Add(New IsNullFilterItem("IDClaseActivo", True))
        If AdvActivo.SelectedRow IsNot Nothing AndAlso Length(AdvActivo.SelectedRow("IDClaseActivo")) > 0 Then
            oFilter.Add("IDClaseActivo", FilterOperator.Equal, AdvActivo.SelectedRow("IDClaseActivo"), FilterType.Automatic)
        End If
        Return oFilter

    End Function

    ''' <summary>
    ''' Forces the asset-class filter on the action lookup so the user cannot remove it.
    ''' </summary>
    Private Sub GridAccion_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridAccion.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDAccionOT"
                e.Filter.Add(CrearFiltroDCAs())
                e.ForcePredefinedFilter = True
        End Select
    End Sub

    ''' <summary>
    ''' On a header whose state has Cierre set, the action cell cannot be edited and its lookup
    ''' button is hidden. A null Cierre counts as open.
    ''' </summary>
    Private Sub GridAccion_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridAccion.EditingCell
        With GridAccion
            Select Case e.Column.Key
                Case "IDAccionOT"
                    If Nz(CurrentRow("Cierre"), False) Then
                        e.Cancel = True
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Else
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.ButtonCell
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Forces the same asset-class filter on the cause lookup.
    ''' </summary>
    Private Sub GridCausa_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridCausa.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDCausaOT"
                e.Filter.Add(CrearFiltroDCAs())
                e.ForcePredefinedFilter = True
        End Select
    End Sub

    ''' <summary>
    ''' Locks the cause column once the header's state has Cierre set, using the same rule as the
    ''' action grid.
    ''' </summary>
    Private Sub GridCausa_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridCausa.EditingCell
        With GridCausa
            Select Case e.Column.Key
                Case "IDCausaOT"
                    If Nz(CurrentRow("Cierre"), False) Then
                        e.Cancel = True
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Else
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.ButtonCell
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Forces the same asset-class filter on the defect lookup.
    ''' </summary>
    Private Sub GridDefecto_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridDefecto.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDDefecto"
                e.Filter.Add(CrearFiltroDCAs())
                e.ForcePredefinedFilter = True
        End Select
    End Sub

    ''' <summary>
    ''' Locks the defect column once the header's state has Cierre set, using the same rule as the
    ''' action grid.
    ''' </summary>
    Private Sub GridDefecto_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridDefecto.EditingCell
        With GridDefecto
            Select Case e.Column.Key
                Case "IDDefecto"
                    If Nz(CurrentRow("Cierre"), False) Then
                        e.Cancel = True
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Else
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.ButtonCell
                    End If
            End Select
        End With
    End Sub

#End Region

    ''' <summary>
    ''' Each business call made from the form receives the order id, currency and request date in
    ''' its context.
    ''' </summary>
    Private Sub MntoOT_BusinessCalling(ByVal sender As Object, ByVal e As Engine.UI.BusinessCallingEventArgs) _
    Handles Me.BusinessCalling
        With e.Data.Context
            .Add("IDOT", CurrentRow("IDOT"))
            .Add("IDMoneda", CurrentRow("IDMoneda"))
            .Add("FechaSolicitud", CurrentRow("FechaSolicitud"))
        End With
    End Sub

    ''' <summary>
    ''' Both work-order report aliases are limited to the current order.
    ''' </summary>
    Private Sub MntoOT_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Engine.UI.ReportSelectionCriteriaEventArgs) _
    Handles Me.SetReportSelectionCriteria
        Select Case e.Alias
            Case "LSTMNTOOT", "OTPREV"
                e.Filter.Add(New NumberFilterItem("IDOT", CurrentRow("IDOT")))
        End Select
    End Sub

    ''' <summary>
    ''' Printing an order in state "SO" moves it to "LA", marks it printed and saves it at once.
    ''' Other states are left unchanged.
    ''' </summary>
    Private Sub MntoOT_SetReportOptions(ByVal sender As Object, ByVal e As Engine.UI.ReportExportOptionsEventArgs) _
    Handles Me.SetReportExportOptions
        Select Case e.Alias
            Case "LSTMNTOOT", "OTPREV"
                If CurrentRow("IDEstadoOT") = "SO" Then
                    CurrentRow("IDEstadoOT") = "LA"
                    CurrentRow("Impresa") = True
                    UpdateData(True)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sets the MonedaOT formula to the text "True" on the main report and on each of its five
    ''' subreports.
    ''' </summary>
    Private Sub MntoOT_SetReportDesignObjects(ByVal sender As Object, ByVal e As Engine.UI.ReportDesignObjectsEventArgs) _
    Handles Me.SetReportDesignObjects
        Select Case e.Alias
            Case "LSTMNTOOT", "OTPREV"
                e.Formulas("MonedaOT").Text = CStr(True)
                e.Subreports("Operarios").Formulas("MonedaOT").Text = CStr(True)
                e.Subreports("MaterialesConsumidos").Formulas("MonedaOT").Text = CStr(True)
                e.Subreports("Contratas").Formulas("MonedaOT").Text = CStr(True)
                e.Subreports("Gastos").Formulas("MonedaOT").Text = CStr(True)
                e.Subreports("TiempoParada").Formulas("MonedaOT").Text = CStr(True)
        End Select
    End Sub

    ''' <summary>
    ''' Checks run only when the order has an asset.
    ''' </summary>
    Private Sub MntoOT_RecordUpdating(ByVal sender As Object, ByVal e As CancelEventArgs) _
    Handles Me.RecordUpdating

        If Length(CurrentRow("IDActivo")) > 0 Then
            If blnIDPrevent = True Then
                ValidarPreventivo()
            End If

            ' Only records that already have an original version are checked, so state changes on
            ' new records are ignored.
            If CurrentRow.HasVersion(DataRowVersion.Original) Then
                If New Parametro().AplicacionGestionAlquiler Then
                    If CurrentRow("IDEstadoOT") <> CurrentRow("IDEstadoOT", DataRowVersion.Original) Then

                        ' Reads the new state's row and expects it to exist. When that state has
                        ' Cierre set, the user must choose a new asset state.
                        Dim dtEstadosOT As DataTable = (New MntoOTEstado).Filter(New FilterItem("IDEstadoOT", FilterOperator.Equal, CurrentRow("IDEstadoOT")), Nothing, Nothing)
                        If dtEstadosOT.Rows(0).Item("Cierre") = True Then
                            Dim frmSel As New frmSelecEstadoActivo
                            frmSel.IDActivo = CurrentRow("IDActivo")

                            ' Choosing a state writes it straight to the asset record. Closing the
                            ' dialog any other way cancels the order's update.
                            If frmSel.ShowDialog() = DialogResult.OK Then
                                Dim strCambioEstado As String = frmSel.IDEstadoActivo
                                Dim bsnAct As New Activo
                                Dim DtAct As DataTable = bsnAct.SelOnPrimaryKey(CurrentRow("IDActivo"))
                                DtAct.Rows(0).Item("IDEstadoActivo") = strCambioEstado
                                bsnAct.Update(DtAct)
                            Else
                                e.Cancel = True
                            End If

                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Emptying the cache makes the next Lotes call reload it from the grid, so cancelled split
    ''' rows are not reused.
    ''' </summary>
    Private Sub MntoOT_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordCanceled
        If mDtGridLineas IsNot Nothing Then
            mDtGridLineas.Rows.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Calls SetTieneGarantíaVigente before each new record is added.
    ''' </summary>
    Private Sub MntoOT_RecordAdding(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.RecordAdding
        Me.SetTieneGarantíaVigente()
    End Sub

End Class
