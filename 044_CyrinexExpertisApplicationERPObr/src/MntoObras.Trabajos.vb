Imports Cyrinex.Expertis.Business.Obra

''' <summary>
''' The projects screen's members its code calls: the structure and cost trees, the works tree
''' refreshed, the works' totals, the certifications shown, the work's card reacting to its line
''' type, billing type and accumulation, and the milestones generated from a work.
''' </summary>
Partial Public Class MntoObras

    ''' <summary>A value of the works grid's row being added or edited (the value being typed in its cell).</summary>
    Protected ReadOnly Property CurrentAddNewRow(ByVal columnKey As String) As Object
        Get
            Return GridTrabajos.GetValue(columnKey)
        End Get
    End Property

    ''' <summary>
    ''' Paints the structure tree (from the top project of the current one's parents down) or the
    ''' cost tree (the current project and its cost projects) with their totals.
    ''' </summary>
    Protected Overridable Sub PintarArbolObras(ByVal tvwTreeViewObj As TreeView, ByVal tipo As eTipoArbol)
        tvwTreeViewObj.Nodes.Clear()
        tvwTreeViewObj.ImageList = ImageList1
        mdblTotalPrev = 0 : mdblTotalPrevVenta = 0 : mdblTotalReal = 0 : mdblTotalFact = 0
        If Me.CurrentRow Is Nothing OrElse Length(Me.CurrentRow("IDObra")) = 0 Then Exit Sub
        Dim campos As String = "IDObra, NObra, DescObra, IDObraPadre, ImpPrevA, ImpPrevVentaA, ImpRealA, ImpFactA"
        Dim dt As DataTable = New ObraCabecera().Filter(New NumberFilterItem("IDObra", Me.CurrentRow("IDObra")), , campos)
        If dt.Rows.Count = 0 Then Exit Sub
        Dim dr As DataRow = dt.Rows(0)
        If tipo = eTipoArbol.enumtipoEstructura Then
            Dim vistos As New List(Of Integer)
            vistos.Add(CInt(dr("IDObra")))
            While Length(dr("IDObraPadre")) > 0 AndAlso Not vistos.Contains(CInt(dr("IDObraPadre")))
                dt = New ObraCabecera().Filter(New NumberFilterItem("IDObra", dr("IDObraPadre")), , campos)
                If dt.Rows.Count = 0 Then Exit While
                dr = dt.Rows(0)
                vistos.Add(CInt(dr("IDObra")))
            End While
            PintarNodoEstructuraObra(tvwTreeViewObj, dr("IDObra"), dr("NObra"), dr("DescObra") & String.Empty, _
                Nz(dr("ImpPrevA"), 0), Nz(dr("ImpPrevVentaA"), 0), Nz(dr("ImpRealA"), 0), Nz(dr("ImpFactA"), 0), Nothing)
        Else
            mstrListaObrasCoste = String.Empty
            PintarNodoCostesObra(tvwTreeViewObj, dr("IDObra"), dr("NObra"), Nz(dr("ImpPrevA"), 0), Nz(dr("ImpPrevVentaA"), 0), _
                Nz(dr("ImpRealA"), 0), Nz(dr("ImpFactA"), 0), 0, Nothing)
        End If
        tvwTreeViewObj.ExpandAll()
    End Sub

    ''' <summary>Repaints the works tree from the works table and shows the work selected.</summary>
    Protected Overridable Sub RefreshArbolTrabajos()
        blnPintarTrabajos = True
        ArbolTrabajos()
    End Sub

    ''' <summary>
    ''' The works grid's totals: planned cost and sale, real and invoiced of the total lines shown;
    ''' per level, those of the work whose children are listed.
    ''' </summary>
    Protected Overridable Sub TotalTrabajos()
        If Not rbtPorNivelTrabajos.Checked Then
            Dim dv As DataView = TryCast(GridTrabajos.DataSource, DataView)
            If dv Is Nothing AndAlso TypeOf GridTrabajos.DataSource Is DataTable Then dv = CType(GridTrabajos.DataSource, DataTable).DefaultView
            Dim prev, prevVenta, real, fact As Double
            If Not dv Is Nothing Then
                For Each drv As DataRowView In dv
                    If Nz(drv("TipoLinea"), 0) = 0 Then
                        prev += Nz(drv("ImpPrevQTrabajoA"), 0)
                        prevVenta += Nz(drv("ImpPrevQTrabajoVentaA"), 0)
                        real += Nz(drv("ImpRealTrabajoA"), 0)
                        fact += Nz(drv("ImpFactTrabajoA"), 0)
                    End If
                Next
            End If
            txtPrevistoTrabajoGrid.Value = xRound(prev, mintRedondeoA)
            txtPrevistoVentaTrabajoGrid.Value = xRound(prevVenta, mintRedondeoA)
            txtRealTrabajoGrid.Value = xRound(real, mintRedondeoA)
            txtFacturadoTrabajoGrid.Value = xRound(fact, mintRedondeoA)
        ElseIf Not drTrabajos Is Nothing Then
            txtPrevistoTrabajoGrid.Value = Nz(drTrabajos("ImpPrevQTrabajoA"), 0)
            txtPrevistoVentaTrabajoGrid.Value = Nz(drTrabajos("ImpPrevQTrabajoVentaA"), 0)
            txtRealTrabajoGrid.Value = Nz(drTrabajos("ImpRealTrabajoA"), 0)
            txtFacturadoTrabajoGrid.Value = Nz(drTrabajos("ImpFactTrabajoA"), 0)
        Else
            txtPrevistoTrabajoGrid.Value = 0
            txtPrevistoVentaTrabajoGrid.Value = 0
            txtRealTrabajoGrid.Value = 0
            txtFacturadoTrabajoGrid.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' The project's certifications (only the last one when so chosen) and the works' lines of the
    ''' one selected.
    ''' </summary>
    Protected Overridable Sub FiltrarGridCertificaciones()
        Dim dt As DataTable = TryCast(GridCertificacion.DataSource, DataTable)
        If dt Is Nothing AndAlso TypeOf GridCertificacion.DataSource Is DataView Then dt = CType(GridCertificacion.DataSource, DataView).Table
        If dt Is Nothing Then Exit Sub
        dt.DefaultView.RowFilter = String.Empty
        If chkVerUltimaCertificacion.Checked AndAlso dt.Rows.Count > 0 Then
            dt.DefaultView.RowFilter = "IDCertificacion = " & CInt(dt.Compute("MAX(IDCertificacion)", String.Empty))
        End If
        CargarLineasCertificacion()
    End Sub

    ''' <summary>The works' lines of the certification selected (of the current work when certifying by work).</summary>
    Protected Overridable Sub CargarLineasCertificacion()
        Dim f As New Filter
        If GridCertificacion.RowCount > 0 AndAlso Length(GridCertificacion.GetValue("IDCertificacion")) > 0 Then
            f.Add(New NumberFilterItem("IDCertificacion", GridCertificacion.GetValue("IDCertificacion")))
        Else
            f.Add(New NumberFilterItem("IDCertificacion", -1))
        End If
        If optCertificacionPorTrabajo.Checked AndAlso Not drTrabajos Is Nothing AndAlso Length(drTrabajos("IDTrabajo")) > 0 Then
            f.Add(New NumberFilterItem("IDTrabajo", drTrabajos("IDTrabajo")))
        End If
        Dim dtLineas As DataTable = New ObraCertificacionTrabajo().Filter(f)
        Me.BindEditEvents(dtLineas)
        GridCertificacionTrabajo.DataSource = dtLineas
    End Sub

    ''' <summary>The accumulated amounts of a work are typed in only when it doesn't accumulate those of its children.</summary>
    Protected Overridable Sub chkNoAcumular_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNoAcumular.CheckedChanged
        txtImpUnitario.Enabled = chkNoAcumular.Checked
        txtMargenTrabajoFicha.Enabled = chkNoAcumular.Checked
        txtImpUnitarioVta.Enabled = chkNoAcumular.Checked
    End Sub

    ''' <summary>The increment only applies to a percentage increment line.</summary>
    Protected Overridable Sub cbxTipoLinea_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxTipoLinea.ValueChanged
        txtIncremento.Visible = Length(cbxTipoLinea.Value) > 0 AndAlso cbxTipoLinea.Value = enumTipoLineaTrabajo.Incremento
        lblIncremento.Visible = txtIncremento.Visible
    End Sub

    ''' <summary>The work's billing type: its milestones can be generated only when it is billed by milestones.</summary>
    Protected Overridable Sub cbxTipoFacturacion_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxTipoFacturacion.ValueChanged
        Dim blnHitos As Boolean = Length(cbxTipoFacturacion.Value) > 0 AndAlso CInt(cbxTipoFacturacion.Value) = CInt(enumotTipoFacturacion.HitosdeFacturacion)
        MnuGeneraVtos.Enabled = IIf(blnHitos, Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False)
        MnuGeneraVtos2.Enabled = MnuGeneraVtos.Enabled
    End Sub

    ''' <summary>
    ''' The milestones of the work selected in the works grid (a billable work billed by milestones):
    ''' the works' milestones tab, showing that work's.
    ''' </summary>
    Protected Overridable Sub AbrirFormVencimientosDesdeTrabajo(ByVal blnDesdeGrid As Boolean)
        Dim drTrabajo As DataRow = drTrabajos
        If blnDesdeGrid AndAlso GridTrabajos.RowCount > 0 Then drTrabajo = GetdrTrabajos(GridTrabajos.GetValue("IDTrabajo"))
        If drTrabajo Is Nothing Then Exit Sub
        If Not CBool(Nz(drTrabajo("Facturable"), False)) Then
            ExpertisApp.GenerateMessage("La línea seleccionada no es facturable.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf Nz(drTrabajo("TipoFacturacion"), -1) <> CInt(enumotTipoFacturacion.HitosdeFacturacion) Then
            ExpertisApp.GenerateMessage("La línea seleccionada es facturable por trabajo completo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            drTrabajos = drTrabajo
            GetDatosTrabajo(drTrabajo)
            rbtHitosTrabajo.Checked = True
            TabTrabajos.TabPages("Hitos").Selected = True
            TabTrabajos_Click(TabTrabajos, New System.EventArgs)
        End If
    End Sub

    ''' <summary>The control tab's lines of the project, of the work's level or of all its levels below.</summary>
    Protected Overridable Sub ControlChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtControlObra.CheckedChanged, rbtNivelControl.CheckedChanged, rbtMultinivelControl.CheckedChanged
        If Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0 Then
            pnlVerControl.Visible = rbtNivelControl.Checked Or rbtMultinivelControl.Checked
            If Not IsNothing(CurrentData) AndAlso Not blnChecked Then
                CheckedAll()
                TabControl_Click(TabControl, New EventArgs)
            End If
        End If
    End Sub

    ''' <summary>The tasks of the project or of the work.</summary>
    Protected Overridable Sub TareasObraChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtTareasTrabajo.CheckedChanged, rbtTareasObra.CheckedChanged
        If Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0 Then
            pnlVerTareas.Visible = rbtTareasTrabajo.Checked
            If Not IsNothing(CurrentData) AndAlso Not blnChecked Then
                CheckedAll()
                TabTrabajos_Click(TabTrabajos, e)
            End If
        End If
    End Sub

    ''' <summary>The workers of the project or of the work.</summary>
    Protected Overridable Sub OperariosObraChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtOperariosTrabajo.CheckedChanged, rbtOperariosObra.CheckedChanged
        If Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0 Then
            pnlVerOperarios.Visible = rbtOperariosTrabajo.Checked
            If Not IsNothing(CurrentData) AndAlso Not blnChecked Then
                CheckedAll()
                TabTrabajos_Click(TabTrabajos, e)
            End If
        End If
    End Sub

    ''' <summary>The works tree expanded or collapsed: it is painted again.</summary>
    Protected Overridable Sub MaximizarMinimizarTree(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtMaximizarTree.CheckedChanged, rbtMinimizarTree.CheckedChanged
        If Not IsNothing(dtTrabajos) AndAlso Me.RecordsState <> RecordsState.Initialize Then RefreshArbolTrabajos()
    End Sub

    ''' <summary>The certifications shown again: the last one only, or by work, or of another type's tab.</summary>
    Protected Overridable Sub VerCertificacionesChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVerUltimaCertificacion.CheckedChanged, optCertificacionPorTrabajo.CheckedChanged, TabTiposCertificacion.Click
        If Not IsNothing(CurrentData) AndAlso Not IsNothing(GridCertificacion.DataSource) Then FiltrarGridCertificaciones()
    End Sub

    ''' <summary>The lines of the certification chosen.</summary>
    Protected Overridable Sub GridCertificacion_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCertificacion.SelectionChanged
        If Not IsNothing(CurrentData) AndAlso Not IsNothing(GridCertificacion.DataSource) Then CargarLineasCertificacion()
    End Sub

    ''' <summary>The structure tree shows or hides each project's works.</summary>
    Protected Overridable Sub chkVerTrabajos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVerTrabajos.CheckedChanged
        If Not IsNothing(CurrentData) AndAlso CType(TabObras, Janus.Windows.UI.Tab.UITab).SelectedTab.Key = "Estructura" Then
            mstrListaObrasEstructura = String.Empty
            PintarArbolObras(tvwEstructura, eTipoArbol.enumtipoEstructura)
        End If
    End Sub

    ''' <summary>A work's types are those of the project's type.</summary>
    Protected Overridable Sub AdvTipoTrabajo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvTipoTrabajo.SetPredefinedFilter
        If Length(AdvIDTipoObra.Value) > 0 Then e.Filter.Add(New StringFilterItem("IDTipoObra", AdvIDTipoObra.Value))
    End Sub

    ''' <summary>A new type clears the subtype; the work's code is its type's and subtype's, its description the type's.</summary>
    Protected Overridable Sub AdvTipoTrabajo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvTipoTrabajo.SelectionChanged
        If Length(AdvTipoTrabajo.Text) > 0 Then
            AdvSubTipoTrabajo.Text = String.Empty
            If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 AndAlso e.Selected.Columns.Contains("DescTipoTrabajo") Then txtDescTrabajo.Text = e.Selected.Rows(0)("DescTipoTrabajo") & String.Empty
        End If
        txtCodTrabajo.Text = AdvTipoTrabajo.Text & AdvSubTipoTrabajo.Text
    End Sub

    ''' <summary>A work's subtypes are those of its project's type and its type.</summary>
    Protected Overridable Sub AdvSubTipoTrabajo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvSubTipoTrabajo.SetPredefinedFilter
        If Length(AdvIDTipoObra.Value) > 0 Then e.Filter.Add(New StringFilterItem("IDTipoObra", AdvIDTipoObra.Value))
        If Length(AdvTipoTrabajo.Text) > 0 Then e.Filter.Add(New StringFilterItem("IDTipoTrabajo", AdvTipoTrabajo.Text))
    End Sub

    ''' <summary>A new subtype clears the sub-subtype; the work's code and description take the subtype's.</summary>
    Protected Overridable Sub AdvSubTipoTrabajo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvSubTipoTrabajo.SelectionChanged
        If Length(AdvSubTipoTrabajo.Text) > 0 Then
            AdvSubSubTipoTrabajo.Text = String.Empty
            Dim i As Integer = InStr(txtDescTrabajo.Text, "-")
            If i > 0 Then txtDescTrabajo.Text = Mid(txtDescTrabajo.Text, 1, i - 1)
            If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 AndAlso e.Selected.Columns.Contains("DescSubTipoTrabajo") Then txtDescTrabajo.Text = txtDescTrabajo.Text & "-" & e.Selected.Rows(0)("DescSubTipoTrabajo") & String.Empty
            txtCodTrabajo.Text = AdvTipoTrabajo.Text & AdvSubTipoTrabajo.Text
        End If
    End Sub

    ''' <summary>A work's sub-subtypes are those of its project's type, its type and its subtype.</summary>
    Protected Overridable Sub AdvSubSubTipoTrabajo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvSubSubTipoTrabajo.SetPredefinedFilter
        If Length(AdvIDTipoObra.Value) > 0 Then e.Filter.Add(New StringFilterItem("IDTipoObra", AdvIDTipoObra.Value))
        If Length(AdvTipoTrabajo.Text) > 0 Then e.Filter.Add(New StringFilterItem("IDTipoTrabajo", AdvTipoTrabajo.Text))
        If Length(AdvSubTipoTrabajo.Text) > 0 Then e.Filter.Add(New StringFilterItem("IDSubTipoTrabajo", AdvSubTipoTrabajo.Text))
    End Sub

End Class
