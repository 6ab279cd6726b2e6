' Adds rows to the budget's detail grids (materials, MOD, centres, expenses, sundry items and
' measurements), drives the work card's cascading type lookups and price fields, and switches
' among card, grid and full-budget views of the works. Each Nuevo* method opens a popup form with
' keys taken from CurrentRow and the selected work row drTrabajos, then copies whatever it returns
' into the matching grid's data table, refilters that grid and recomputes its totals. The three
' card price fields recalculate one another through ObraTrabajoPresup business rules. The
' full-budget view rebuilds a tree from dtTrabajos, starting at the selected work.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business.BC3
Imports Cyrinex.Expertis.Business.Financiero.Presupuestos
Imports Cyrinex.Expertis.Business.Financiero.Actividad
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Expertis
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAABRequest
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Entity
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Expertis.Modelo
Imports Cyrinex.Expertis.Business.CRM.Producto

Partial Public Class MntoObraPresup
    Inherits SimpleMnto


#Region " Funciones relacionadas con los grid de datos "

    ''' <summary>
    ''' Needs a selected budget (CurrentRow) and work (drTrabajos), because IDPresup,
    ''' IDTrabajoPresup and QPresup are converted with CInt/CDbl, which throw on DBNull.
    ''' Concatenating String.Empty turns DBNull code and description values into empty strings.
    ''' </summary>
    Protected Overridable Sub NuevoMaterial()
        Dim frmMat As New frmAddMateriales()
        Dim dtMat As DataTable
        ' The budget date goes through Nz with Date.MinValue as its fallback, and the client ID is
        ' passed as a string.
        dtMat = frmMat.AbrirAltaMateriales(CInt(CurrentRow("IDPresup")), CInt(drTrabajos("IDTrabajoPresup")), drTrabajos("CodTrabajo") & String.Empty, drTrabajos("DescTrabajo") & String.Empty, CDbl(drTrabajos("QPresup")), Nz(CurrentRow("FechaPresup"), Date.MinValue), CurrentRow("IDCliente") & String.Empty)
        ' A Nothing result means nothing was added, so the grid, filter, totals and record state
        ' are all left unchanged.
        If Not IsNothing(dtMat) Then
            For Each oRow As DataRow In dtMat.Rows
                ' Rows.Add(ItemArray) copies the values by position into new rows, so the popup's
                ' table must have the same column order as ndMateriales.Data.
                ndMateriales.Data.Rows.Add(oRow.ItemArray)
            Next
            ' The form is flagged as modified before refiltering and totalling, so those steps
            ' already see the appended rows as pending changes.
            Me.RecordsState = RecordsState.Modified
            'Si filtra los registros
            FiltrarGrid(Me.rbtPorNivelMat.Checked, Me.GridMateriales, Me.ndMateriales.Data, rbtPorMultinivelMat.Checked)
            'Actualizamos los totales
            TotalesMaterial(Me.GridMateriales, New EventArgs)
        End If

    End Sub
    ''' <summary>
    ''' Same flow as NuevoMaterial, except that the form's mstrIDHora and mstrDescHora fields are
    ''' passed in place of the budget date and client.
    ''' </summary>
    Protected Overridable Sub NuevoMOD()
        Dim frmMOD As New frmAddMOD()
        Dim dtMOD As DataTable
        ' The quantity comes from the work's QPresup, so a null quantity fails at CDbl before the
        ' popup opens.
        dtMOD = frmMOD.AbrirAltaMOD(CInt(CurrentRow("IDPresup")), CInt(drTrabajos("IDTrabajoPresup")), drTrabajos("CodTrabajo") & String.Empty, drTrabajos("DescTrabajo") & String.Empty, CDbl(drTrabajos("QPresup")), mstrIDHora, mstrDescHora)
        If Not IsNothing(dtMOD) Then
            For Each oRow As DataRow In dtMOD.Rows
                ndMOD.Data.Rows.Add(oRow.ItemArray)
            Next
            Me.RecordsState = RecordsState.Modified
            'Si filtra los registros
            FiltrarGrid(Me.rbtPorNivelMod.Checked, Me.GridMOD, Me.ndMOD.Data, rbtPorMultinivelMod.Checked)
            'Actualizamos los totales
            TotalesMod(Me.GridMOD, New EventArgs)
        End If
    End Sub
    ''' <summary>
    ''' Same add, refilter and total flow as the other Nuevo* methods, passing the work quantity but
    ''' no extra context.
    ''' </summary>
    Protected Overridable Sub NuevoCentro()
        Dim frmCentros As New frmAddCentros()
        Dim dtCentros As DataTable
        dtCentros = frmCentros.AbrirAltaCentros(CInt(CurrentRow("IDPresup")), CInt(drTrabajos("IDTrabajoPresup")), drTrabajos("CodTrabajo") & String.Empty, drTrabajos("DescTrabajo") & String.Empty, CDbl(drTrabajos("QPresup")))
        If Not IsNothing(dtCentros) Then
            For Each oRow As DataRow In dtCentros.Rows
                ndCentros.Data.Rows.Add(oRow.ItemArray)
            Next
            Me.RecordsState = RecordsState.Modified
            'Si filtra los registros
            FiltrarGrid(Me.rbtPorNivelCentros.Checked, Me.GridCentros, Me.ndCentros.Data, rbtPorMultinivelCentros.Checked)
            'Actualizamos los totales
            TotalesCentros(Me.GridCentros, New EventArgs)
        End If
    End Sub
    ''' <summary>
    ''' Only the budget, work ID, code and description are passed; no quantity is sent for expenses.
    ''' </summary>
    Protected Overridable Sub NuevoGasto()
        Dim frmGas As New frmAddGastos()
        Dim dtGas As DataTable
        ' Rows are appended by position into ndGastos.Data, which the refilter and TotalesGastos
        ' then cover.
        dtGas = frmGas.AbrirAltaGastos(CInt(CurrentRow("IDPresup")), CInt(drTrabajos("IDTrabajoPresup")), drTrabajos("CodTrabajo") & String.Empty, drTrabajos("DescTrabajo") & String.Empty)
        If Not IsNothing(dtGas) Then
            For Each oRow As DataRow In dtGas.Rows
                ndGastos.Data.Rows.Add(oRow.ItemArray)
            Next
            Me.RecordsState = RecordsState.Modified
            'Si filtra los registros
            FiltrarGrid(Me.rbtPorNivelGastos.Checked, Me.GridGastos, Me.ndGastos.Data, rbtPorMultinivelGastos.Checked)
            'Actualizamos los totales
            TotalesGastos(Me.GridGastos, New EventArgs)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors NuevoGasto for the sundry-items grid and its TotalesVarios total.
    ''' </summary>
    Protected Overridable Sub NuevoVarios()
        Dim frmVarios As New frmAddVarios()
        Dim dtVarios As DataTable
        dtVarios = frmVarios.AbrirAltaVarios(CInt(CurrentRow("IDPresup")), CInt(drTrabajos("IDTrabajoPresup")), drTrabajos("CodTrabajo") & String.Empty, drTrabajos("DescTrabajo") & String.Empty)
        If Not IsNothing(dtVarios) Then
            For Each oRow As DataRow In dtVarios.Rows
                ndVarios.Data.Rows.Add(oRow.ItemArray)
            Next
            Me.RecordsState = RecordsState.Modified
            'Si filtra los registros
            FiltrarGrid(Me.rbtPorNivelVarios.Checked, Me.GridVarios, Me.ndVarios.Data, rbtPorMultinivelVarios.Checked)
            'Actualizamos los totales
            TotalesVarios(Me.GridVarios, New EventArgs)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors NuevoGasto for the measurements grid and its TotalesMediciones total.
    ''' </summary>
    Protected Overridable Sub NuevaMedicion()
        Dim frmMediciones As New frmAddMediciones
        Dim dtMediciones As DataTable
        dtMediciones = frmMediciones.AbrirAltaMediciones(CInt(CurrentRow("IDPresup")), CInt(drTrabajos("IDTrabajoPresup")), drTrabajos("CodTrabajo") & String.Empty, drTrabajos("DescTrabajo") & String.Empty)
        If Not IsNothing(dtMediciones) Then
            For Each oRow As DataRow In dtMediciones.Rows
                ndMediciones.Data.Rows.Add(oRow.ItemArray)
            Next
            Me.RecordsState = RecordsState.Modified
            'Si filtra los registros
            FiltrarGrid(Me.rbtPorNivelMedicion.Checked, Me.GridMediciones, Me.ndMediciones.Data, rbtPorMultinivelMedicion.Checked)
            'Actualizamos los totales
            TotalesMediciones(Me.GridMediciones, New EventArgs)
        End If
    End Sub
#End Region
#Region "Funciones relacionadas con la ficha del Trabajo"

    ''' <summary>
    ''' The three manual amount fields are editable only while the box is checked; unchecking it
    ''' disables them again.
    ''' </summary>
    Protected Overridable Sub chkNoAcumular_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNoAcumular.CheckedChanged
        'Se habilitan/deshabilitan las cantidades
        txtImpUnitario.Enabled = chkNoAcumular.Checked
        txtMargenTrabajoFicha.Enabled = chkNoAcumular.Checked
        txtImpUnitarioVta.Enabled = chkNoAcumular.Checked
    End Sub

    ''' <summary>
    ''' Restricts the work-type lookup to the selected obra type. With no obra type set, no filter
    ''' is added and every type is offered.
    ''' </summary>
    Protected Overridable Sub AdvTipoTrabajo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvTipoTrabajo.SetPredefinedFilter
        If Length(Me.AdvIDTipoObra.Value) > 0 Then
            e.Filter.Add(New StringFilterItem("IDTipoObra", Me.AdvIDTipoObra.Value))
        End If
    End Sub
    ''' <summary>
    ''' Choosing a type clears the subtype and replaces the description with the type's
    ''' DescTipoTrabajo from the first selected row.
    ''' </summary>
    Protected Overridable Sub AdvTipoTrabajo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvTipoTrabajo.SelectionChanged
        If Length(Me.AdvTipoTrabajo.Text) > 0 Then
            Me.AdvSubTipoTrabajo.Text = String.Empty
            Me.txtDescTrabajo.Text = e.Selected.Rows(0)("DescTipoTrabajo") & String.Empty
        End If
        ' The code is always rebuilt as type text followed by subtype text. After a type is picked
        ' the subtype is empty, so type "EL" gives code "EL".
        Me.txtCodTrabajo.Text = Me.AdvTipoTrabajo.Text & Me.AdvSubTipoTrabajo.Text
    End Sub
    ''' <summary>
    ''' The filters build up level by level: obra type, then work type, each added only when it has
    ''' a value.
    ''' </summary>
    Protected Overridable Sub AdvSubTipoTrabajo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvSubTipoTrabajo.SetPredefinedFilter
        If Length(Me.AdvIDTipoObra.Value) > 0 Then
            e.Filter.Add(New StringFilterItem("IDTipoObra", Me.AdvIDTipoObra.Value))
        End If
        If Length(Me.AdvTipoTrabajo.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDTipoTrabajo", Me.AdvTipoTrabajo.Text))
        End If
    End Sub
    ''' <summary>
    ''' Nothing changes when the subtype is cleared; otherwise the sub-subtype is reset and the
    ''' description and code are rebuilt.
    ''' </summary>
    Protected Overridable Sub AdvSubTipoTrabajo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvSubTipoTrabajo.SelectionChanged
        If Length(Me.AdvSubTipoTrabajo.Text) > 0 Then
            Me.AdvSubSubTipoTrabajo.Text = String.Empty
            Dim i As Integer
            ' InStr returns the 1-based position of the first hyphen, or 0 when there is none.
            i = InStr(Me.txtDescTrabajo.Text, "-")

            ' Everything from the first hyphen onward is dropped, so "Obra-Antiguo" becomes "Obra"
            ' before the new subtype is appended.
            If i > 0 Then
                Me.txtDescTrabajo.Text = Mid(Me.txtDescTrabajo.Text, 1, i - 1)
            End If
            ' Produces "type description-subtype description", e.g. "Obra" plus "Nuevo" gives
            ' "Obra-Nuevo"; choosing again first trims the old suffix.
            Me.txtDescTrabajo.Text = Me.txtDescTrabajo.Text & "-" & e.Selected.Rows(0)("DescSubTipoTrabajo") & String.Empty
            Me.txtCodTrabajo.Text = Me.AdvTipoTrabajo.Text & Me.AdvSubTipoTrabajo.Text
        End If
    End Sub
    ''' <summary>
    ''' Filters the lookup by every level already chosen: obra type, work type and subtype.
    ''' </summary>
    Protected Overridable Sub AdvSubSubTipoTrabajo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvSubSubTipoTrabajo.SetPredefinedFilter
        If Length(Me.AdvIDTipoObra.Value) > 0 Then
            e.Filter.Add(New StringFilterItem("IDTipoObra", Me.AdvIDTipoObra.Value))
        End If
        If Length(Me.AdvTipoTrabajo.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDTipoTrabajo", Me.AdvTipoTrabajo.Text))
        End If
        If Length(Me.AdvSubTipoTrabajo.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDSubTipoTrabajo", Me.AdvSubTipoTrabajo.Text))
        End If
    End Sub

    ''' <summary>
    ''' Editing the unit cost runs the ImpPresupTrabajoA rule on a BusinessData built from the
    ''' current work row, then shows the margin and sale price it returns.
    ''' </summary>
    Protected Overridable Sub txtImpUnitario_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImpUnitario.Validated
        Dim oBDTrabajoA As ObraTrabajoPresup
        Dim bdDatos As BusinessData
        oBDTrabajoA = New ObraTrabajoPresup
        ' A new BusinessData is built from drTrabajos on each validation, so the rule works from
        ' the row's current values plus the single edited value.
        bdDatos = New BusinessData(Me.drTrabajos)

        ' The rule gets the field name and the new value with no extra context; its returned data
        ' holds the recalculated related fields.
        bdDatos = oBDTrabajoA.ApplyBusinessRule("ImpPresupTrabajoA", Me.txtImpUnitario.Value, bdDatos, Nothing)

        ' Only the other two fields are written back; the edited field keeps what the user typed.
        Me.txtMargenTrabajoFicha.Value = bdDatos("MargenTrabajo")
        Me.txtImpUnitarioVta.Value = bdDatos("ImpPresupTrabajoVentaA")

    End Sub
    ''' <summary>
    ''' The sale price goes the other way: the rule recomputes the unit cost and margin from the new
    ''' sale price.
    ''' </summary>
    Protected Overridable Sub txtImpUnitarioVta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImpUnitarioVta.Validated
        Dim oBDTrabajoA As ObraTrabajoPresup
        Dim bdDatos As BusinessData
        oBDTrabajoA = New ObraTrabajoPresup
        bdDatos = New BusinessData(Me.drTrabajos)

        ' The ImpPresupTrabajoVentaA rule receives the typed sale price and returns data from
        ' which the cost and margin are read.
        bdDatos = oBDTrabajoA.ApplyBusinessRule("ImpPresupTrabajoVentaA", Me.txtImpUnitarioVta.Value, bdDatos, Nothing)

        Me.txtImpUnitario.Value = bdDatos("ImpPresupTrabajoA")
        Me.txtMargenTrabajoFicha.Value = bdDatos("MargenTrabajo")

    End Sub
    ''' <summary>
    ''' Changing the margin keeps this rule-driven triangle of cost, margin and sale price,
    ''' recomputing cost and sale price.
    ''' </summary>
    Protected Overridable Sub txtMargenTrabajoFicha_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMargenTrabajoFicha.Validated
        Dim oBDTrabajoA As ObraTrabajoPresup
        Dim bdDatos As BusinessData
        oBDTrabajoA = New ObraTrabajoPresup
        bdDatos = New BusinessData(Me.drTrabajos)

        ' The MargenTrabajo rule receives the typed margin, and the cost and sale price are then
        ' read back from its result.
        bdDatos = oBDTrabajoA.ApplyBusinessRule("MargenTrabajo", Me.txtMargenTrabajoFicha.Value, bdDatos, Nothing)


        Me.txtImpUnitario.Value = bdDatos("ImpPresupTrabajoA")
        Me.txtImpUnitarioVta.Value = bdDatos("ImpPresupTrabajoVentaA")
    End Sub

    ''' <summary>
    ''' The three view radio buttons share this pattern: each panel's visibility follows its own
    ''' button, so only the checked view's panel is shown.
    ''' </summary>
    Protected Overridable Sub rbtVerFicha_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtVerFicha.CheckedChanged
        pnlFicha.Visible = rbtVerFicha.Checked
        pnlTrabajosCompleto.Visible = rbtVerPresupuestoCompleto.Checked
        pnlGridTrabajo.Visible = rbtVerGrid.Checked
        ' CheckedChanged also fires when the button is unchecked, so the card is loaded only for
        ' the newly checked button.
        If rbtVerFicha.Checked Then
            VerFormatoFicha()
        End If
        ' The Trabajos tab is selected again whenever the view changes.
        TabTrabajos.TabPages("Trabajos").Selected = True
        'Deshabilitamos los campos necesarios para el presupuesto completo
        CamposNoEditables()

    End Sub

    ''' <summary>
    ''' Same visibility update as the card view; the grid layout is applied only when this button
    ''' becomes checked.
    ''' </summary>
    Protected Overridable Sub rbtVerGrid_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtVerGrid.CheckedChanged
        pnlFicha.Visible = rbtVerFicha.Checked
        pnlTrabajosCompleto.Visible = rbtVerPresupuestoCompleto.Checked
        pnlGridTrabajo.Visible = rbtVerGrid.Checked
        If rbtVerGrid.Checked Then
            VerFormatoGrid()
        End If
        TabTrabajos.TabPages("Trabajos").Selected = True
    End Sub
    ''' <summary>
    ''' Handles rbtVerPresupuestoCompleto; the tree is rebuilt only when that button becomes
    ''' checked.
    ''' </summary>
    Protected Overridable Sub rbtVerProyectoCompleto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtVerPresupuestoCompleto.CheckedChanged
        pnlFicha.Visible = rbtVerFicha.Checked
        pnlTrabajosCompleto.Visible = rbtVerPresupuestoCompleto.Checked
        pnlGridTrabajo.Visible = rbtVerGrid.Checked
        If rbtVerPresupuestoCompleto.Checked Then
            VerDatosTrabajoCompleto()
        End If
        TabTrabajos.TabPages("Trabajos").Selected = True
    End Sub
    ''' <summary>
    ''' The increment box is hidden only when the line type equals IncrementoPorcentual; an empty
    ''' value or any other type shows it.
    ''' </summary>
    Protected Overridable Sub cbxTipoLinea_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxTipoLinea.ValueChanged
        ' Length is tested first, so the comparison with the enum value is skipped when nothing is
        ' selected.
        txtIncremento.Visible = Not (Length(Me.cbxTipoLinea.Value) > 0 AndAlso (Me.cbxTipoLinea.Value = _
                                                                               enumTipoLineaTrabajo.IncrementoPorcentual))
        lblIncremento.Visible = Me.txtIncremento.Visible
    End Sub

#End Region
#Region " Presupuesto Completo"

    ''' <summary>
    ''' Does nothing when no work is selected or it has no IDTrabajoPresup, so the tree keeps its
    ''' previous content.
    ''' </summary>
    Protected Overridable Sub VerDatosTrabajoCompleto()

        If Not (Me.drTrabajos Is Nothing OrElse Length(drTrabajos("IDTrabajoPresup")) <= 0) Then
            ' The tree is cleared before painting so nodes from an earlier work do not remain.
            Me.TvwObraCompleta.Nodes.Clear()
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Me.TvwObraCompleta.ImageList = Me.ImageListTrabajoCompleto
            ' Painting starts from the selected work row with no parent node, so it fills the tree
            ' from the root.
            Me.PintarTrabajoCompleto(Me.drTrabajos)
            Me.TvwObraCompleta.SelectedNode = Me.TvwObraCompleta.TopNode
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' The drTrabajos parameter hides the form field of the same name; oNode is the parent to
    ''' attach to, Nothing meaning the root.
    ''' </summary>
    Protected Overridable Sub PintarTrabajoCompleto(ByVal drTrabajos As System.Data.DataRow, Optional ByVal oNode As System.Windows.Forms.TreeNode = Nothing)
        ' With no works table or an empty one, nothing is painted, but the tree is still expanded
        ' and the cursor reset.
        If Not (Me.dtTrabajos Is Nothing OrElse Me.dtTrabajos.Rows.Count <= 0) Then
            ' The tree is enabled here so it can show the works being painted.
            If Not Me.TvwObraCompleta.Enabled Then
                Me.TvwObraCompleta.Enabled = True
            End If
            ' The whole dtTrabajos table is passed with the starting row, so the node painter has
            ' every work available while building the branch.
            Me.PintarNodoTrabajoCompleto(drTrabajos, Me.dtTrabajos, oNode)
        End If
        ' The tree is expanded and refreshed after each paint, whether or not anything was added.
        Me.TvwObraCompleta.ExpandAll()
        Me.TvwObraCompleta.Refresh()
        ' The cursor is reset here as well, so direct calls that did not go through
        ' VerDatosTrabajoCompleto still restore it.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
#End Region
End Class
