' Event handlers for a grouped work-report form whose header record owns four child grids:
' materials, labour (GridMOD), work centres and sundries. Each child grid takes the header's
' IDParteAgrupado as its column default when it gains focus, so new lines attach to the current
' header. Edits in the grids are cancelled while the header's Estado is nonzero. The invoice-line
' and delivery-note-line columns also need the matching header field to be filled, and their
' searches are filtered to that document. Lot-managed materials open a lot breakdown that either
' shows saved lots or collects new ones into mLotesMaterialNeededData, which ValidarDatosLotes
' checks against each material quantity.
Option Compare Text
Option Explicit On
Imports Cyrinex.Expertis.Engine

Partial Public Class BdgParteTrabajoAgrup
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' The lot breakdown opens only when the click hits the Desglose column inside one of the two
    ''' grid areas listed below; clicks on any other column or area do nothing.
    ''' </summary>
    Private Sub GridMateriales_Click( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles GridMateriales.Click
        With Me.GridMateriales
            Dim objCol As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
            If ((objCol IsNot Nothing) AndAlso (objCol IsNot Nothing)) Then
                Select Case .HitTest()
                    Case CType(9, Janus.Windows.GridEX.GridArea), CType(13, Janus.Windows.GridEX.GridArea)
                        Select Case objCol.Key
                            Case "Desglose"
                                Me.AbrirDesglose()
                        End Select
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' The default is reassigned on every focus, so rows added afterwards carry the IDParteAgrupado
    ''' of whichever header record is current at that moment, not the one current when the form
    ''' loaded.
    ''' </summary>
    Private Sub GridMateriales_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMateriales.GotFocus
        Me.GridMateriales.Columns!IDParteAgrupado.DefaultValue = Me.CurrentRow!IDParteAgrupado
    End Sub

    ''' <summary>
    ''' Runs before a materials cell enters edit mode and decides both whether editing is allowed
    ''' and which button style the document-line columns show.
    ''' </summary>
    Private Sub GridMateriales_Varios_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMateriales.EditingCell
        Const cnIDLineaFactura = "IDLineaFactura"
        Const cnIDLineaAlbaran = "IDLineaAlbaran"

        ' A nonzero or null-replaced Estado locks every column; the checks below OR into e.Cancel,
        ' so they can add a lock but never lift this one.
        If Nz(Me.CurrentRow!Estado, 0) <> 0 Then e.Cancel = True
        Select Case e.Column.Key
            Case cnIDLineaFactura
                ' Example: no invoice on the header gives Length 0, so Cancel is True and the
                ' column gets the first button style; with an invoice and Estado 0, Cancel stays
                ' False and it gets the second.
                e.Cancel = Length(Me.advIDFactura.Value) = 0 Or e.Cancel
                If e.Cancel Then
                    Me.GridMateriales.Columns(e.Column.Key).ButtonStyle = CType(0, Janus.Windows.GridEX.ButtonStyle)
                Else
                    Me.GridMateriales.Columns(e.Column.Key).ButtonStyle = CType(3, Janus.Windows.GridEX.ButtonStyle)
                End If
            Case cnIDLineaAlbaran
                e.Cancel = Length(Me.advIDAlbaran.Value) = 0 Or e.Cancel
                If e.Cancel Then
                    Me.GridMateriales.Columns(e.Column.Key).ButtonStyle = CType(0, Janus.Windows.GridEX.ButtonStyle)
                Else
                    Me.GridMateriales.Columns(e.Column.Key).ButtonStyle = CType(3, Janus.Windows.GridEX.ButtonStyle)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Limits the advanced search for these two columns to lines of the invoice or delivery note on
    ''' the header, the same header values that EditingCell requires before these columns can be
    ''' edited.
    ''' </summary>
    Private Sub GridMateriales_Varios_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridMateriales.AdvSearchSetPredefinedFilter
        Const cnIDLineaFactura = "IDLineaFactura"
        Const cnIDLineaAlbaran = "IDLineaAlbaran"

        Select Case e.Key
            Case cnIDLineaFactura
                e.Filter.Add(New Engine.NumberFilterItem("IDFactura", Me.advIDFactura.Value))
            Case cnIDLineaAlbaran
                e.Filter.Add(New Engine.NumberFilterItem("IDAlbaran", Me.advIDAlbaran.Value))
        End Select
    End Sub

    Private Sub GridMaterialGlobal_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridMateriales.FormattingRow
        ' A null GestionStockPorLotes counts as False; only lot-managed rows get image 1 in the
        ' Desglose cell, marking the cells where a click opens the breakdown.
        If CBool(Nz(e.Row.Cells("GestionStockPorLotes").Value, False)) Then e.Row.Cells("Desglose").ImageIndex = 1
    End Sub

    Private Sub GridMOD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMOD.GotFocus
        Me.GridMOD.Columns!IDParteAgrupado.DefaultValue = Me.CurrentRow!IDParteAgrupado
    End Sub

    Private Sub cmdAsignarOperariosGrupo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmdAsignarOperariosGrupo.KeyDown
        ' Every key press on this button is marked handled, so no key reaches its default handling
        ' here.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Does nothing unless a group is entered; the business task receives header ID, group, hour
    ''' type and its description, quantity and factor, and returns the operator rows to add.
    ''' </summary>
    Private Sub cmdAsignarOperariosGrupo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAsignarOperariosGrupo.Click
        Dim odata As Business.Bodega.ObraParteAgrupadoMod.dataGrupoOperario
        Dim dtOperario As DataTable
        Dim dtGridMOD As DataTable
        Dim drOperario As DataRow
        Dim drMOD As DataRow

        If Length(Me.advIDGrupo.Text) > 0 Then
            odata = New Business.Bodega.ObraParteAgrupadoMod.dataGrupoOperario(Me.CurrentRow!IDParteAgrupado, Me.advIDGrupo.Text, Me.advIDHora.Text, Me.ulDescHora.Text, Me.ntxCantidad.Value, Me.cbxFactor.Value)
            dtOperario = Engine.UI.ExpertisApp.ExecuteTask(Of Business.Bodega.ObraParteAgrupadoMod.dataGrupoOperario, DataTable)( _
                    AddressOf Business.Bodega.ObraParteAgrupadoMod.GeneracionOperariosPartesAgrupados, odata)

            ' A Nothing or empty result leaves the labour grid unchanged.
            If Not dtOperario Is Nothing AndAlso dtOperario.Rows.Count > 0 Then
                dtGridMOD = DirectCast(Me.GridMOD.DataSource, DataTable)
                For Each drOperario In dtOperario.Rows
                    drMOD = dtGridMOD.NewRow
                    drMOD("IDParteAgrupado") = drOperario!IDParteAgrupado
                    drMOD("IDOperario") = drOperario!IDOperario
                    drMOD("DescOperario") = drOperario!DescOperario
                    drMOD("IDHora") = drOperario!IDHora
                    drMOD("DescHora") = drOperario!DescHora
                    drMOD("QHoras") = drOperario!QHoras
                    drMOD("TasaA") = drOperario!TasaA
                    drMOD("ImporteA") = drOperario!ImporteA
                    drMOD("IDCategoria") = drOperario!IDCategoria
                    drMOD("DescCategoria") = drOperario!DescCategoria
                    ' The values are added through ItemArray, so the table gets a fresh row and
                    ' drMOD stays detached; columns not copied above take the table's defaults.
                    dtGridMOD.Rows.Add(drMOD.ItemArray)
                Next
                ' The same table is assigned back to the grid so it displays the appended operator
                ' rows.
                Me.GridMOD.DataSource = dtGridMOD
            End If
        End If
    End Sub

    Private Sub GridCentros_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCentros.GotFocus
        Me.GridCentros.Columns!IDParteAgrupado.DefaultValue = Me.CurrentRow!IDParteAgrupado
    End Sub

    Private Sub GridVarios_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVarios.GotFocus
        Me.GridVarios.Columns!IDParteAgrupado.DefaultValue = Me.CurrentRow!IDParteAgrupado
    End Sub

    Private Sub GridVarios_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridVarios.EditingCell
        Const cnIDLineaFactura = "IDLineaFactura"
        Const cnIDLineaAlbaran = "IDLineaAlbaran"

        If Nz(Me.CurrentRow!Estado, 0) <> 0 Then e.Cancel = True
        Select Case e.Column.Key
            Case cnIDLineaFactura
                e.Cancel = Length(Me.advIDFactura.Value) = 0 Or e.Cancel
                If e.Cancel Then
                    Me.GridVarios.Columns(e.Column.Key).ButtonStyle = CType(0, Janus.Windows.GridEX.ButtonStyle)
                Else
                    Me.GridVarios.Columns(e.Column.Key).ButtonStyle = CType(3, Janus.Windows.GridEX.ButtonStyle)
                End If
            Case cnIDLineaAlbaran
                e.Cancel = Length(Me.advIDAlbaran.Value) = 0 Or e.Cancel
                If e.Cancel Then
                    Me.GridVarios.Columns(e.Column.Key).ButtonStyle = CType(0, Janus.Windows.GridEX.ButtonStyle)
                Else
                    Me.GridVarios.Columns(e.Column.Key).ButtonStyle = CType(3, Janus.Windows.GridEX.ButtonStyle)
                End If
        End Select
    End Sub

    Private Sub GridVarios_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridVarios.AdvSearchSetPredefinedFilter
        Const cnIDLineaFactura = "IDLineaFactura"
        Const cnIDLineaAlbaran = "IDLineaAlbaran"

        Select Case e.Key
            Case cnIDLineaFactura
                e.Filter.Add(New Engine.NumberFilterItem("IDFactura", Me.advIDFactura.Value))
            Case cnIDLineaAlbaran
                e.Filter.Add(New Engine.NumberFilterItem("IDAlbaran", Me.advIDAlbaran.Value))
        End Select
    End Sub


#Region " Dialogos de Desglose por Almacen, Lote y Ubicacion"

    ''' <summary>
    ''' Returns True when, for every non-deleted lot-managed material, the QInterna of its lot rows
    ''' in mLotesMaterialNeededData adds up exactly to its Cantidad.
    ''' </summary>
    Private Function ValidarDatosLotes() As Boolean
        Dim nQLotesTotal As Double

        ' Sums Cantidad only over grid rows whose GestionStockPorLotes equals 1; a total of zero
        ' means there is no lot quantity to cover, so validation passes at once.
        nQLotesTotal = CType(GridMateriales.GetTotal( _
                        Me.GridMateriales.Columns("Cantidad"), Janus.Windows.GridEX.AggregateFunction.Sum, _
                            New Janus.Windows.GridEX.GridEXFilterCondition( _
                            Me.GridMateriales.Columns("GestionStockPorLotes"), Janus.Windows.GridEX.ConditionOperator.Equal, 1)), Double)

        If nQLotesTotal = 0 Then Return True

        ' Some lot-managed quantity exists but there are no lot rows to cover it, so validation
        ' fails.
        If Me.mLotesMaterialNeededData Is Nothing OrElse mLotesMaterialNeededData.Data Is Nothing OrElse mLotesMaterialNeededData.Data.Rows.Count = 0 Then
            Return False
        End If

        Dim dr As DataRow
        Dim oData As DataRow()
        Dim oRow As Engine.Filter
        Dim drLotes As DataRow
        nQLotesTotal = 0
        For Each dr In CType(Me.GridMateriales.DataSource, DataTable).Rows
            If dr.RowState <> DataRowState.Deleted _
                    AndAlso Nz(dr("GestionStockPorLotes"), False) Then
                ' Example: Cantidad 10 with lots of 4 and 6 leaves 0 and the loop moves on; lots
                ' of 4 and 5 leave 1, and the function returns False at that first mismatched
                ' material.
                nQLotesTotal = dr("Cantidad")
                oRow = New Engine.Filter
                oRow.Add(New Engine.GuidFilterItem("IDParteAgrupadoMat", dr("IDParteAgrupadoMat")))
                ' The material's Guid filter is composed as an ADO expression so DataTable.Select
                ' can return only that material's lot rows.
                oData = mLotesMaterialNeededData.Data.Select(oRow.Compose(New Engine.AdoFilterComposer))
                For Each drLotes In oData
                    nQLotesTotal -= drLotes("QInterna")
                Next
                If nQLotesTotal <> 0 Then Return False
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' The dialog is built once and later calls exit early, so the same instance and its settings
    ''' are reused; AbrirDesglose calls MLotes.ShowDialog, so this must have run before then.
    ''' </summary>
    Private Sub InitializeLotes()
        If Not Me.MLotes Is Nothing Then Exit Sub
        Me.MLotes = New Cyrinex.Expertis.Application.ERP.CommonClasses.LoteStockableUserDialog
        Me.MLotes.Text = "PARTES AGRUPADOS"
        ' The dialog is set up for an outgoing stock movement, takes its rows from GridMateriales
        ' and reads quantities from the Cantidad column.
        Me.MLotes.ClaseMovimiento = Lornezo.Application.ERP.CommonClasses.[Shared].ClaseMovimiento.Salida
        Me.MLotes.DataSource = Me.GridMateriales
        '' Asignar las propiedades de los campos necesarios por parte del usuario, si fuera preciso
        Me.MLotes.DataSchema.Cantidad = "Cantidad"
    End Sub

    Private Sub mLotes_ReturningData(ByVal sender As Object, ByVal e As CommonClasses.ReturningLoteDataEventArgs) Handles MLotes.ReturningData
        ' Only an OK result stores anything; cancelling the dialog leaves the lot data and the
        ' record state as they were.
        If e.DialogResult = Windows.Forms.DialogResult.OK Then
            'Se guardan los datos de los lotes
            If Me.RecordsState = UI.RecordsState.DataChanged Then RecordsState = UI.RecordsState.Modified
            If Not e.Lote.StockData Is Nothing Then
                Dim odrLocate As New Engine.Filter
                If Not mLotesMaterialNeededData Is Nothing AndAlso mLotesMaterialNeededData.Data.Rows.Count > 0 Then
                    Dim ai As DataRow()
                    Dim di As DataRow

                    Call odrLocate.Clear()
                    ' Builds a filter on the material currently selected in the grid, which is the
                    ' material the dialog was opened for.
                    odrLocate.Add("IDParteAgrupadoMat", Me.GridMateriales.GetValue("IDParteAgrupadoMat"))

                    ' Only rows in Added state match, so lots captured in an earlier unsaved
                    ' dialog for this material are replaced instead of duplicated, while saved lot
                    ' rows stay untouched.
                    ai = mLotesMaterialNeededData.Data.Select(odrLocate.Compose(New Engine.AdoFilterComposer()), String.Empty, DataViewRowState.Added)

                    If ai.Length > 0 Then
                        For Each di In ai
                            di.Delete()
                        Next
                    End If
                End If

                For Each item As Business.Negocio.StockData In e.Lote.StockData
                    ' Zero-quantity entries are skipped, so they never create rows that
                    ' ValidarDatosLotes would add up.
                    If (item.Cantidad <> 0) Then
                        Dim dr As DataRow = mLotesMaterialNeededData.Data.NewRow
                        ' Each lot row gets a new Guid key and is linked to the current material
                        ' through IDParteAgrupadoMat.
                        dr("IDParteAgrupadoMatLote") = Guid.NewGuid
                        dr("IDParteAgrupadoMat") = Me.GridMateriales.GetValue("IDParteAgrupadoMat")
                        dr("Lote") = item.Lote
                        dr("Ubicacion") = item.Ubicacion
                        dr("QInterna") = item.Cantidad
                        mLotesMaterialNeededData.Data.Rows.Add(dr.ItemArray)
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub AbrirDesglose()
        With Me.GridMateriales
            Dim dt As DataTable
            Dim opdg As Cyrinex.Expertis.Application.ERP.CommonClasses.ParteAgrupadoLoteUserDialog

            ' Only lot-managed materials on a valid row (Row not -1) get a breakdown; a null flag
            ' counts as False.
            If CBool(Nz(.GetValue("GestionStockPorLotes"), False)) Then
                If .Row <> -1 Then
                    ' Saved lots for the material are loaded from the view; if there are any, they
                    ' are shown with article, warehouse and report number instead of opening the
                    ' stock picker.
                    dt = (New Engine.BE.DataEngine).Filter("vBdgObraParteAgrupadoMaterialLote", New Engine.GuidFilterItem("IDParteAgrupadoMat", .GetValue("IDParteAgrupadoMat")))
                    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                        opdg = New Cyrinex.Expertis.Application.ERP.CommonClasses.ParteAgrupadoLoteUserDialog
                        opdg.mArticulo = .GetValue("IDArticulo") & String.Empty
                        opdg.mAlmacen = .GetValue("IDAlmacen") & String.Empty
                        opdg.mDocumento = Me.CurrentRow!NParteAgrupado
                        opdg.mTextoDocumento = "Parte agrupado Nº. "
                        opdg.Grid.DataSource = dt
                        ' The handler is attached only while the modal dialog is open and is
                        ' removed before Dispose, so the dialog does not keep a reference to this
                        ' form.
                        AddHandler opdg.RecordsDeleted, AddressOf Me.UserDialogRecordsDeleted
                        opdg.ShowDialog()
                        RemoveHandler opdg.RecordsDeleted, AddressOf Me.UserDialogRecordsDeleted
                        opdg.Dispose()
                    Else
                        ' With no saved lots, the stock picker opens only when the grid allows
                        ' adding rows, sized to the form and given the material's ID.
                        If Me.GridMateriales.AllowAddNew Then
                            .Col = 0
                            Me.MLotes.Width = Me.Width
                            Me.MLotes.ShowDialog(.GetValue("IDParteAgrupadoMat").ToString)
                        End If
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub UserDialogRecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The reload brings the grids back in line with the lots the dialog deleted, and
        ' mblnLotesDeleted records that the deletion happened.
        Me.RetrieveData(DataProviderActions.Reload, Nothing, Nothing)
        Me.RecordsState = UI.RecordsState.Modified ' Lo establecemos modificado para llamar al evento 'Update' despues y reautorizar los lotes
        mblnLotesDeleted = True
    End Sub
#End Region


#Region " Eventos Grid "
    ''' <summary>
    ''' The labour and work-centre grids have no document-line columns, so the Estado lock is the
    ''' only editing rule they need.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMOD.EditingCell, GridCentros.EditingCell
        If Nz(Me.CurrentRow!Estado, 0) <> 0 Then e.Cancel = True
    End Sub
#End Region


End Class
