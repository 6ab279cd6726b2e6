' Runs the works side of a project maintenance form: it keeps the detail grids bound across record
' events, keeps the radio-button modes of the works tabs in step, and paints a tree of works from
' dtTrabajos. Record events call InicializeNeededData, refresh the project and then
' TabObras_Click, which forwards to TabTrabajos_Click. The tree handlers, the context menu and
' new-work creation share drTrabajos as the current work row, together with intTrabajoActual and
' the flags blnPintarTrabajos, blnVerTrabajo and blnChecked. Option Compare Text makes every
' string comparison here case-insensitive, including the tab-key Select Case and the
' "Estructura"/"Coste" test.
Option Compare Text

#Region "Imports"

Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Utilidades
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.UI.Tab
Imports Janus.Windows.GridEX
#End Region

Partial Public Class BdgObraFinca
    Inherits SimpleMnto

    ''' <summary>
    ''' Clears the entity name of every detail grid before the delete goes ahead;
    ''' InicializeNeededData copies the names back from the nd* nodes once Added, Updated or Deleted
    ''' fires. blnRefreshArbol is raised here and lowered again by those three handlers.
    ''' </summary>
    Private Sub BdgObraFinca_Deleting(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordDeleting
        GridTrabajos.EntityName = ""
        GridMaterialPrev.EntityName = ""
        GridMODPrev.EntityName = ""
        GridCentrosPrev.EntityName = ""
        GridGastosPrev.EntityName = ""
        GridVariosPrev.EntityName = ""
        GridOperariosTrabajo.EntityName = ""

        blnRecordStateChanged = True
        blnRefreshArbol = True
    End Sub

    ''' <summary>
    ''' Rebinds each detail grid to the entity of its matching data node, reversing what the
    ''' Deleting handler cleared.
    ''' </summary>
    Private Sub InicializeNeededData()
        GridTrabajos.EntityName = ndTrabajos.EntityName
        GridMaterialPrev.EntityName = ndMateriales.EntityName
        GridMODPrev.EntityName = ndMOD.EntityName
        GridCentrosPrev.EntityName = ndCentros.EntityName
        GridGastosPrev.EntityName = ndGastos.EntityName
        GridVariosPrev.EntityName = ndVarios.EntityName
        GridOperariosTrabajo.EntityName = ndOficios.EntityName
    End Sub


    ''' <summary>
    ''' On a new record the tree is emptied and drTrabajos is cleared before
    ''' GetDatosTrabajo(Nothing), so no work from the previous project stays selected.
    ''' </summary>
    Private Sub Added(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
        TvwTrabajos.Nodes.Clear()
        drTrabajos = Nothing
        GetDatosTrabajo(drTrabajos)
        InicializeNeededData()
        TabObras_Click(TabObras, New EventArgs)
        blnRefreshArbol = False
    End Sub

    ''' <summary>
    ''' An update reloads the same project by mIDObra, while Deleted below passes -1 because the
    ''' current project no longer exists.
    ''' </summary>
    Private Sub Updated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        InicializeNeededData()
        RefreshObra(Me.mIDObra)
        TabObras_Click(TabObras, New EventArgs)
        blnRefreshArbol = False
    End Sub

    Private Sub Deleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordDeleted
        InicializeNeededData()
        RefreshObra(-1)
        TabObras_Click(TabObras, New EventArgs)
        blnRefreshArbol = False
    End Sub

    ''' <summary>
    ''' Only runs when FechaInicio has a value; with an empty start date mstrEjercicioActual keeps
    ''' whatever value it held before.
    ''' </summary>
    Private Sub EjercicioPredeterminado()

        If Length(Me.CurrentRow("FechaInicio")) > 0 Then
            mstrEjercicioActual = ExpertisApp.ExecuteTask(Of Date, String)( _
            AddressOf NegocioGeneral.EjercicioPredeterminado, Me.CurrentRow("FechaInicio"))
        End If
    End Sub

    ''' <summary>
    ''' Does nothing while a delete is in progress. Only the "Trabajos" key forwards to
    ''' TabTrabajos_Click, and any other tab key falls through with no action.
    ''' </summary>
    Private Sub TabObras_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabObras.Click
        If Me.RecordsState <> Cyrinex.Expertis.Engine.UI.RecordsState.Deleting Then
            Select Case TabObras.SelectedTab.Key
                Case "Trabajos"
                    TabTrabajos_Click(TabTrabajos, New EventArgs)
                Case Else
            End Select
        End If
    End Sub


#Region " CheckedAll "

    ''' <summary>
    ''' Copies the mode chosen on the current TabTrabajos tab into the radio groups of all the other
    ''' tabs. blnChecked is held True for the whole run because TrabajosObraChecked tests it, so the
    ''' CheckedChanged events raised by these assignments do not call CheckedAll again.
    ''' </summary>
    Private Sub CheckedAll()
        Dim blnCheckedPrev As Boolean
        Dim blnCheckedControl As Boolean
        Dim blnCheckedTareasHitos As Boolean

        Me.blnChecked = True

        Select Case TabTrabajos.SelectedTab.Key
            Case "Trabajos"
                ' A tab is in per-work mode when either its per-level or its multilevel option is
                ' on, and its project option is the negation. For example, with multilevel checked
                ' the flag is True, so rbtPorMultinivelPrev becomes True, rbtPrevObra False, and
                ' milestones, tasks and operators switch to their per-work options.
                blnCheckedTareasHitos = rbtPorNivelTrabajos.Checked Or rbtPorMultinivelTrabajos.Checked
                '// Obra / por estructura
                rbtPorNivelPrev.Checked = rbtPorNivelTrabajos.Checked
                rbtPrevObra.Checked = Not blnCheckedTareasHitos
                rbtPorMultinivelPrev.Checked = rbtPorMultinivelTrabajos.Checked
                rbtPrevObra.Checked = Not blnCheckedTareasHitos

                rbtNivelControl.Checked = rbtPorNivelTrabajos.Checked
                rbtControlObra.Checked = Not blnCheckedTareasHitos
                rbtMultinivelControl.Checked = rbtPorMultinivelTrabajos.Checked
                rbtControlObra.Checked = Not blnCheckedTareasHitos

                ' Milestones, tasks and operators have only two options each, so either level mode
                ' on the source tab maps to their per-work option.
                rbtHitosTrabajo.Checked = blnCheckedTareasHitos
                rbtHitosObra.Checked = Not rbtHitosTrabajo.Checked

                rbtTareasTrabajo.Checked = blnCheckedTareasHitos
                rbtTareasObra.Checked = Not rbtTareasTrabajo.Checked

                rbtOperariosTrabajo.Checked = blnCheckedTareasHitos
                rbtOperariosObra.Checked = Not rbtOperariosTrabajo.Checked

            Case "Previstos"
                blnCheckedPrev = rbtPorNivelPrev.Checked Or rbtPorMultinivelPrev.Checked
                '// Obra / Trabajos
                rbtPorNivelTrabajos.Checked = rbtPorNivelPrev.Checked
                rbtPorTrabajosObra.Checked = Not blnCheckedPrev
                rbtPorMultinivelTrabajos.Checked = rbtPorMultinivelPrev.Checked
                rbtPorTrabajosObra.Checked = Not blnCheckedPrev

                rbtNivelControl.Checked = rbtPorNivelPrev.Checked
                rbtControlObra.Checked = Not blnCheckedPrev
                rbtMultinivelControl.Checked = rbtPorMultinivelPrev.Checked
                rbtControlObra.Checked = Not blnCheckedPrev

                rbtHitosTrabajo.Checked = blnCheckedPrev
                rbtHitosObra.Checked = Not rbtHitosTrabajo.Checked

                rbtTareasTrabajo.Checked = blnCheckedPrev
                rbtTareasObra.Checked = Not rbtTareasTrabajo.Checked

                rbtOperariosTrabajo.Checked = blnCheckedPrev
                rbtOperariosObra.Checked = Not rbtOperariosTrabajo.Checked

            Case "Control"
                blnCheckedControl = rbtNivelControl.Checked Or rbtMultinivelControl.Checked
                '// Obra / trabajos
                rbtPorNivelTrabajos.Checked = rbtNivelControl.Checked
                ' On the works tab each control mode, per level and multilevel, maps onto its
                ' matching option.
                rbtPorTrabajosObra.Checked = Not blnCheckedControl
                rbtPorMultinivelTrabajos.Checked = rbtMultinivelControl.Checked
                rbtPorTrabajosObra.Checked = Not blnCheckedControl

                '// Obra / previstos
                rbtPorNivelPrev.Checked = rbtNivelControl.Checked
                rbtPrevObra.Checked = Not blnCheckedControl

                rbtPorMultinivelPrev.Checked = rbtMultinivelControl.Checked
                rbtPrevObra.Checked = Not blnCheckedControl

                rbtHitosTrabajo.Checked = blnCheckedControl
                rbtHitosObra.Checked = Not rbtHitosTrabajo.Checked

                rbtTareasTrabajo.Checked = blnCheckedControl
                rbtTareasObra.Checked = Not rbtTareasTrabajo.Checked

                rbtOperariosTrabajo.Checked = blnCheckedControl
                rbtOperariosObra.Checked = Not rbtOperariosTrabajo.Checked

            ' The two-option tabs have no multilevel choice, so in these branches only the
            ' per-level options of the other tabs are assigned and the multilevel options are
            ' never set.
            Case "Hitos"
                '// Obra / trabajos
                rbtPorNivelTrabajos.Checked = rbtHitosTrabajo.Checked
                rbtPorTrabajosObra.Checked = Not rbtPorNivelTrabajos.Checked

                '// Obra / previstos
                rbtPorNivelPrev.Checked = rbtHitosTrabajo.Checked
                rbtPrevObra.Checked = Not rbtPorNivelPrev.Checked

                '// Obra / control
                rbtNivelControl.Checked = rbtHitosTrabajo.Checked
                rbtControlObra.Checked = Not rbtNivelControl.Checked

                '// Obra / tareas
                rbtTareasTrabajo.Checked = rbtHitosTrabajo.Checked
                rbtTareasObra.Checked = Not rbtTareasTrabajo.Checked

                '// Obra / operarios
                rbtOperariosTrabajo.Checked = rbtHitosTrabajo.Checked
                rbtOperariosObra.Checked = Not rbtOperariosTrabajo.Checked

            Case "Tareas"
                '// Obra / trabajos
                rbtPorNivelTrabajos.Checked = rbtTareasTrabajo.Checked
                rbtPorTrabajosObra.Checked = Not rbtPorNivelTrabajos.Checked

                '// Obra / previstos
                rbtPorNivelPrev.Checked = rbtTareasTrabajo.Checked
                rbtPrevObra.Checked = Not rbtPorNivelPrev.Checked

                '// Obra / control
                rbtNivelControl.Checked = rbtTareasTrabajo.Checked
                rbtControlObra.Checked = Not rbtNivelControl.Checked

                '// Obra / hitos
                rbtHitosTrabajo.Checked = rbtTareasTrabajo.Checked
                rbtHitosObra.Checked = Not rbtHitosTrabajo.Checked

                '// Obra / Operarios
                rbtOperariosTrabajo.Checked = rbtTareasTrabajo.Checked
                rbtOperariosObra.Checked = Not rbtOperariosTrabajo.Checked

            Case "Operarios"
                '// Obra / trabajos
                rbtPorNivelTrabajos.Checked = rbtOperariosTrabajo.Checked
                rbtPorTrabajosObra.Checked = Not rbtPorNivelTrabajos.Checked

                '// Obra / previstos
                rbtPorNivelPrev.Checked = rbtOperariosTrabajo.Checked
                rbtPrevObra.Checked = Not rbtPorNivelPrev.Checked

                '// Obra / control
                rbtNivelControl.Checked = rbtOperariosTrabajo.Checked
                rbtControlObra.Checked = Not rbtNivelControl.Checked

                '// Obra / hitos
                rbtHitosTrabajo.Checked = rbtOperariosTrabajo.Checked
                rbtHitosObra.Checked = Not rbtHitosTrabajo.Checked

                '// Obra / tareas
                rbtTareasTrabajo.Checked = rbtOperariosTrabajo.Checked
                rbtTareasObra.Checked = Not rbtTareasTrabajo.Checked

        End Select

        ' Lowering the flag re-enables the CheckedChanged handling in TrabajosObraChecked.
        Me.blnChecked = False
    End Sub

    ''' <summary>
    ''' Acts only once the project has at least one work loaded. The works grid panel shows in
    ''' either level mode, and the other tabs are synchronised only when a record is loaded and
    ''' CheckedAll is not already running.
    ''' </summary>
    Private Sub TrabajosObraChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtPorNivelTrabajos.CheckedChanged, rbtPorTrabajosObra.CheckedChanged, rbtPorMultinivelTrabajos.CheckedChanged
        If Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0 Then
            pnlVerTrabajosGrid.Visible = (rbtPorNivelTrabajos.Checked Or rbtPorMultinivelTrabajos.Checked)
            If Not IsNothing(Me.CurrentData) AndAlso Not blnChecked Then
                CheckedAll()
                TabTrabajos_Click(TabTrabajos, New EventArgs)
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Each filter or view option change repaints the tree unless a delete is in progress.
    ''' </summary>
    Private Sub cbxEstadoDistintoDE_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxEstadoDistintoDE.ValueChanged
        If Me.RecordsState <> Cyrinex.Expertis.Engine.UI.RecordsState.Deleting Then
            RefreshArbolTrabajos()
        End If
    End Sub

    Private Sub chkVerPorcentajes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.RecordsState <> Cyrinex.Expertis.Engine.UI.RecordsState.Deleting Then
            RefreshArbolTrabajos()
        End If
    End Sub

    ''' <summary>
    ''' Switching between maximised and minimised tree repaints it, and PintarTrabajos then decides
    ''' from rbtMaximizarTree whether to expand all nodes.
    ''' </summary>
    Private Sub Maximizar_Minimizar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtMinimizarTree.CheckedChanged, rbtMaximizarTree.CheckedChanged
        If Me.RecordsState <> Cyrinex.Expertis.Engine.UI.RecordsState.Deleting Then
            RefreshArbolTrabajos()
        End If
    End Sub

