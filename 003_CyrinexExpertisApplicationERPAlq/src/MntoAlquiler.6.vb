' Handles the rental form's insurance grids and its work-order ("Trabajos") tree. Both insurance
' grids refuse a new line whose key columns, chosen by TipoDato, match a row already in the table,
' and they require IDTipo whenever IDFamilia is given. For the tree, RefreshArbolTrabajos sets
' blnPintarTrabajos so that ArbolTrabajos filters dtTrabajos and rebuilds the nodes through
' PintarTrabajos and the recursive PintarNodoTrabajo. It then reselects intTrabajoActual through
' SeleccionarNodoTrabajo and GetNode, and TvwTrabajos_AfterSelect keeps that id current.
' CheckedAll copies the radio-button choice of the selected tab to the other tabs, using
' blnChecked to stop the CheckedChanged events it raises from re-entering. Option Compare Text
' makes the string comparisons here, such as column keys in Select Case, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Janus.Windows.GridEX

Partial Public Class MntoAlquiler
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Captura de Eventos"

#Region "Métodos Protected y Public"

#Region "Trabajos"

#Region "Eventos"

    ''' <summary>
    ''' Searches a copy of the bound table, so setting RowFilter does not change what the grid
    ''' shows. TipoDato picks the key columns: for Tipo with IDTipo "X", the filter is IDTipo = X
    ''' with IDArticulo and IDFamilia null, so one existing row gives Count 1 and the add is
    ''' cancelled with a warning.
    ''' </summary>
    Private Sub GridSegurosExcesoContadores_AddingRecord(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridSegurosExcesoContadores.AddingRecord
        With Me.GridSegurosExcesoContadores
            Dim dvSeguros As DataView = New DataView(CType(.DataSource, DataTable).Copy())
            Dim oFil As New Filter
            Select Case CInt(Nz(.Value("TipoDato"), 0))
                Case otaTipoSeguros.Cantidad
                    oFil.Add(New StringFilterItem("IDArticulo", .Value("IDArticulo")))
                    oFil.Add(New IsNullFilterItem(("IDTipo"), True))
                    oFil.Add(New IsNullFilterItem(("IDFamilia"), True))
                Case otaTipoSeguros.Tipo
                    oFil.Add(New StringFilterItem("IDTipo", .Value("IDTipo")))
                    oFil.Add(New IsNullFilterItem(("IDArticulo"), True))
                    oFil.Add(New IsNullFilterItem(("IDFamilia"), True))
                Case otaTipoSeguros.Familia
                    oFil.Add(New StringFilterItem("IDTipo", .Value("IDTipo")))
                    oFil.Add(New StringFilterItem("IDFamilia", .Value("IDFamilia")))
                    oFil.Add(New IsNullFilterItem(("IDArticulo"), True))
                Case otaTipoSeguros.Default
                    oFil.Add(New IsNullFilterItem("IDArticulo", True))
                    oFil.Add(New IsNullFilterItem("IDTipo", True))
                    oFil.Add(New IsNullFilterItem("IDFamilia", True))
            End Select

            dvSeguros.RowFilter = oFil.Compose(New AdoFilterComposer)
            If (dvSeguros.Count > 0) Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("Esta línea de Seguros ya existe en las Condiciones de Alquiler.", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                ' Runs only when no duplicate was found; a family without a type is refused. VB's
                ' And does not short-circuit, so both lengths are always evaluated.
                If Not (Length(.Value("IDFamilia")) = 0) And Length(.Value("IdTipo")) = 0 Then
                    e.Cancel = True
                    ExpertisApp.GenerateMessage("El Tipo es obligatorio.", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets the default values for the row the user may add next. mstrIdArticuloFactura is read
    ''' only when the grid gains focus, so a later change to it reaches new rows only after the next
    ''' focus.
    ''' </summary>
    Private Sub GridSeguros_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSeguros.GotFocus
        With Me.GridSeguros

            .Columns("Tipo").DefaultValue = otaTipoSeguros.Tipo
            .Columns("Orden").DefaultValue = 0
            .Columns("IdArticuloFactura").DefaultValue = mstrIdArticuloFactura
            .Columns("PorcentajeSeguro").DefaultValue = 0
            .Columns("ImporteFijo").DefaultValue = 0
            .Columns("PrecioSeguroFactAlquiler").DefaultValue = 0
            .Columns("TipoCalculoSeguro").DefaultValue = 0
        End With
    End Sub

    ''' <summary>
    ''' Only runs when adding is allowed, and then moves the grid's current row index to -1.
    ''' </summary>
    Private Sub GridSeguros_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSeguros.LostFocus
        If Me.GridSeguros.AllowAddNew = InheritableBoolean.True Then
            Me.GridSeguros.Row = -1
        End If
    End Sub

    ''' <summary>
    ''' When searching for a family, the list is restricted to families of the IDTipo already on the
    ''' row; with no type chosen, no restriction is added.
    ''' </summary>
    Private Sub GridSeguros_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridSeguros.AdvSearchSetPredefinedFilter
        With Me.GridSeguros
            Select Case e.Key
                Case "IDFamilia"
                    If Length(.Value("IDTipo")) > 0 Then
                        e.Filter.Add(New StringFilterItem("IdTipo", .Value("IDTipo")))
                    End If

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Decides per cell whether editing may start. A ButtonStyle change stays on the column, so the
    ''' Else branch must restore AutoEdit on the lookup columns that the IngresoPrevisto branch
    ''' switched to NoButton.
    ''' </summary>
    Private Sub GridSeguros_EditingCell(ByVal sender As Object, ByVal e As EditingCellEventArgs) Handles GridSeguros.EditingCell
        With Me.GridSeguros
            ' In IngresoPrevisto state every cell is read-only, and the lookup buttons are hidden
            ' as well.
            If cbxEstado.Value = enumocEstado.IngresoPrevisto Then
                e.Cancel = True
                If e.Column.Key = "IDArticulo" Or e.Column.Key = "IDTipo" Or _
                e.Column.Key = "IDFamilia" Or e.Column.Key = "IDArticuloFactura" Then
                    .Columns(e.Column.Key).ButtonStyle = ButtonStyle.NoButton
                End If
            Else
                Select Case e.Column.Key
                    Case "IDArticulo", "IDTipo", "IDFamilia", "IDArticuloFactura"
                        .Columns(e.Column.Key).ButtonStyle = ButtonStyle.AutoEdit
                    ' These two columns can never be edited by hand, whatever the state.
                    Case "TipoDato", "TipoCalculoSeguro"
                        e.Cancel = True
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' Applies to GridSeguros the same duplicate and type-required checks as
    ''' GridSegurosExcesoContadores_AddingRecord; if the key columns change, both handlers must be
    ''' kept in step.
    ''' </summary>
    Private Sub GridSeguros_AddingRecord(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridSeguros.AddingRecord
        With Me.GridSeguros
            Dim dvSeguros As DataView = New DataView(CType(.DataSource, DataTable).Copy())
            Dim oFil As New Filter
            Select Case CInt(Nz(.Value("TipoDato"), 0))
                Case otaTipoSeguros.Cantidad
                    oFil.Add(New StringFilterItem("IDArticulo", .Value("IDArticulo")))
                    oFil.Add(New IsNullFilterItem(("IDTipo"), True))
                    oFil.Add(New IsNullFilterItem(("IDFamilia"), True))
                Case otaTipoSeguros.Tipo
                    oFil.Add(New StringFilterItem("IDTipo", .Value("IDTipo")))
                    oFil.Add(New IsNullFilterItem(("IDArticulo"), True))
                    oFil.Add(New IsNullFilterItem(("IDFamilia"), True))
                Case otaTipoSeguros.Familia
                    oFil.Add(New StringFilterItem("IDTipo", .Value("IDTipo")))
                    oFil.Add(New StringFilterItem("IDFamilia", .Value("IDFamilia")))
                    oFil.Add(New IsNullFilterItem(("IDArticulo"), True))
                Case otaTipoSeguros.Default
                    oFil.Add(New IsNullFilterItem("IDArticulo", True))
                    oFil.Add(New IsNullFilterItem("IDTipo", True))
                    oFil.Add(New IsNullFilterItem("IDFamilia", True))
            End Select

            dvSeguros.RowFilter = oFil.Compose(New AdoFilterComposer)
            If (dvSeguros.Count > 0) Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("Esta línea de Seguros ya existe en las Condiciones de Alquiler.", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                If Not (Length(.Value("IDFamilia")) = 0) And Length(.Value("IdTipo")) = 0 Then
                    e.Cancel = True
                    ExpertisApp.GenerateMessage("El Tipo es obligatorio.", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Both buttons are handled, and switching a radio pair unchecks one and checks the other, so a
    ''' single click raises this handler twice. The grid panel is visible only while rbtPorOServicio
    ''' is checked.
    ''' </summary>
    Private Sub TrabajosObraChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtPorOServicio.CheckedChanged, rbtPorAlquiler.CheckedChanged
        Me.pnlVerTrabajosGrid.Visible = Me.rbtPorOServicio.Checked
        ' blnChecked is True while CheckedAll is running; without this guard, the radio changes
        ' that CheckedAll makes would start it again recursively.
        If Not IsNothing(CurrentData) AndAlso Not Me.blnChecked Then
            CheckedAll()
            TabTrabajos_Click(Me.TabTrabajos, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' The pair on the selected tab is the source, and every other pair is set to match it, e.g. on
    ''' "Articulos" rbtMaterialOServicio drives the Por, Incidencias, Hitos and Operarios pairs. The
    ''' Alquiler button of each pair is always the negation of its OServicio button.
    ''' </summary>
    Private Sub CheckedAll()
        Me.blnChecked = True
        Select Case Me.TabTrabajos.SelectedTab.Key
            Case "Trabajos"
                Me.rbtMaterialOServicio.Checked = Me.rbtPorOServicio.Checked
                Me.rbtMaterialAlquiler.Checked = Not Me.rbtPorOServicio.Checked

                Me.rbtIncidenciasOServicio.Checked = Me.rbtPorOServicio.Checked
                Me.rbtIncidenciasAlquiler.Checked = Not Me.rbtPorOServicio.Checked

                Me.rbtHitosOServicio.Checked = Me.rbtPorOServicio.Checked
                ' Negating the button set just above gives the same value as negating
                ' rbtPorOServicio.
                Me.rbtHitosAlquiler.Checked = Not Me.rbtHitosOServicio.Checked

                Me.rbtOperariosOServicio.Checked = Me.rbtPorOServicio.Checked
                Me.rbtOperariosAlquiler.Checked = Not Me.rbtOperariosOServicio.Checked

            Case "Articulos"

                Me.rbtIncidenciasOServicio.Checked = Me.rbtMaterialOServicio.Checked
                Me.rbtIncidenciasAlquiler.Checked = Not Me.rbtMaterialOServicio.Checked

                Me.rbtPorOServicio.Checked = Me.rbtMaterialOServicio.Checked
                Me.rbtPorAlquiler.Checked = Not Me.rbtMaterialOServicio.Checked

                Me.rbtHitosOServicio.Checked = Me.rbtMaterialOServicio.Checked
                Me.rbtHitosAlquiler.Checked = Not Me.rbtMaterialOServicio.Checked

                Me.rbtOperariosOServicio.Checked = Me.rbtMaterialOServicio.Checked
                Me.rbtOperariosAlquiler.Checked = Not Me.rbtMaterialOServicio.Checked
            Case "Incidencias"

                Me.rbtPorOServicio.Checked = Me.rbtIncidenciasOServicio.Checked
                Me.rbtPorAlquiler.Checked = Not Me.rbtIncidenciasOServicio.Checked

                Me.rbtMaterialOServicio.Checked = Me.rbtIncidenciasOServicio.Checked
                Me.rbtMaterialAlquiler.Checked = Not Me.rbtIncidenciasOServicio.Checked

                Me.rbtOperariosOServicio.Checked = Me.rbtIncidenciasOServicio.Checked
                Me.rbtOperariosAlquiler.Checked = Not Me.rbtIncidenciasOServicio.Checked

                Me.rbtHitosOServicio.Checked = Me.rbtIncidenciasOServicio.Checked
                Me.rbtHitosAlquiler.Checked = Not Me.rbtIncidenciasOServicio.Checked

            Case "Hitos"

                Me.rbtPorOServicio.Checked = Me.rbtHitosOServicio.Checked
                Me.rbtPorAlquiler.Checked = Not Me.rbtPorOServicio.Checked

                Me.rbtMaterialOServicio.Checked = Me.rbtHitosOServicio.Checked
                Me.rbtMaterialAlquiler.Checked = Not Me.rbtPorOServicio.Checked

                Me.rbtIncidenciasOServicio.Checked = Me.rbtHitosOServicio.Checked
                Me.rbtIncidenciasAlquiler.Checked = Not Me.rbtPorOServicio.Checked

                Me.rbtOperariosOServicio.Checked = Me.rbtHitosOServicio.Checked
                Me.rbtOperariosAlquiler.Checked = Not Me.rbtPorOServicio.Checked

            Case "Personal"
                Me.rbtPorOServicio.Checked = Me.rbtOperariosOServicio.Checked
                Me.rbtPorAlquiler.Checked = Not Me.rbtPorOServicio.Checked

                Me.rbtMaterialOServicio.Checked = Me.rbtOperariosOServicio.Checked
                Me.rbtMaterialAlquiler.Checked = Not Me.rbtPorOServicio.Checked

                Me.rbtIncidenciasOServicio.Checked = Me.rbtOperariosOServicio.Checked
                Me.rbtIncidenciasAlquiler.Checked = Not Me.rbtPorOServicio.Checked

                Me.rbtHitosOServicio.Checked = Me.rbtOperariosOServicio.Checked
                Me.rbtHitosAlquiler.Checked = Not Me.rbtPorOServicio.Checked

        End Select
        ' Clearing the flag lets user clicks synchronise the pairs again.
        Me.blnChecked = False
    End Sub

    ''' <summary>
    ''' Rebuilds the tree after the code-search box loses focus or the excluded state changes.
    ''' Nothing happens while a record is being created or before dtTrabajos is loaded.
    ''' </summary>
    Private Sub FiltrosArbol(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOServicioFind.LostFocus, cbxEstadoDistintoDE.ValueChanged
        If Not (Me.RecordsState = Engine.UI.RecordsState.Creating) AndAlso Not IsNothing(Me.dtTrabajos) Then
            Me.RefreshArbolTrabajos()
            ' The work grid needs refiltering only when the Ordenes tab is showing.
            If Me.TabTrabajos.SelectedTab.Key = "Ordenes" Then
                Me.FiltrarGridTrabajos()
            End If
        End If
    End Sub

    Private Sub FichaChecked(ByVal sender As Object, ByVal e As EventArgs) Handles rbtVerFicha.CheckedChanged, rbtVerGrid.CheckedChanged
        Me.pnlFichaTrabajo.Visible = Me.rbtVerFicha.Checked
    End Sub

    Private Sub rbtMaximizarTree_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtMaximizarTree.CheckedChanged
        Me.TvwTrabajos.ExpandAll()
    End Sub

    Private Sub rbtMinimizarTree_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtMinimizarTree.CheckedChanged
        Me.TvwTrabajos.CollapseAll()
    End Sub
    ''' <summary>
    ''' Walks the top-level nodes and stops at the first one whose TagTrabajo has the given
    ''' IDTrabajo; other nodes' children are searched by GetNode. Every node's Tag must be a
    ''' TagTrabajo, as PintarNodoTrabajo sets it, or the CType fails. Setting SelectedNode raises
    ''' TvwTrabajos_AfterSelect.
    ''' </summary>
    Private Sub SeleccionarNodoTrabajo(ByVal IDTrabajo As Integer)
        Dim NdGet As TreeNode
        For Each NdGet In Me.TvwTrabajos.Nodes
            If CType(NdGet.Tag, TagTrabajo).IDTrabajo = IDTrabajo Then
                Me.TvwTrabajos.SelectedNode = NdGet
                Exit For
            Else
                If NdGet.Nodes.Count > 0 Then
                    'Lo buscamos en su descendencia
                    If GetNode(NdGet, IDTrabajo) Then
                        Exit For
                    End If
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Searches the children of NdGet depth-first and selects the node whose TagTrabajo carries
    ''' IDTrabajo.
    ''' </summary>
    Private Function GetNode(ByVal NdGet As TreeNode, ByVal IDTrabajo As Integer) As Boolean
        Dim blnReturn As Boolean = False

        Dim NdGetDes As TreeNode
        For Each NdGetDes In NdGet.Nodes
            If CType(NdGetDes.Tag, TagTrabajo).IDTrabajo = IDTrabajo Then
                Me.TvwTrabajos.SelectedNode = NdGetDes
                blnReturn = True
                Exit For
            End If
            If NdGetDes.Nodes.Count > 0 Then
                GetNode(NdGetDes, IDTrabajo)
            End If
        Next
        Return blnReturn
    End Function

    ''' <summary>
    ''' Forces ArbolTrabajos to rebuild the nodes instead of only reloading the current work.
    ''' </summary>
    Private Sub RefreshArbolTrabajos()
        Me.blnPintarTrabajos = True
        Me.ArbolTrabajos()
    End Sub

    ''' <summary>
    ''' When blnPintarTrabajos is set, builds a filtered view of dtTrabajos and redraws the tree.
    ''' Otherwise it only reloads the data of intTrabajoActual. Either way it ends by selecting that
    ''' work's node again.
    ''' </summary>
    Private Sub ArbolTrabajos()
        If Me.blnPintarTrabajos Then
            Dim oFil As New Filter

            ' A view separate from dtTrabajos.DefaultView is used because PintarNodoTrabajo
            ' overwrites the DefaultView RowFilter with its parent filter while the roots are
            ' being drawn.
            Dim dvTrabajos As New DataView(Me.dtTrabajos)

            If Length(Me.cbxEstadoDistintoDE.Value) > 0 Then
                ' Example: excluded state 2 and search text "05" give Estado not equal to 2 and
                ' CodTrabajo like *05*, both required.
                oFil.Add("Estado", FilterOperator.NotEqual, Me.cbxEstadoDistintoDE.Value)
            End If
            If Length(Me.txtOServicioFind.Text) > 0 Then
                oFil.Add(New LikeFilterItem("CodTrabajo", "*" & Me.txtOServicioFind.Text & "*"))
            End If
            If oFil.Count > 0 Then
                dvTrabajos.RowFilter = oFil.Compose(New AdoFilterComposer)
            End If
            ' Highest Secuencia first, so those works are added to the tree first.
            dvTrabajos.Sort = "Secuencia Desc"

            If Not IsNothing(Me.TvwTrabajos) Then
                Me.TvwTrabajos.Nodes.Clear()
            End If
            Me.PintarTrabajos(Me.TvwTrabajos, dvTrabajos)
            Me.blnPintarTrabajos = False
        Else
            Me.drTrabajos = Me.GetdrTrabajos(Me.intTrabajoActual)
            Me.GetDatosTrabajo(Me.drTrabajos)
        End If
        Me.SeleccionarNodoTrabajo(Me.intTrabajoActual)
    End Sub

    ''' <summary>
    ''' Adds a node only for rows without IDTrabajoPadre, and PintarNodoTrabajo hangs the
    ''' descendants under them. The state and code filter therefore limits only the top level,
    ''' because children are looked up by parent id alone. The top node is selected and the cursor
    ''' restored even when the view is empty.
    ''' </summary>
    Private Sub PintarTrabajos(ByVal tvwTreeViewObj As TreeView, ByVal dvTrabajos As DataView, Optional ByVal oNode As TreeNode = Nothing)
        If Not dvTrabajos Is Nothing AndAlso dvTrabajos.Count > 0 Then
            Dim drvTrabajo As DataRowView

            If Not tvwTreeViewObj.Enabled Then
                tvwTreeViewObj.Enabled = True
            End If

            tvwTreeViewObj.ImageList = Me.ImageList1

            For Each drvTrabajo In dvTrabajos
                'Cargo los Trabajos para esa obra
                If IsDBNull(drvTrabajo.Row("IDTrabajoPadre")) Then
                    Me.PintarNodoTrabajo(tvwTreeViewObj, drvTrabajo.Row, dvTrabajos.Table, oNode)
                End If
            Next
        End If
        tvwTreeViewObj.SelectedNode = tvwTreeViewObj.TopNode

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Node text is CodTrabajo, " -&gt; ", PedidoCliente, e.g. "T01 -&gt; P9". The Tag keeps IDObra
    ''' and IDTrabajo for the selection code. Image indexes 3 and 4 refer to ImageList1, which
    ''' PintarTrabajos assigns to the tree.
    ''' </summary>
    Private Sub PintarNodoTrabajo(ByVal tvwTreeViewObj As TreeView, ByVal drTrabajo As DataRow, ByVal dtTrabajos As DataTable, Optional ByVal oNode As TreeNode = Nothing)
        Dim strTrabajo As String = drTrabajo("CodTrabajo") & String.Empty & " -> " & drTrabajo("PedidoCliente") & String.Empty

        If oNode Is Nothing Then
            oNode = tvwTreeViewObj.Nodes.Add(strTrabajo)
        Else
            oNode = oNode.Nodes.Add(strTrabajo)
        End If
        oNode.Tag = New TagTrabajo(drTrabajo("IDObra"), drTrabajo("IDTrabajo"))

        ' Works with a parent are shown in dark blue.
        If Length(drTrabajo("IDTrabajoPadre")) > 0 Then
            oNode.ForeColor = Drawing.Color.DarkBlue
        End If

        oNode.ImageIndex = 3
        oNode.SelectedImageIndex = 4
        oNode.Expand()

        ' Recurses on the rows whose IDTrabajoPadre equals this work's id, so each child's subtree
        ' is built under its own node, newest Secuencia first.
        If Length(drTrabajo("IDTrabajo")) > 0 Then
            Dim Dv As DataView = dtTrabajos.DefaultView
            Dim oFil As New Filter
            oFil.Add(New NumberFilterItem("IDTrabajoPadre", drTrabajo("IDTrabajo")))
            Dv.RowFilter = oFil.Compose(New AdoFilterComposer)
            Dv.Sort = "Secuencia Desc"

            Dim drv As DataRowView
            For Each drv In Dv
                Me.PintarNodoTrabajo(tvwTreeViewObj, drv.Row, dtTrabajos, oNode)
            Next
        End If

        ' Clears only the local reference; the node stays in the tree.
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' Brings the chosen node into view. When blnVerTrabajo is set, the tab is only redrawn;
    ''' otherwise the selected work's row is loaded from the node's TagTrabajo first.
    ''' </summary>
    Private Sub TvwTrabajos_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TvwTrabajos.AfterSelect
        e.Node.EnsureVisible()
        If Me.blnVerTrabajo Then
            Me.TabTrabajos_Click(Me.TabTrabajos, New EventArgs)
        Else
            If TypeOf e.Node.Tag Is TagTrabajo Then
                Me.drTrabajos = Me.GetdrTrabajos(CType(e.Node.Tag, TagTrabajo).IDTrabajo)
                Me.GetDatosTrabajo(Me.drTrabajos)
                Me.TabTrabajos_Click(Me.TabTrabajos, New EventArgs)
            End If
        End If
        ' Nothing assigned to this id gives 0, which remains the id when no work row is loaded.
        ' Otherwise the id comes from drTrabajos, and ArbolTrabajos uses it to reselect the node
        ' after a rebuild.
        Me.intTrabajoActual = Nothing
        If Me.drTrabajos Is Nothing = False Then Me.intTrabajoActual = Me.drTrabajos("IDTrabajo")

    End Sub


#End Region

#End Region

#End Region

#End Region
End Class
