' Handles the budget work lines ("Trabajos") of the budget maintenance form, keeping an editable
' grid and a tree view of the same rows in step. Grid edits validate codes and flags, then
' recompute the totals and refresh the shared dtTrabajos table that the tree and the row
' formatting read. The tree is rebuilt from dtTrabajos only when blnPintarTrabajos is set, through
' RefreshArbolTrabajos, ArbolTrabajos and PintarTrabajos; otherwise only the current work's
' details are reloaded. Clicking a grid row selects the matching tree node, and
' mSeleccionarNodoTrabajoDesdeGrid is raised around that call so other handlers can tell the
' selection came from the grid.
Option Compare Text

Imports Cyrinex.Expertis.Business.BC3
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DI
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.Drawing
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.CAD.NegocioCAD
Imports System.Linq
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business

Partial Public Class MntoObraPresup
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Declaraciones"

#End Region

#Region "Eventos Trabajo"

    ''' <summary>
    ''' Syncs the tree to the clicked row, then opens a text editor when the click landed on the
    ''' "Texto" column.
    ''' </summary>
    Protected Overridable Sub GridTrabajos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridTrabajos.Click
        With GridTrabajos
            If Length(.GetValue("IDTrabajoPresup")) > 0 Then
                ' The flag is set just for the duration of the selection and cleared right after,
                ' so it is only True while the tree's selection is being changed from here.
                mSeleccionarNodoTrabajoDesdeGrid = True
                SeleccionarNodoTrabajo(CInt(GridTrabajos.Value("IDTrabajoPresup")))
                mSeleccionarNodoTrabajoDesdeGrid = False
            End If
            ' HitTest and ColumnFromPoint use the current mouse position, so the editor opens for
            ' a click on either a "Texto" cell or its header.
            With GridTrabajos
                Dim ha As GridArea = .HitTest
                If ha = GridArea.Cell Or ha = GridArea.ColumnHeader Then
                    Dim oColumn As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                    If Not IsNothing(oColumn) Then

                        Select Case oColumn.Key

                            Case "Texto"

                                Dim f As New FormularioTexto
                                f.Texto = GridTrabajos.Value("Texto") & String.Empty
                                f.ShowDialog()
                                ' Writes back only on an ordinal (case-sensitive) difference, so
                                ' closing the dialog unchanged does not mark the row as modified.
                                If Not String.Equals(GridTrabajos.Value("Texto") & String.Empty, f.Texto, System.StringComparison.Ordinal) Then
                                    .SetValue("Texto", f.Texto)
                                End If
                                ' The dialog is shown modally, so it is disposed only after the
                                ' user closes it.
                                f.Dispose()
                        End Select

                    End If
                End If
            End With
        End With
    End Sub

    ''' <summary>
    ''' Runs after any committed edit, and also after adds and deletes. It recomputes the totals
    ''' first, then re-reads dtTrabajos from whatever the grid is bound to, a DataView's underlying
    ''' table or a DataTable directly, so the tree and formatting code see the current rows.
    ''' </summary>
    Protected Overridable Sub GridTrabajos_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridTrabajos.RecordUpdated
        TotalTrabajos()
        If TypeOf GridTrabajos.DataSource Is DataView Then
            dtTrabajos = CType(GridTrabajos.DataSource, DataView).Table
        Else
            dtTrabajos = CType(GridTrabajos.DataSource, DataTable)
        End If
        If rbtPorNivelTrabajos.Checked Then
            GridTrabajos_GotFocus(GridTrabajos, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Adds and deletes need the same refresh as an update, so they reuse that handler.
    ''' </summary>
    Protected Overridable Sub GridTrabajos_RecordAdded_Deleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridTrabajos.RecordAdded, GridTrabajos.RecordsDeleted
        GridTrabajos_RecordUpdated(GridTrabajos, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Fills the two total boxes. Across all levels they are grid sums; in per-level mode they are
    ''' the accumulated amounts of the selected node.
    ''' </summary>
    Protected Overridable Sub TotalTrabajos()
        If Not rbtPorNivelTrabajos.Checked Then
            With GridTrabajos
                ' Only rows with TipoLinea = 0 enter the sums, so header rows whose amounts are
                ' themselves accumulations are not counted twice.
                Dim fgpc As New GridEXFilterCondition(GridTrabajos.Columns.Item("TipoLinea"), ConditionOperator.Equal, 0)
                ' GetTotal sums the column over rows matching the filter, and the result is
                ' rounded to mintRedondeoA decimals.
                txtPresupTrabajoGrid.Value = xRound(CDbl(GridTrabajos.GetTotal(GridTrabajos.Columns.Item("ImpPresupQTrabajoA"), AggregateFunction.Sum, fgpc)), mintRedondeoA)
                txtPresupVentaTrabajoGrid.Value = xRound(CDbl(GridTrabajos.GetTotal(GridTrabajos.Columns.Item("ImpPresupQTrabajoVentaA"), AggregateFunction.Sum, fgpc)), mintRedondeoA)
            End With
        Else
            ' With no work selected in per-level mode, both totals fall back to zero.
            If Not IsNothing(drTrabajos) Then
                txtPresupTrabajoGrid.Value = drTrabajos("ImpAcumulado")
                txtPresupVentaTrabajoGrid.Value = drTrabajos("ImpAcumuladoVenta")

            Else
                txtPresupTrabajoGrid.Value = 0
                txtPresupVentaTrabajoGrid.Text = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates a cell before the grid accepts it; setting e.Cancel rejects the new value and
    ''' keeps the old one.
    ''' </summary>
    Protected Overridable Sub GridTrabajos_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridTrabajos.UpdatingCell

        With GridTrabajos

            Select Case e.Column.Key

                Case "CodTrabajo"

                    ' An empty code is not checked for duplicates.
                    If Length(e.Value) > 0 Then

                        ' Searches a copy of the bound table, so setting RowFilter here does not
                        ' hide rows in the grid.
                        Dim dvTrabajos As New DataView(If(TypeOf GridTrabajos.DataSource Is DataView, DirectCast(GridTrabajos.DataSource, DataView).Table, DirectCast(GridTrabajos.DataSource, DataTable)).Copy)
                        Dim flt As New Filter
                        flt.Add(New StringFilterItem("CodTrabajo", e.Value))
                        ' A code must be unique among its siblings. In per-level mode they are the
                        ' children of the selected work; otherwise they are the top-level rows
                        ' with no parent.
                        If rbtPorNivelTrabajos.Checked AndAlso Not IsNothing(drTrabajos) Then
                            flt.Add(New NumberFilterItem("IDTrabajoPresupPadre", drTrabajos("IDTrabajoPresup")))
                        Else
                            flt.Add(New IsNullFilterItem("IDTrabajoPresupPadre", True))
                        End If
                        dvTrabajos.RowFilter = flt.Compose(New AdoFilterComposer)
                        ' Any row with the same code under the same parent rejects the edit with a
                        ' warning.
                        If dvTrabajos.Count <> 0 Then
                            e.Cancel = True
                            ExpertisApp.GenerateMessage("Este Trabajo ya existe a ese nivel.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If

                    End If

                Case "NoAcumular"

                    ' The prompt appears only when a grid row is current. Answering No to either
                    ' question cancels the change of the NoAcumular flag.
                    If .Row <> -1 Then
                        If CBool(e.Value) Then
                            If ExpertisApp.GenerateMessage("Si marca esta opción, el Importe Unitario será editable pero no irá acumulando los importes que vaya insertando en las diferentes Conceptos. ", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                                e.Cancel = True
                            End If
                        Else
                            If ExpertisApp.GenerateMessage("Al insertar la línea se recalculará el Importe Unitario sumando los totales de los diferentes conceptos.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                                e.Cancel = True
                            End If
                        End If
                    End If

            End Select

        End With
    End Sub

    ''' <summary>
    ''' Supplies fixed filters for the lookup columns, so each search only offers values that fit
    ''' the current budget and row.
    ''' </summary>
    Protected Overridable Sub GridTrabajos_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridTrabajos.AdvSearchSetPredefinedFilter

        With GridTrabajos

            Select Case e.Key

                Case "CodTrabajoPadre"

                    ' A parent must belong to the same budget, and a saved row (one with an ID)
                    ' cannot be chosen as its own parent.
                    e.Filter.Add("IDPresup", FilterOperator.Equal, CurrentRow("IDPresup"))
                    If Length(.Value("IDTrabajoPresup")) > 0 Then
                        e.Filter.Add("IDTrabajoPresup", FilterOperator.NotEqual, .Value("IDTrabajoPresup"))
                    End If

                Case "IDTipoTrabajo"
                    ' Work types cascade: type, subtype and sub-subtype are each limited by the
                    ' work type in AdvIDTipoObra and by the levels already chosen on the row.
                    ' Empty levels are passed as empty strings.
                    e.Filter.Add("IdTipoObra", FilterOperator.Equal, AdvIDTipoObra.Text, FilterType.String)

                Case "IDSubTipoTrabajo"
                    e.Filter.Add("IdTipoObra", FilterOperator.Equal, AdvIDTipoObra.Text, FilterType.String)
                    e.Filter.Add("IDTipoTrabajo", FilterOperator.Equal, .Value("IDTipoTrabajo") & String.Empty, FilterType.String)

                Case "SubSubTipoTrabajo"
                    e.Filter.Add("IdTipoObra", FilterOperator.Equal, AdvIDTipoObra.Text, FilterType.String)
                    e.Filter.Add("IDTipoTrabajo", FilterOperator.Equal, .Value("IDTipoTrabajo") & String.Empty, FilterType.String)
                    e.Filter.Add("IDSubTipoTrabajo", FilterOperator.Equal, .Value("IDSubTipoTrabajo") & String.Empty, FilterType.String)

                Case "IDArticulo"
                    ' Only active articles are offered.
                    e.Filter.Add(New NumberFilterItem("Activo", FilterOperator.Equal, "1"))

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Styles each data row by TipoLinea. Only displayed Text is changed, never the bound values.
    ''' </summary>
    Protected Overridable Sub GridTrabajos_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridTrabajos.FormattingRow
        With GridTrabajos
            If e.Row.RowType = RowType.Record Then
                ' Capitulo and Mayorizacion rows are grouping or increment lines, so most value
                ' cells are blanked and only identity, accumulated and increment columns stay
                ' visible.
                If ((e.Row.Cells("TipoLinea").Value = enumTipoLineaTrabajo.Capitulo) OrElse _
                  (e.Row.Cells("TipoLinea").Value = enumTipoLineaTrabajo.Mayorizacion)) Then

                    If e.Row.Cells("TipoLinea").Value = enumTipoLineaTrabajo.Capitulo Then
                        e.Row.RowStyle = .FormatStyles("CapituloFormatStyle")
                    ElseIf e.Row.Cells("TipoLinea").Value = enumTipoLineaTrabajo.Mayorizacion Then
                        e.Row.RowStyle = .FormatStyles("IncrementoFormatStyle")
                    End If

                    ' Loops over dtTrabajos columns but blanks a cell only if the grid's table
                    ' also has that column, so columns that are not shown are skipped.
                    For Each oColumn As System.Data.DataColumn In dtTrabajos.Columns
                        If oColumn.ColumnName <> "Secuencia" And _
                            oColumn.ColumnName <> "IDTipoTrabajo" And _
                            oColumn.ColumnName <> "IDSubtipoTrabajo" And _
                            oColumn.ColumnName <> "SubSubTipoTrabajo" And _
                            oColumn.ColumnName <> "CodTrabajo" And _
                            oColumn.ColumnName <> "DescTrabajo" And _
                            oColumn.ColumnName <> "TipoLinea" And _
                            oColumn.ColumnName <> "ImpAcumulado" And _
                            oColumn.ColumnName <> "ImpAcumuladoVenta" And _
                            oColumn.ColumnName <> "Incremento" Then

                            If e.Row.Table.Columns.Contains(oColumn.ColumnName) Then
                                e.Row.Cells.Item(oColumn.ColumnName).Text = String.Empty
                            End If

                        ElseIf oColumn.ColumnName = "Incremento" Then
                            ' Incremento stays visible only on Mayorizacion rows with a non-zero
                            ' value; Nz treats a null as 0, so a null is blanked too.
                            If e.Row.Cells("TipoLinea").Value = enumTipoLineaTrabajo.Capitulo Or Nz(e.Row.Cells.Item(oColumn.ColumnName).Value, 0) = 0 Then
                                e.Row.Cells.Item(oColumn.ColumnName).Text = String.Empty
                            End If
                        End If
                    Next


                Else
                    ' All other line types show the accumulated amounts with their own style, and
                    ' Incremento is always blank for them.
                    e.Row.Cells("ImpAcumulado").FormatStyle = .FormatStyles("ImpAcumuladoFormatStyle")
                    e.Row.Cells("ImpAcumuladoVenta").FormatStyle = .FormatStyles("ImpAcumuladoFormatStyle")
                    e.Row.Cells("Incremento").Text = String.Empty
                    If e.Row.Cells("TipoLinea").Value = enumTipoLineaTrabajo.Concepto Then
                        e.Row.RowStyle = .FormatStyles("ConceptoFormatStyle")
                    End If

                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' On right-click, the new-work command in the context menu is shown unless the budget status
    ''' is Cerrado.
    ''' </summary>
    Protected Overridable Sub GridTrabajos_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridTrabajos.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Me.cbxEstado.Value <> enumopcEstado.Cerrado Then
                GridTrabajos.UiCommandManager1.Commands.Item(cnNUEVOTRABAJO).Visible = Janus.Windows.UI.InheritableBoolean.True
            Else
                GridTrabajos.UiCommandManager1.Commands.Item(cnNUEVOTRABAJO).Visible = Janus.Windows.UI.InheritableBoolean.False
            End If
        End If
    End Sub

#End Region

#Region "Eventos Arbol Trabajos"
    ''' <summary>
    ''' Toggling percentages changes which rows the tree includes, so the tree is rebuilt, and the
    ''' grid is refiltered if its tab is open. Nothing is done while records are Locked.
    ''' </summary>
    Protected Overridable Sub chkVerPorcentajes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVerPorcentajes.CheckedChanged
        If Me.RecordsState <> Engine.UI.RecordsState.Locked Then
            RefreshArbolTrabajos()
            If TabTrabajos.SelectedTab.Key = "Trabajos" Then
                FiltrarGridTrabajos()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Searches the roots first and descends into child nodes through GetNode. Every node's Tag
    ''' must be a TagTrabajo, or the cast fails.
    ''' </summary>
    Protected Overridable Sub SeleccionarNodoTrabajo(ByVal IDTrabajo As Integer)
        For Each nd As TreeNode In TvwTrabajos.Nodes
            If DirectCast(nd.Tag, TagTrabajo).IDTrabajo = IDTrabajo Then
                TvwTrabajos.SelectedNode = nd
                Exit For
            Else
                If nd.Nodes.Count > 0 Then
                    If GetNode(nd, IDTrabajo) Then
                        Exit For
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Depth-first search under NdGet. A match becomes the tree's SelectedNode.
    ''' </summary>
    Protected Overridable Function GetNode(ByVal NdGet As TreeNode, ByVal IDTrabajo As Integer) As Boolean
        Dim blnEncontrado As Boolean = False
        For Each nd As TreeNode In NdGet.Nodes
            If CType(nd.Tag, TagTrabajo).IDTrabajo = IDTrabajo Then
                TvwTrabajos.SelectedNode = nd
                blnEncontrado = True
                Exit For
            Else
                If nd.Nodes.Count > 0 Then
                    GetNode(nd, IDTrabajo)
                End If
            End If
        Next
        Return blnEncontrado
    End Function

    Protected Overridable Sub rbtMaximizarTree_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtMaximizarTree.CheckedChanged
        TvwTrabajos.ExpandAll()
    End Sub

    Protected Overridable Sub rbtMinimizarTree_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtMinimizarTree.CheckedChanged
        TvwTrabajos.CollapseAll()
    End Sub

    ''' <summary>
    ''' Setting blnPintarTrabajos forces ArbolTrabajos to rebuild the nodes instead of only
    ''' reloading the current work.
    ''' </summary>
    Protected Overridable Sub RefreshArbolTrabajos()
        blnPintarTrabajos = True
        ArbolTrabajos()
    End Sub

    ''' <summary>
    ''' In rebuild mode it needs ndTrabajos.Data to be set; otherwise it does nothing. Without the
    ''' flag, it only refreshes the details of intTrabajoActual.
    ''' </summary>
    Protected Overridable Sub ArbolTrabajos()
        If blnPintarTrabajos Then
            If Not ndTrabajos.Data Is Nothing Then
                ' Courier New is monospaced, so every character in the node text has the same
                ' width.
                TvwTrabajos.Font = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
                If Not TvwTrabajos Is Nothing Then
                    ' The tree is hidden while its nodes are cleared and refilled, and shown again
                    ' once painting is done.
                    TvwTrabajos.Visible = False
                    TvwTrabajos.Nodes.Clear()
                End If
                Dim flt As New Filter
                ' Only root rows with no parent are passed in; the child rows are added by
                ' PintarNodoTrabajo.
                flt.Add(New IsNullFilterItem("IDTrabajoPresupPadre"))
                If Not chkVerPorcentajes.Checked Then
                    ' Mayorizacion rows (increments) appear in the tree only when percentages are
                    ' shown.
                    flt.Add(New NumberFilterItem("TipoLinea", FilterOperator.NotEqual, enumTipoLineaTrabajo.Mayorizacion))
                End If

                Dim DView As New DataView(dtTrabajos)
                DView.RowFilter = flt.Compose(New AdoFilterComposer)
                DView.Sort = "Secuencia"
                PintarTrabajos(DView)

                ' The flag is cleared after painting, so later calls only refresh details until
                ' RefreshArbolTrabajos is called again.
                blnPintarTrabajos = False
                TvwTrabajos.Visible = True
                ' The detail panel shows the first root by Secuencia, or is cleared with Nothing
                ' when no roots match.
                If DView.Count = 0 Then
                    GetDatosTrabajo(Nothing)
                Else
                    GetDatosTrabajo(DView.Item(0).Row)
                End If
            End If
        Else
            drTrabajos = Me.GetdrTrabajos(intTrabajoActual)
            GetDatosTrabajo(drTrabajos)
        End If
    End Sub

    ''' <summary>
    ''' Adds a node for each row in dvTrabajos under oNode, or at the top level when oNode is
    ''' Nothing. The expand, select and cursor steps run even when the view is empty.
    ''' </summary>
    Protected Overridable Sub PintarTrabajos(ByVal dvTrabajos As DataView, Optional ByVal oNode As TreeNode = Nothing)
        If Not dvTrabajos Is Nothing AndAlso dvTrabajos.Count > 0 Then

            If Not TvwTrabajos.Enabled Then TvwTrabajos.Enabled = True

            Dim nW As Integer
            Dim nL As Integer

            TvwTrabajos.ImageList = ImageList1

            ' nW and nL are maximums taken over the whole dtTrabajos, not just this view, so every
            ' node is painted with the same values. Nulls are skipped, and an empty result gives
            ' 0.
            nW = (From oDtr As DataRow In dtTrabajos Where Not oDtr.IsNull(Fields.NW) Select CType(oDtr(Fields.NW), Integer)).DefaultIfEmpty(0).Max()

            nL = (From oDtr As DataRow In dtTrabajos Where Not oDtr.IsNull(Fields.NL) Select CType(oDtr(Fields.NL), Integer)).DefaultIfEmpty(0).Max()

            For Each oDtrv As DataRowView In dvTrabajos

                PintarNodoTrabajo(oDtrv.Row, dvTrabajos.Table, oNode, nW, nL)

            Next

        End If

        If rbtMaximizarTree.Checked Then
            TvwTrabajos.ExpandAll()

        End If

        ' After painting, the top visible node is selected, and the cursor is set back to the
        ' default.
        TvwTrabajos.SelectedNode = TvwTrabajos.TopNode

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Pads with spaces or cuts to exactly longitud characters: ("ABC", 5) gives "ABC  ", and
    ''' ("ABCDEFG", 5) gives "ABCDE". A Nothing text gives longitud spaces.
    ''' </summary>
    Public Function FormatearLongitud(ByVal texto As String, ByVal longitud As Integer) As String
        FormatearLongitud = Strings.Left(texto & Strings.Space(longitud), longitud)
    End Function

#End Region

End Class