#Region " Arbol Trabajos "

    Private Sub RefreshArbolTrabajos()
        ' Setting blnPintarTrabajos makes ArbolTrabajos rebuild the whole tree instead of only
        ' reselecting the current work.
        blnPintarTrabajos = True
        ' Before a project's works are read (the options set on loading) there is no tree to paint.
        If Not dtTrabajos Is Nothing Then ArbolTrabajos() 'Actualiza el arbol de trabajos
    End Sub

    ''' <summary>
    ''' Has two modes: with blnPintarTrabajos it rebuilds the tree from dtTrabajos and picks a row
    ''' to show; otherwise it only reloads the row whose id is in intTrabajoActual.
    ''' </summary>
    Private Sub ArbolTrabajos()
        Dim objFil As Filter
        Dim dvTrabajos As DataView
        If blnPintarTrabajos Then
            '//Rellenar Arbol Trabajos
            objFil = New Filter
            dvTrabajos = New DataView(dtTrabajos)

            ' With a state chosen in the combo, works whose Estado equals it are excluded; an
            ' empty combo leaves the view unfiltered.
            If Length(cbxEstadoDistintoDE.Value) > 0 Then
                objFil.Add("Estado", FilterOperator.NotEqual, cbxEstadoDistintoDE.Value)
            End If

            If objFil.Count > 0 Then
                dvTrabajos.RowFilter = objFil.Compose(New AdoFilterComposer)
            End If

            ' Sorting by Secuencia makes root works appear in their sequence order.
            dvTrabajos.Sort = "Secuencia"

            ' The tree is hidden while it is rebuilt and shown again once painting ends.
            If Not IsNothing(TvwTrabajos) Then
                TvwTrabajos.Nodes.Clear()
                TvwTrabajos.Visible = False
            End If
            PintarTrabajos(TvwTrabajos, dvTrabajos)
            blnPintarTrabajos = False
            TvwTrabajos.Visible = True

            ' When blnVerTrabajo is set, the row already in drTrabajos is kept; otherwise the
            ' first row of the sorted view is shown, or Nothing when the filter leaves no rows.
            If blnVerTrabajo Then
                'Seleccionamos el nodo
                GetDatosTrabajo(drTrabajos)
                blnVerTrabajo = False
            Else
                If dvTrabajos.Count = 0 Then
                    GetDatosTrabajo(Nothing)
                Else
                    GetDatosTrabajo(dvTrabajos(0).Row)
                End If
            End If
        Else
            drTrabajos = GetdrTrabajos(intTrabajoActual)
            GetDatosTrabajo(drTrabajos)
        End If

    End Sub

    ''' <summary>
    ''' Only rows with a null IDTrabajoPadre are painted from the view; each root then adds its own
    ''' children recursively. The children come from the whole table (dvTrabajos.Table) rather than
    ''' from the filtered view, which is why PintarNodoTrabajo checks the excluded state again.
    ''' </summary>
    Private Sub PintarTrabajos( _
        ByVal tvwTreeViewObj As TreeView, _
        ByVal dvTrabajos As DataView, _
        Optional ByVal oNode As TreeNode = Nothing)

        Dim drTrabajo As DataRowView
        If dvTrabajos IsNot Nothing AndAlso dvTrabajos.Count > 0 Then
            If Not tvwTreeViewObj.Enabled Then
                tvwTreeViewObj.Enabled = True
            End If
            tvwTreeViewObj.ImageList = ImageList1

            For Each drTrabajo In dvTrabajos
                If IsDBNull(drTrabajo.Row("IDTrabajoPadre")) Then
                    PintarNodoTrabajo(tvwTreeViewObj, drTrabajo.Row, dvTrabajos.Table, oNode)
                End If
            Next

        End If
        ' The tree is fully expanded when maximised or when the project tab key is "Estructura" or
        ' "Coste", compared case-insensitively under Option Compare Text.
        If rbtMaximizarTree.Checked OrElse _
                    TabObras.SelectedTab.Key = "Estructura" OrElse _
                    TabObras.SelectedTab.Key = "Coste" Then

            tvwTreeViewObj.ExpandAll()
        End If

        ' Selecting the top node raises AfterSelect, which loads that work; this is skipped when a
        ' specific work is already being shown.
        If Not blnVerTrabajo Then
            tvwTreeViewObj.SelectedNode = tvwTreeViewObj.TopNode
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Adds one work as a node labelled "code -&gt; description" and recurses into its children.
    ''' Returning early on the excluded state drops the whole subtree, so the children of an
    ''' excluded work are hidden even if their own state is allowed.
    ''' </summary>
    Private Sub PintarNodoTrabajo( _
        ByVal tvwTreeViewObj As TreeView, _
        ByVal drTrabajo As DataRow, _
        ByVal dtTrabajos As DataTable, _
        Optional ByVal oNode As TreeNode = Nothing)
        Dim dvTrabajos As DataView
        Dim drTrabajoHijo As DataRowView
        Dim strValue As String
        strValue = drTrabajo("CodTrabajo") & String.Empty & " -> " & drTrabajo("DescTrabajo") & String.Empty
        If Length(cbxEstadoDistintoDE.Value) <> 0 AndAlso drTrabajo("Estado") = cbxEstadoDistintoDE.Value Then
            Exit Sub
        End If
        If oNode Is Nothing Then
            oNode = tvwTreeViewObj.Nodes.Add(strValue)
        Else
            oNode = oNode.Nodes.Add(strValue)
        End If

        ' The tag keeps the project and work ids, which AfterSelect and MouseDown read back to
        ' find the row.
        oNode.Tag = New TagTrabajo(drTrabajo("IDObra"), drTrabajo("IDTrabajo"))
        With oNode
            ' An empty TipoLinea is written back into the data row as Presupuesto, so painting
            ' changes dtTrabajos itself. Budget lines use image 0 when ImpPrevQTrabajoA is null or
            ' zero and 3 otherwise, revisions use 8 and regularisations 5.
            If Length(drTrabajo("TipoLinea")) = 0 Then
                drTrabajo("TipoLinea") = enumTipoLineaTrabajo.Presupuesto
            End If
            If drTrabajo("TipoLinea") = enumTipoLineaTrabajo.Presupuesto Then
                If Nz(drTrabajo("ImpPrevQTrabajoA"), 0) = 0 Then
                    .ImageIndex = 0
                Else
                    .ImageIndex = 3
                End If
            ElseIf drTrabajo("TipoLinea") = enumTipoLineaTrabajo.Revision Then
                .ImageIndex = 8
            ElseIf drTrabajo("TipoLinea") = enumTipoLineaTrabajo.Regularizacion Then
                .ImageIndex = 5
            End If

            .SelectedImageIndex = 7
            .Expand()
            ' Children are found through the table's DefaultView. For example, work id 42 sets the
            ' filter "IDTrabajoPadre = 42", sorted by Secuencia, and each child is painted under
            ' this node.
            If Length(drTrabajo("IDTrabajo")) > 0 Then
                dvTrabajos = dtTrabajos.DefaultView
                dvTrabajos.RowFilter = "IDTrabajoPadre = " & drTrabajo("IDTrabajo")
                dvTrabajos.Sort = "Secuencia"
                For Each drTrabajoHijo In dvTrabajos
                    PintarNodoTrabajo(tvwTreeViewObj, drTrabajoHijo.Row, dtTrabajos, oNode)
                Next
            End If
        End With
        oNode = Nothing

    End Sub

    '********************************************************************
    ' Funcion evento que detecta que treenode se ha seleccionado
    ' Una vez detectado se dejan visibles los controles que dependen
    ' del treenode seleccionado
    '*********************************************************************
    Private Sub TvwTrabajos_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TvwTrabajos.AfterSelect

        ' When blnVerTrabajo is set, drTrabajos already holds the wanted row and only the tab is
        ' refreshed; otherwise the row is looked up from the node's tag. intTrabajoActual then
        ' records the row's id, or 0 when there is none, for the reselect path of ArbolTrabajos.
        e.Node.EnsureVisible()
        If blnVerTrabajo Then
            '//Seleccionamos el nodo
            TabTrabajos_Click(TabTrabajos, New EventArgs)
        Else
            If TypeOf e.Node.Tag Is TagTrabajo Then
                drTrabajos = GetdrTrabajos(DirectCast(e.Node.Tag, TagTrabajo).IDTrabajo)
                GetDatosTrabajo(drTrabajos)
                TabTrabajos_Click(TabTrabajos, New EventArgs)
            End If
        End If
        intTrabajoActual = 0

        If Not drTrabajos Is Nothing Then
            intTrabajoActual = drTrabajos("IDTrabajo")
        End If

    End Sub

    ''' <summary>
    ''' A right click points drTrabajos at the node under the cursor without changing the tree
    ''' selection. Clicking on empty space sets it to Nothing, hides the node-only entries, and
    ''' makes New Work create a root work.
    ''' </summary>
    Private Sub TvwTrabajos_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TvwTrabajos.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim nodoElegido As TreeNode = TvwTrabajos.GetNodeAt(e.X, e.Y)
            If Not IsNothing(nodoElegido) Then
                drTrabajos = GetdrTrabajos(CType(nodoElegido.Tag, TagTrabajo).IDTrabajo)
            Else
                'Establecemos drTrabajos a null para que el menú no aparezca al clickar fuera de un nodo
                drTrabajos = Nothing
            End If

            If Not IsNothing(nodoElegido) Then
                MnuGuion1.Visible = Janus.Windows.UI.InheritableBoolean.True
            Else
                MnuGuion1.Visible = Janus.Windows.UI.InheritableBoolean.False
            End If

            MnuGuion2.Visible = MnuGuion1.Visible
            mnuDetalleTrabajo.Visible = MnuGuion1.Visible
            MnuDeleteTrabajo.Visible = MnuGuion1.Visible

            MenuObras.Show()
        End If
    End Sub

#Region " Menu Nuevo Trabajo, Genera Codigo Trabajo "

    ''' <summary>
    ''' Builds the next free work code from drTrabajos("CodTrabajo"), so drTrabajos must not be
    ''' Nothing. It works on a copy of ndTrabajos.Data and counts works in one scope: children by
    ''' parent id when blnPorNivel is set, children by parent code in per-level mode, or root works
    ''' otherwise.
    ''' </summary>
    Private Function GeneraCodTrabajo(Optional ByVal blnPorNivel As Boolean = False) As String
        Dim intTrabajos As Integer
        Dim strCodigoTrabajo As String
        Dim strCodigoBase As String
        Dim blnValorExiste As Boolean
        Dim aviTrabajos As New DataView(ndTrabajos.Data.Copy)
        Dim strViewFilter As String = aviTrabajos.RowFilter


        If Not aviTrabajos Is Nothing Then
            intTrabajos = 1
            strCodigoBase = drTrabajos("CodTrabajo")
            strCodigoTrabajo = strCodigoBase & "." & (aviTrabajos.Count + intTrabajos)
            '----------------------------------------------
            Dim filter As New Filter
            If rbtPorNivelTrabajos.Checked OrElse blnPorNivel Then
                If blnPorNivel Then
                    filter.Add(New NumberFilterItem("IDTrabajoPadre", drTrabajos("IDTrabajo")))
                Else
                    filter.Add(New StringFilterItem("CodTrabajoPadre", strCodigoBase))
                End If
                strCodigoTrabajo = strCodigoBase
            Else
                filter.Add(New IsNullFilterItem("IDTrabajoPadre", True))
            End If
            aviTrabajos.RowFilter = filter.Compose(New AdoFilterComposer)

            '//El código del trabajo existe 
            If aviTrabajos.Count Then
                intTrabajos = aviTrabajos.Count
                Do
                    intTrabajos = intTrabajos + 1
                    filter.Clear()
                    filter.Add(New StringFilterItem("CodTrabajo", strCodigoBase & "." & intTrabajos))
                    aviTrabajos.RowFilter = filter.Compose(New AdoFilterComposer)

                    If aviTrabajos.Count = 0 Then
                        blnValorExiste = True
                    End If

                Loop Until blnValorExiste
            End If
            strCodigoTrabajo &= "." & intTrabajos

            '----------------------------------------------

            aviTrabajos.RowFilter = strViewFilter


            GeneraCodTrabajo = strCodigoTrabajo
        End If

    End Function
    ''' <summary>
    ''' Packs the header dates, a copy of the grid's table and, for a child work, the parent id,
    ''' parent code and generated code into a BusinessData for FrmAddTrabajos. Any row it returns is
    ''' appended to ndTrabajos.Data and the tree is repainted.
    ''' </summary>
    Private Sub NuevoTrabajo(ByVal intIDTrabajo As Integer, ByVal strIDTipoTrabajo As String, ByVal strIDSubTipoTrabajo As String, ByVal strIDSubSubTipoTrabajo As String)
        Dim drTrabajoInsertado As DataRow
        Dim bdTrabajo As New BusinessData
        bdTrabajo("FechaIniCab") = Me.CurrentRow("FechaInicio")
        bdTrabajo("FechaFinCab") = Me.CurrentRow("FechaFin")

        ' The grid's source may be a DataView or a DataTable, so both are reduced to a view before
        ' its table is copied.
        If IsNothing(Me.GridTrabajos.DataSource) Then
            FiltrarGridTrabajos()
        End If
        Dim dv As DataView
        If TypeOf Me.GridTrabajos.DataSource Is DataView Then
            dv = CType(Me.GridTrabajos.DataSource, DataView)
        Else
            dv = CType(Me.GridTrabajos.DataSource, DataTable).DefaultView
        End If

        bdTrabajo("dtTrabajos") = dv.Table.Copy

        ' A positive id means the new work is a child of that work. GeneraCodTrabajo(True) reads
        ' drTrabajos, so drTrabajos must be that same parent row, as it is when called from
        ' MnuNuevoTrabajo_Click.
        If intIDTrabajo > 0 Then
            bdTrabajo("PorNivel") = True
            bdTrabajo("CodTrabajo") = GeneraCodTrabajo(True)
            bdTrabajo("Filtrar") = True
            bdTrabajo("IDTrabajoPadre") = intIDTrabajo
            bdTrabajo("CodTrabajoPadre") = drTrabajos("CodTrabajo")
        End If

        bdTrabajo("ViewName") = Me.ndTrabajos.ViewName
        Dim frmAddTrabajos As New FrmAddTrabajos
        drTrabajoInsertado = frmAddTrabajos.AbrirAltaTrabajos( _
                                Me.CurrentRow("IDObra"), _
                                Me.CurrentRow("IDTipoObra"), _
                                mstrIDUDMedida, _
                                String.Empty, _
                                strIDTipoTrabajo, _
                                strIDSubTipoTrabajo, _
                                strIDSubSubTipoTrabajo, _
                                intIDTrabajo, _
                                blnNoAcumular, _
                                False, _
                                bdTrabajo)
        strIDTipoTrabajo = String.Empty
        strIDSubTipoTrabajo = String.Empty
        intIDTrabajo = 0

        If Not drTrabajoInsertado Is Nothing Then
            ' Secuencia is (row count + 1) * 10, so a table of 7 works gives 80 and the new work
            ' sorts last. Adding the ItemArray creates a new row in ndTrabajos.Data, since a
            ' DataRow already attached to a table cannot be added to another.
            drTrabajoInsertado("Secuencia") = (ndTrabajos.Data.Rows.Count + 1) * 10
            ndTrabajos.Data.Rows.Add(drTrabajoInsertado.ItemArray)
            Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Modification
            dtTrabajos = ndTrabajos.Data
            Me.pnlFichaTrabajo.Enabled = True
            RefreshArbolTrabajos()
            ' Raising the flag again after the refresh makes the next ArbolTrabajos call rebuild
            ' the tree rather than only reselect.
            blnPintarTrabajos = True
        End If

    End Sub


    ''' <summary>
    ''' With no work under the context menu a root work is created; otherwise a child is created
    ''' that inherits the parent's type, subtype and sub-subtype ids.
    ''' </summary>
    Private Sub MnuNuevoTrabajo_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles MnuNuevoTrabajo.Click
        If IsNothing(drTrabajos) Then
            NuevoTrabajo(0, String.Empty, String.Empty, String.Empty)
        ElseIf Length(drTrabajos("IDTrabajo")) > 0 Then
            NuevoTrabajo(drTrabajos("IDTrabajo"), drTrabajos("IDTipoTrabajo") & String.Empty, drTrabajos("IDSubTipoTrabajo") & String.Empty, drTrabajos("SubSubTipoTrabajo") & String.Empty)
        End If
    End Sub
#End Region

#Region " Menú Generar Subproyecto "
    ''' <summary>
    ''' Only acts when the context menu is over a work row that has an id, and passes that work's
    ''' ids, types and description to NuevoTrabajoBodega.
    ''' </summary>
    Private Sub MnuGenSub_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles MnuGenSub.Click
        If Not drTrabajos Is Nothing AndAlso Length(drTrabajos("IDTrabajo")) > 0 Then
            NuevoTrabajoBodega(drTrabajos("IDTrabajo"), drTrabajos("IDTipoTrabajo") & String.Empty, drTrabajos("IDSubTipoTrabajo") & String.Empty, drTrabajos("SubSubTipoTrabajo") & String.Empty, drTrabajos("DescTrabajo"))
        End If
    End Sub
#End Region

#End Region


End Class
