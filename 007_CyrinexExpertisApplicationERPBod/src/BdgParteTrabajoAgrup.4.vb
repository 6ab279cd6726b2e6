' Handles the events of a maintenance form for grouped work reports. The material, labour, centre
' and miscellaneous grids take the current header's IDParteAgrupado as the default for new rows.
' Invoice and delivery-note line lookups are tied to the invoice and delivery note chosen in the
' header. For lot-managed materials, lot rows are kept in mLotesMaterialNeededData and checked
' against material quantities. A separate analysis-variable grid is filtered per analysis header,
' derives MV, EST and ENR from measured values and highlights out-of-range numbers. With Option
' Compare Text, string comparisons such as IDVariable = "G" ignore case.
Option Compare Text

Imports System.Data
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class BdgParteTrabajoAgrup

    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Handles the advanced search of GridMateriales. Line pickers get a predefined filter: invoice
    ''' lines are limited to the invoice in advIDFactura, and delivery-note lines to the one in
    ''' advIDAlbaran. Any other key gets no filter.
    ''' </summary>
    Private Sub GridMateriales_Varios_AdvSearchSetPredefinedFilter(ByVal sender As System.Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridMateriales.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDLineaFactura"
                e.Filter.Add(New NumberFilterItem("IDFactura", advIDFactura.Value))
            Case "IDLineaAlbaran"
                e.Filter.Add(New NumberFilterItem("IDAlbaran", advIDAlbaran.Value))
        End Select
    End Sub

    ''' <summary>
    ''' Lot-managed materials show image 1 in the Desglose cell, which marks rows that can open a
    ''' lot breakdown. Nz turns a null flag into False, so those rows keep the default image.
    ''' </summary>
    Private Sub GridMaterialGlobal_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridMateriales.FormattingRow
        If CBool(Nz(e.Row.Cells("GestionStockPorLotes").Value, False)) Then
            e.Row.Cells("Desglose").ImageIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' New labour rows get the current header's key as their default, so rows typed into the grid
    ''' stay linked to the report shown on the form.
    ''' </summary>
    Private Sub GridMOD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMOD.GotFocus
        GridMOD.Columns("IDParteAgrupado").DefaultValue = CurrentRow.Item("IDParteAgrupado")
    End Sub

    ''' <summary>
    ''' Every key press on the button is marked as handled, so the button's own key processing does
    ''' not act on it.
    ''' </summary>
    Private Sub cmdAsignarOperariosGrupo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmdAsignarOperariosGrupo.KeyDown
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Runs only when a group code is entered. Builds the request from the header key, group, hour
    ''' type and its description, quantity and factor. A business task returns one row per generated
    ''' operator, and those rows are appended to the labour grid's table.
    ''' </summary>
    Private Sub cmdAsignarOperariosGrupo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAsignarOperariosGrupo.Click
        Dim Datos As Business.Bodega.ObraParteAgrupadoMod.dataGrupoOperario
        If Length(advIDGrupo.Text) > 0 Then
            ' The header key must convert to a Guid, and the quantity and factor fields must hold
            ' values that CDbl and CInt can convert.
            Datos = New Business.Bodega.ObraParteAgrupadoMod.dataGrupoOperario(CType(Me.CurrentRow.Item("IDParteAgrupado"), Guid), _
                advIDGrupo.Text, advIDHora.Text, _
                ulDescHora.Text, CDbl(ntxCantidad.Value), CInt(cbxFactor.Value))
            Dim dtCon As DataTable = ExpertisApp.ExecuteTask(Of Business.Bodega.ObraParteAgrupadoMod.dataGrupoOperario, DataTable)(AddressOf Business.Bodega.ObraParteAgrupadoMod.GeneracionOperariosPartesAgrupados, Datos)
            ' A null or empty result leaves the labour grid unchanged.
            If Not dtCon Is Nothing AndAlso dtCon.Rows.Count > 0 Then
                Dim dtMods As DataTable = CType(GridMOD.DataSource, DataTable)
                Dim dRowMod As DataRow
                For Each drC As DataRow In dtCon.Rows
                    dRowMod = dtMods.NewRow()
                    dRowMod.Item("IDParteAgrupado") = drC.Item("IDParteAgrupado")
                    dRowMod.Item("IDOperario") = drC.Item("IDOperario")
                    dRowMod.Item("DescOperario") = drC.Item("DescOperario")
                    dRowMod.Item("IDHora") = drC.Item("IDHora")
                    dRowMod.Item("DescHora") = drC.Item("DescHora")
                    dRowMod.Item("QHoras") = drC.Item("QHoras")
                    dRowMod.Item("TasaA") = drC.Item("TasaA")
                    dRowMod.Item("ImporteA") = drC.Item("ImporteA")
                    dRowMod.Item("IDCategoria") = drC.Item("IDCategoria")
                    dRowMod.Item("DescCategoria") = drC.Item("DescCategoria")
                    ' Adds a copy built from the ItemArray, so the template row itself is never
                    ' attached. Columns not copied keep the defaults that NewRow gave them.
                    dtMods.Rows.Add(dRowMod.ItemArray)
                Next
                ' Assigns the same table again so the grid rebinds and shows the added rows.
                Me.GridMOD.DataSource = dtMods
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the same header-key default for new centre rows as for the labour grid.
    ''' </summary>
    Private Sub GridCentros_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCentros.GotFocus
        GridCentros.Columns("IDParteAgrupado").DefaultValue = CurrentRow.Item("IDParteAgrupado")
    End Sub

    ''' <summary>
    ''' Sets the same header-key default for new miscellaneous rows.
    ''' </summary>
    Private Sub GridVarios_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVarios.GotFocus
        GridVarios.Columns("IDParteAgrupado").DefaultValue = CurrentRow.Item("IDParteAgrupado")
    End Sub

    ''' <summary>
    ''' A line column can be edited only when its parent document is set in the header. An empty
    ''' advIDFactura cancels the edit and hides the ellipsis button, and a filled one shows it
    ''' again.
    ''' </summary>
    Private Sub GridVarios_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridVarios.EditingCell
        Select Case e.Column.Key
            Case "IDLineaFactura"
                e.Cancel = Length(advIDFactura.Value) = 0
                If e.Cancel Then
                    GridVarios.Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                Else
                    GridVarios.Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                End If
            Case "IDLineaAlbaran"
                e.Cancel = Length(advIDAlbaran.Value) = 0
                If e.Cancel Then
                    GridVarios.Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                Else
                    GridVarios.Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Applies the same predefined filter as the materials grid, so a miscellaneous line picker
    ''' only lists lines of the invoice or delivery note chosen in the header.
    ''' </summary>
    Private Sub GridVarios_AdvSearchSetPredefinedFilter(ByVal sender As System.Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridVarios.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDLineaFactura"
                e.Filter.Add(New NumberFilterItem("IDFactura", advIDFactura.Value))
            Case "IDLineaAlbaran"
                e.Filter.Add(New NumberFilterItem("IDAlbaran", advIDAlbaran.Value))
        End Select
    End Sub

#Region " Gestión de Lotes "

    ''' <summary>
    ''' Checks that every non-deleted lot-managed material is fully split into lots. The QInterna of
    ''' its lot rows must add up exactly to its Cantidad. Example: Cantidad 10 with lots 6 and 4
    ''' passes, but lots 6 and 3 leave 1, so the check fails.
    ''' </summary>
    Private Function ValidarDatosLotes() As Boolean
        ' Sums Cantidad only over grid rows whose GestionStockPorLotes equals 1. A zero sum means
        ' there is nothing to validate.
        Dim total As Decimal = CDec(GridMateriales.GetTotal(GridMateriales.Columns("Cantidad"), Janus.Windows.GridEX.AggregateFunction.Sum, _
        New Janus.Windows.GridEX.GridEXFilterCondition(GridMateriales.Columns("GestionStockPorLotes"), Janus.Windows.GridEX.ConditionOperator.Equal, 1)))

        If total = 0 Then
            Return True
        End If

        ' Lot-managed quantity exists but no lot data is loaded, so the check fails.
        If mLotesMaterialNeededData Is Nothing OrElse mLotesMaterialNeededData.Data Is Nothing OrElse mLotesMaterialNeededData.Data.Rows.Count = 0 Then
            Return False
        End If

        total = 0

        For Each dr As DataRow In CType(GridMateriales.DataSource, DataTable).Rows
            ' The first test is true only for Deleted rows. Those are skipped because reading
            ' their items would throw, and rows without lot management are skipped as well.
            If CBool(Not (dr.RowState <> DataRowState.Deleted)) OrElse Not CBool(Nz(dr.Item("GestionStockPorLotes"), False)) Then
                Continue For
            End If
            ' Assigned rather than added to, so each material line is checked on its own.
            total = CDec(dr.Item("Cantidad"))
            Dim DRloteS() As DataRow
            Dim drLote As DataRow
            Dim dFilMat As Filter = New Filter
            dFilMat.Add(New GuidFilterItem("IDParteAgrupadoMat", dr.Item("IDParteAgrupadoMat")))

            ' DataTable.Select with only a filter returns current rows, so lot rows already
            ' deleted do not count.
            DRloteS = mLotesMaterialNeededData.Data.Select(dFilMat.Compose(New AdoFilterComposer))
            For Each drLote In DRloteS
                total -= CDec(drLote.Item("QInterna"))
            Next
            If total <> 0 Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Creates the lot dialog once and reuses it on later calls. It is bound to GridMateriales,
    ''' reads quantities from the Cantidad column and works as a consumption movement. It must run
    ''' before AbrirDesglose opens MLotes.
    ''' </summary>
    Private Sub InitializeLotes()
        If Not MLotes Is Nothing Then Exit Sub
        MLotes = New CommonClasses.LoteStockableUserDialog
        CType(MLotes, Form).Text = "PARTES AGRUPADOS"
        MLotes.ClaseMovimiento = CommonClasses.Shared.ClaseMovimiento.Consumo
        MLotes.DataSource = Me.GridMateriales
        MLotes.DataSchema.Cantidad = "Cantidad"
    End Sub

    ''' <summary>
    ''' Cancel leaves everything untouched. OK marks the form modified even when the dialog returns
    ''' no stock data.
    ''' </summary>
    Private Sub mLotes_ReturningData(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Application.ERP.CommonClasses.ReturningLoteDataEventArgs) Handles MLotes.ReturningData
        If e.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        If RecordsState = Engine.UI.RecordsState.Unmodified Then Me.RecordsState = Engine.UI.RecordsState.Modified
        If e.Lote.StockData Is Nothing Then Exit Sub


        'Si ya existe elimina los lotes actuales para sustituirlos por los nuevos, hay que hacerlo asi 
        'porque si se edito a mano eso no afecta al dataTableStock y no detecta cambios.
        Dim DRloteActual As DataRow
        Dim DRloteS() As DataRow
        Dim dFilMat As New Filter
        ' Only lot rows in Added state are deleted for the current material line. Deleting an
        ' Added row removes it from the table, and rows already saved are kept.
        If Not mLotesMaterialNeededData Is Nothing AndAlso mLotesMaterialNeededData.Data.Rows.Count > 0 Then
            dFilMat.Clear()
            dFilMat.Add("IDParteAgrupadoMat", Me.GridMateriales.GetValue("IDParteAgrupadoMat"))
            DRloteS = mLotesMaterialNeededData.Data.Select(dFilMat.Compose(New AdoFilterComposer), String.Empty, DataViewRowState.Added)
            If DRloteS.Length > 0 Then
                For Each DRloteActual In DRloteS
                    DRloteActual.Delete()
                Next
            End If
        End If

        'Guarda los datos pasados desde el dialogo.
        For Each sData As Business.Negocio.StockData In e.Lote.StockData
            ' Lots with zero quantity are not stored.
            If sData.Cantidad = 0 Then Continue For

            ' NewRow serves only as a template. A copy of its values is added, tied to the current
            ' material line through IDParteAgrupadoMat and given a new key.
            DRloteActual = mLotesMaterialNeededData.Data.NewRow
            DRloteActual("IDParteAgrupadoMatLote") = Guid.NewGuid
            DRloteActual("IDParteAgrupadoMat") = Me.GridMateriales.GetValue("IDParteAgrupadoMat")
            DRloteActual("Lote") = sData.Lote
            DRloteActual("Ubicacion") = sData.Ubicacion
            DRloteActual("QInterna") = sData.Cantidad
            mLotesMaterialNeededData.Data.Rows.Add(DRloteActual.ItemArray)
        Next
    End Sub

    ''' <summary>
    ''' Applies only to a selected, lot-managed material row. Saved lots are read from
    ''' vBdgObraParteAgrupadoMaterialLote into a separate table. If any exist, a dialog lists them
    ''' and allows deletion. Otherwise, when the grid allows adding, the MLotes dialog opens for
    ''' that material line.
    ''' </summary>
    Private Sub AbrirDesglose()
        'Solo tiene que haber un desglose para todas las lineas (a diferencia de los otros grids de artículos)
        Dim SelGridMat As Grid = Me.GridMateriales
        Dim DTparteAgrupadoMatLote As DataTable

        If CBool(Nz(SelGridMat.GetValue("GestionStockPorLotes"), False)) Then

            ' A Row of -1 means no grid row is current.
            If SelGridMat.Row <> -1 Then
                'Si se hace directamente sobre MLotes da error por otro usuario con readlock
                DTparteAgrupadoMatLote = New Engine.BE.DataEngine().Filter("vBdgObraParteAgrupadoMaterialLote", New GuidFilterItem("IDParteAgrupadoMat", SelGridMat.GetValue("IDParteAgrupadoMat")), Nothing, Nothing, False, False)
                If Not DTparteAgrupadoMatLote Is Nothing AndAlso DTparteAgrupadoMatLote.Rows.Count > 0 Then

                    Dim ParteAgrupadoLoteUser As New CommonClasses.ParteAgrupadoLoteUserDialog
                    ParteAgrupadoLoteUser.mArticulo = SelGridMat.GetValue("IDArticulo") & String.Empty
                    ParteAgrupadoLoteUser.mAlmacen = SelGridMat.GetValue("IDAlmacen") & String.Empty
                    ParteAgrupadoLoteUser.mDocumento = CurrentRow.Item("NParteAgrupado")
                    ParteAgrupadoLoteUser.mTextoDocumento = "Parte agrupado Nº. "
                    ParteAgrupadoLoteUser.Grid.DataSource = DTparteAgrupadoMatLote
                    ' The handler is attached only while the modal dialog is open and is removed
                    ' before the dialog is disposed.
                    AddHandler ParteAgrupadoLoteUser.RecordsDeleted, AddressOf UserDialogRecordsDeleted
                    ParteAgrupadoLoteUser.ShowDialog()
                    RemoveHandler ParteAgrupadoLoteUser.RecordsDeleted, AddressOf UserDialogRecordsDeleted
                    ParteAgrupadoLoteUser.Dispose()
                ElseIf Me.GridMateriales.AllowAddNew Then

                    SelGridMat.Col = 0
                    ' The lot dialog is widened to the form's width before it opens.
                    DirectCast(MLotes, Control).Width = Me.Width
                    MLotes.ShowDialog(SelGridMat.GetValue("IDParteAgrupadoMat").ToString)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs after lots are deleted in the listing dialog. It reloads the form's data, marks it
    ''' modified and sets mblnLotesDeleted so later code can see the deletion.
    ''' </summary>
    Private Sub UserDialogRecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.RetrieveData(Cyrinex.Expertis.Engine.DataProviderActions.Refresh, Nothing, Nothing)
        Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Modified
        mblnLotesDeleted = True
    End Sub

#End Region

    Private Sub GridLineas_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLineas.SelectionChanged
        LoadAnalisisFinca()
    End Sub

    ''' <summary>
    ''' Filters the default view of mndAnalisisLineaValor to one analysis header. An empty Guid
    ''' keeps the NoRowsFilterItem filter, so the grid shows no rows. The grid is bound to the whole
    ''' table, and the filter sits on its DefaultView.
    ''' </summary>
    Protected Overridable Sub AsignNeededDataToGrids(ByVal IDAnalisisCabecera As Guid)
        Dim mFilterVar As String = New NoRowsFilterItem().Compose(New AdoFilterComposer)
        If Length(IDAnalisisCabecera) > 0 AndAlso IDAnalisisCabecera <> Guid.Empty Then
            mFilterVar = AdoFilterComposer.ComposeGuidFilter("IDAnalisisCabecera", FilterOperator.Equal, IDAnalisisCabecera)
        End If
        If Not mndAnalisisLineaValor Is Nothing Then
            If Not mndAnalisisLineaValor.Data Is Nothing Then mndAnalisisLineaValor.Data.DefaultView.RowFilter = mFilterVar
            Me.grdVariables.DataSource = mndAnalisisLineaValor.Data
        End If
    End Sub

    ''' <summary>
    ''' The Info button puts the current variable's details into the grid tooltip: type, unit,
    ''' maximum, minimum, list flag and decimals. A null unit shows the translated "Sin definir".
    ''' </summary>
    Private Sub grdVariables_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grdVariables.ColumnButtonClick
        Dim Row As Janus.Windows.GridEX.GridEXRow
        Dim Text As String
        Select Case e.Column.Key
            Case "Info"
                Row = Me.grdVariables.GetRow
                If Not IsNothing(Row) Then
                    Text = "Tipo Variable: " & CInt(Row.Cells("TipoVariable").Value)
                    Text &= ControlChars.NewLine & "Unidades: " & Nz(Row.Cells("UdMedida").Value, ExpertisApp.Traslate("Sin definir"))
                    Text &= ControlChars.NewLine & "Máx.: " & CDbl(Row.Cells("Maximo").Value)
                    Text &= ControlChars.NewLine & "Mín.: " & CDbl(Row.Cells("Minimo").Value)
                    Text &= ControlChars.NewLine & "Lista de valores: " & CBool(Row.Cells("Lista").Value)
                    Text &= ControlChars.NewLine & "Nº Decimales: " & CInt(Row.Cells("NDecimales").Value)
                    Me.ToolTip1.SetToolTip(Me.grdVariables, Text)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Fills the derived manure values from the measured ones. G, AZ and DE are read, and -1 marks
    ''' a value as absent, so a measured value of exactly -1 counts as missing. Only rows that
    ''' pass the DefaultView row filter are read or written.
    ''' </summary>
    Private Sub grdVariables_CellEdited(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grdVariables.CellEdited
        Dim Est As Double
        Dim Mv As Double
        Select Case e.Column.Key
            Case "Valor"

                Dim DTDatosObraC As DataTable
                Dim dCObsJ As Double = -1
                Dim dCObsRaza As Double = -1
                Dim dCVol As Double = -1

                DTDatosObraC = CType(grdVariables.DataSource, DataTable)

                ' Select uses the view's RowFilter string, so only rows of the current analysis
                ' are read. An empty filter returns every row.
                For Each rowx As DataRow In DTDatosObraC.Select(DTDatosObraC.DefaultView.RowFilter)

                    If rowx.Item("IDVariable") = "G" AndAlso Length(rowx.Item("Valor")) > 0 Then
                        dCObsJ = rowx.Item("Valor")
                    End If
                    If rowx.Item("IDVariable") = "AZ" AndAlso Length(rowx.Item("Valor")) > 0 Then
                        dCObsRaza = rowx.Item("Valor")
                    End If
                    If rowx.Item("IDVariable") = "DE" AndAlso Length(rowx.Item("Valor")) > 0 Then
                        dCVol = rowx.Item("Valor")
                    End If
                Next

                ' The derived values are chained. EST needs DE and G, and ENR also needs AZ. A
                ' missing input stops every value after it.
                If dCVol <> -1 Then
                    'MV- masa de volumen estercolero
                    For Each rowx As DataRow In DTDatosObraC.Select(DTDatosObraC.DefaultView.RowFilter)
                        If rowx.Item("IDVariable") = "MV" Then
                            ' Example: DE 1.05 divided by 1.0018 gives 1.04811, stored as 1.048.
                            ' If there is no MV row, Mv stays 0 for the EST formula.
                            Mv = Global.Cyrinex.Expertis.Engine.Global.xRound(dCVol / 1.0018, 3)
                            rowx.Item("Valor") = Mv
                            Exit For
                        End If
                    Next
                    'EST-estiércol  
                    If dCObsJ <> -1 Then
                        For Each rowx As DataRow In DTDatosObraC.Select(DTDatosObraC.DefaultView.RowFilter)
                            If rowx.Item("IDVariable") = "EST" Then
                                ' Example: Mv 1.048 and G 10 give 2714.1104 - 2.6 + 36.4 - 2584.2
                                ' = 163.7104, stored as 163.710.
                                Est = Global.Cyrinex.Expertis.Engine.Global.xRound(2589.8 * Mv - 0.026 * dCObsJ * dCObsJ + 3.64 * dCObsJ - 2584.2, 3)
                                rowx.Item("Valor") = Est
                            End If
                        Next
                        'ENR
                        If dCObsRaza <> -1 Then
                            For Each rowx As DataRow In DTDatosObraC.Select(DTDatosObraC.DefaultView.RowFilter)
                                If rowx.Item("IDVariable") = "ENR" Then
                                    ' Uses Est from the loop above. If there is no EST row, Est
                                    ' stays 0 and ENR becomes minus AZ.
                                    Dim ENR As Double = Global.Cyrinex.Expertis.Engine.Global.xRound(Est - dCObsRaza, 3)
                                    rowx.Item("Valor") = ENR
                                End If
                            Next
                        End If
                    End If

                End If

        End Select
    End Sub

    ''' <summary>
    ''' After a Valor change is committed, the table and the edited row's IdVariable go to Formulas,
    ''' and the grid is rebound to the table it returns.
    ''' </summary>
    Private Sub grdVariables_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grdVariables.CellUpdated
        Select Case e.Column.Key
            Case "Valor"

                Me.grdVariables.DataSource = Formulas(CType(Me.grdVariables.DataSource, DataTable), CStr(Me.grdVariables.GetValue("IdVariable")))

        End Select
    End Sub

    ''' <summary>
    ''' List variables with entries in mListaValores for their IDVariable edit Valor through a
    ''' drop-down of those values. Other variables go back to a text box. Column settings are shared
    ''' across rows, so a list variable without entries keeps the previous editor.
    ''' </summary>
    Private Sub grdVariables_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles grdVariables.EditingCell
        Dim Lista As Boolean
        Select Case e.Column.Key.ToLower
            Case "valor"
                Lista = CBool(Me.grdVariables.Value("Lista"))
                If Lista Then
                    If Not mListaValores Is Nothing AndAlso mListaValores.Rows.Count > 0 Then
                        Dim view As New DataView(mListaValores)
                        view.RowFilter = New StringFilterItem("IDVariable", Me.grdVariables.Value("IDVariable")).Compose(New AdoFilterComposer)
                        If view.Count > 0 Then
                            e.Column.HasValueList = True
                            e.Column.EditType = Janus.Windows.GridEX.EditType.DropDownList
                            e.Column.ValueList.PopulateValueList(view, "Valor", "Valor")
                        End If
                    End If
                Else
                    e.Column.HasValueList = False
                    e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Only type 0 (numeric) is checked. A non-numeric Valor is flagged. When Max equals Min, the
    ''' value must match exactly. Otherwise it must lie within Min..Max inclusive: with Min 2 and
    ''' Max 5, 5 passes and 5.1 is flagged.
    ''' </summary>
    Private Sub grdVariables_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdVariables.FormattingRow
        Select Case CInt(e.Row.Cells("TipoVariable").Value)
            Case 0 'Numerico
                If Not IsNumeric(e.Row.Cells("Valor").Value) Then
                    e.Row.RowStyle = Me.grdVariables.FormatStyles("NotFitValue")
                Else
                    'Valor -> Valor Actual
                    Dim valor As Double = CDbl(e.Row.Cells("Valor").Value)
                    Dim Max As Double = CDbl(e.Row.Cells("Maximo").Value)
                    Dim Min As Double = CDbl(e.Row.Cells("Minimo").Value)
                    If Max = Min Then
                        If valor <> Max Then
                            e.Row.RowStyle = Me.grdVariables.FormatStyles("NotFitValue")
                        End If
                    Else
                        If valor > Max Or valor < Min Then
                            e.Row.RowStyle = Me.grdVariables.FormatStyles("NotFitValue")
                        End If
                    End If
                End If
        End Select
    End Sub

End Class
