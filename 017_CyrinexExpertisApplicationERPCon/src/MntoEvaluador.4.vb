' Keeps the evaluator maintenance window in step with the current record. Navigation, saves and
' tab changes all send the selected tab's key through the same dispatch to a grid filter or the
' final-structure painter. After each refresh, the record's Estado decides which header controls,
' grids and toolbar commands stay editable or enabled. Edits to characteristics go from
' EditingCell (may the cell be edited) to CellUpdated, TratarQuitar and the recursive
' VisilidadCaracteristicas, which spreads visibility down to child characteristics. Right-click
' handlers show or hide each grid's context commands for the row or column under the mouse.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAO
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Configurador
Partial Public Class MntoEvaluador
       Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Coreografía de venatana"

#Region "Refresco de la ventana"

       ''' <summary>
       ''' Reads the characteristic id from whichever of the characteristics or actions grids has
       ''' focus. If neither has focus, the local stays Nothing and is passed on as is.
       ''' </summary>
       Private Sub AccionGridAbrirCaracteristica()
           Dim IDCaracteristica As String

           If Me.GridCaracteristicas.Focused Then
               IDCaracteristica = Me.GridCaracteristicas.Value("IDCaracteristica")
           ElseIf Me.GridAcciones.Focused Then
               IDCaracteristica = Me.GridAcciones.Value("IDCaracteristica")
           End If

           Cyrinex.Expertis.Application.ERP.Configurador.General.AbrirMntoCaracteristica(IDCaracteristica)
       End Sub

       ''' <summary>
       ''' The id column depends on the focused grid. The characteristics grid uses IDFormula and
       ''' the conditions grid reads its IDCaracteristica column. The actions grid uses the current
       ''' column's key, so one command serves both the Valor and FormulaCondicion columns for which
       ''' GridAcciones_MouseUp shows "Ver Fórmula".
       ''' </summary>
       Private Sub AccionGridAbrirFormula()
           Dim IDFormula As String

           If Me.GridCaracteristicas.Focused Then
               IDFormula = Me.GridCaracteristicas.Value("IDFormula")
           ElseIf Me.GridCondiciones.Focused Then
               IDFormula = Me.GridCondiciones.Value("IDCaracteristica")
           ElseIf Me.GridAcciones.Focused Then
               IDFormula = Me.GridAcciones.Value(Me.GridAcciones.CurrentColumn.Key)
           End If

           Cyrinex.Expertis.Application.ERP.Configurador.General.AbrirMntoFormula(IDFormula)
       End Sub

       ''' <summary>
       ''' A new record has no Estado yet, so BloquearAcciones would leave the commands alone. All
       ''' five are therefore disabled here, and the structure data and grids are cleared so nothing
       ''' from the previous record stays on screen.
       ''' </summary>
       Private Sub MntoEvaluador_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
           Me.UiCommandManager1.Commands.Item("Caracteristicas").Enabled = Janus.Windows.UI.InheritableBoolean.False
           Me.UiCommandManager1.Commands.Item("CondicionAccion").Enabled = Janus.Windows.UI.InheritableBoolean.False
           Me.UiCommandManager1.Commands.Item("Execute").Enabled = Janus.Windows.UI.InheritableBoolean.False
           Me.UiCommandManager1.Commands.Item("Guardar").Enabled = Janus.Windows.UI.InheritableBoolean.False
           Me.UiCommandManager1.Commands.Item("XML").Enabled = Janus.Windows.UI.InheritableBoolean.False

           mdtEstructura = Nothing
           mdtEstructura = Nothing
           Me.GridCaracteristicasEstructura.DataSource = Nothing
           Me.GridRutas.DataSource = Nothing

       End Sub

       ''' <summary>
       ''' After a save, only the selected tab is refiltered and the locks are reapplied; the
       ''' final-structure display is kept.
       ''' </summary>
       Private Sub MntoEvaluador_RecordUpdated(sender As Object, e As EventArgs) Handles Me.RecordUpdated
           RefrescarDatosPantalla()
       End Sub


       ''' <summary>
       ''' Moving to another record passes True, so the structure tree, price label and structure
       ''' grids from the previous record are wiped before redisplay.
       ''' </summary>
       Private Sub MntoEvaluador_Navigated(sender As Object, e As NavigatedEventArgs) Handles Me.Navigated
           RefrescarDatosPantalla(True)
       End Sub

       ''' <summary>
       ''' Only the selected tab is refreshed; the other tabs refresh through
       ''' TabEvaluador_SelectedTabChanged when the user opens them. Both places must use the same
       ''' tab keys.
       ''' </summary>
       Protected Overridable Sub RefrescarDatosPantalla(Optional ByVal Navigated As Boolean = False)
           Dim strIDPestaña As String

           If Navigated Then
               ' The label goes back to its prefix with no amount until the structure is painted
               ' again.
               lblCosteEstructura.Text = "  PRECIO TOTAL = "
               Me.treeEstructura.Nodes.Clear()


               Me.GridCaracteristicasEstructura.DataSource = Nothing
               Me.GridRutas.DataSource = Nothing
               Me.GridEvaluacion.DataSource = Nothing
           End If

           strIDPestaña = Me.TabEvaluador.SelectedTab.Key

           Select Case strIDPestaña
               Case "Caracteristicas"
                   FiltrarGridCaracteristicas()
               Case "Condiciones"
                   FiltrarGridCondiciones()
               Case "Acciones"
                   FiltrarGridAcciones()
               Case "EstructuraFinal"
                   PintarEstructuraFinal()

           End Select
           ' Locking runs last so grid edit permissions and commands match the Estado of the row
           ' just shown.
           Me.BloquearInformacion()
       End Sub

#End Region

#Region "Bloquear controles"

       ''' <summary>
       ''' Does nothing when there is no current row or Estado is empty. The editable flags set by
       ''' an earlier record then stay in place.
       ''' </summary>
       Private Sub BloquearInformacion()
           If Not CurrentRow Is Nothing AndAlso Length(CurrentRow("Estado")) > 0 Then
               ' The second argument is True exactly when the evaluator is Calculado; the controls
               ' after it are passed along with the header panel.
               CommonMembers.BloquearInformacion(pnlCabecera, (CurrentRow("Estado") = Business.BusinessEnum.EnumEstadoEvaluador.Calculado), txtIdArticuloConfigurado,
                   ntbContRadical, txtIDArticuloAConfigurar, cbxEstado)

               ' The evaluator number control is enabled only while the form is in Read state, not
               ' while a record is being added or edited.
               Me.cttNEvaluador.Enabled = Me.RecordsState = Engine.UI.RecordsState.Read

               ' A Calculado evaluator makes all three grids read-only. Any other state turns
               ' editing back on, which matters because grid settings carry over from the
               ' previously shown record.
               If (CurrentRow("Estado") = Business.BusinessEnum.EnumEstadoEvaluador.Calculado) Then
                   Me.GridCaracteristicas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                   Me.GridCondiciones.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                   Me.GridAcciones.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
               Else
                   Me.GridCaracteristicas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                   Me.GridCondiciones.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                   Me.GridAcciones.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
               End If

               Me.BloquearAcciones()
           End If
       End Sub

       ''' <summary>
       ''' Command matrix by Estado. Vacio enables Caracteristicas, CondicionAccion and Execute.
       ''' Configurado also enables Guardar. Calculado enables only XML. An Estado outside these
       ''' three cases leaves every command as it was.
       ''' </summary>
       Private Sub BloquearAcciones()
           If Not CurrentRow Is Nothing AndAlso Length(CurrentRow("Estado")) > 0 Then
               Select Case CType(CurrentRow("Estado"), Business.BusinessEnum.EnumEstadoEvaluador)
                   Case Business.BusinessEnum.EnumEstadoEvaluador.Vacio
                       Me.UiCommandManager1.Commands.Item("Caracteristicas").Enabled = Janus.Windows.UI.InheritableBoolean.True
                       Me.UiCommandManager1.Commands.Item("CondicionAccion").Enabled = Janus.Windows.UI.InheritableBoolean.True
                       Me.UiCommandManager1.Commands.Item("Execute").Enabled = Janus.Windows.UI.InheritableBoolean.True
                       Me.UiCommandManager1.Commands.Item("Guardar").Enabled = Janus.Windows.UI.InheritableBoolean.False
                       Me.UiCommandManager1.Commands.Item("XML").Enabled = Janus.Windows.UI.InheritableBoolean.False
                   Case Business.BusinessEnum.EnumEstadoEvaluador.Configurado
                       Me.UiCommandManager1.Commands.Item("Caracteristicas").Enabled = Janus.Windows.UI.InheritableBoolean.True
                       Me.UiCommandManager1.Commands.Item("CondicionAccion").Enabled = Janus.Windows.UI.InheritableBoolean.True
                       Me.UiCommandManager1.Commands.Item("Execute").Enabled = Janus.Windows.UI.InheritableBoolean.True
                       Me.UiCommandManager1.Commands.Item("Guardar").Enabled = Janus.Windows.UI.InheritableBoolean.True
                       Me.UiCommandManager1.Commands.Item("XML").Enabled = Janus.Windows.UI.InheritableBoolean.False
                   Case Business.BusinessEnum.EnumEstadoEvaluador.Calculado
                       Me.UiCommandManager1.Commands.Item("Caracteristicas").Enabled = Janus.Windows.UI.InheritableBoolean.False
                       Me.UiCommandManager1.Commands.Item("CondicionAccion").Enabled = Janus.Windows.UI.InheritableBoolean.False
                       Me.UiCommandManager1.Commands.Item("Execute").Enabled = Janus.Windows.UI.InheritableBoolean.False
                       Me.UiCommandManager1.Commands.Item("Guardar").Enabled = Janus.Windows.UI.InheritableBoolean.False
                       Me.UiCommandManager1.Commands.Item("XML").Enabled = Janus.Windows.UI.InheritableBoolean.True
               End Select
           End If
       End Sub

#End Region

#Region "Control AdvIDArticuloConfigurable"

       ''' <summary>
       ''' The article search lists only articles whose Configurable flag is True.
       ''' </summary>
       Private Sub AdvIDArticuloConfigurable_SetPredefinedFilter(sender As Object, e As AdvSearchFilterEventArgs) Handles advIDArticuloConfigurable.SetPredefinedFilter
           e.Filter.Add(New BooleanFilterItem("Configurable", True))
       End Sub
#End Region

#Region "Control Estructura"

       ''' <summary>
       ''' Structure and route searches both list only entries for the article currently typed in
       ''' advIDArticuloConfigurable, so that article should be chosen first.
       ''' </summary>
       Private Sub AdvIDEstructura_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDEstructura.SetPredefinedFilter, AdvIDRuta.SetPredefinedFilter
           e.Filter.Add(New StringFilterItem("IDArticulo", advIDArticuloConfigurable.Text))

       End Sub

#End Region

#Region "Control de Pestañas de Evaluador"

       ''' <summary>
       ''' Uses the same dispatch as RefrescarDatosPantalla, but with the key of the page that has
       ''' just been selected.
       ''' </summary>
       Private Sub TabEvaluador_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabEvaluador.SelectedTabChanged
           Select Case e.Page.Key
               Case "Caracteristicas"
                   FiltrarGridCaracteristicas()
               Case "Condiciones"
                   FiltrarGridCondiciones()
               Case "Acciones"
                   FiltrarGridAcciones()
               Case "EstructuraFinal"
                   PintarEstructuraFinal()
           End Select
       End Sub

       ''' <summary>
       ''' Skipped when the form has no record state or the grid is missing. The DataSource must be
       ''' a DataTable, or DirectCast throws. The row filter is cleared and then replaced by the
       ''' composed ADO expression.
       ''' </summary>
       Private Sub FiltrarGridCaracteristicas()
           Dim flt As Filter
           If Not RecordsState = Engine.UI.RecordsState.None AndAlso Not IsNothing(Me.GridCaracteristicas) Then

               flt = New Filter()
               ' The Quitar item is added only when the box is checked, and its value is then
               ' always False. Checked shows rows with Quitar False and Visible True; unchecked
               ' shows every Visible row, removed ones included.
               If chkNoVerFilasQuitadas.Checked Then flt.Add(New BooleanFilterItem("Quitar", Not chkNoVerFilasQuitadas.Checked))
               flt.Add(New BooleanFilterItem("Visible", True))

               DirectCast(Me.GridCaracteristicas.DataSource, DataTable).DefaultView.RowFilter = Nothing
               DirectCast(Me.GridCaracteristicas.DataSource, DataTable).DefaultView.RowFilter = flt.Compose(New AdoFilterComposer)
           End If
       End Sub


       Private Sub chkNoVerFilasQuitadas_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNoVerFilasQuitadas.CheckedChanged
           Me.FiltrarGridCaracteristicas()
       End Sub
#End Region

#Region "Eventos de grid de Caracteristicas y Caracteristicas de estructura"

       ''' <summary>
       ''' Valor is locked on removed rows. Non-Funcional characteristics may be edited only when
       ''' Modificar is True. Funcional ones stay editable and first load their value list from
       ''' IDCaracteristica and TipoValor. Modificar itself may be edited only on rows that are not
       ''' removed and have an IDFormula.
       ''' </summary>
       Private Sub GridCaracteristicas_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridCaracteristicas.EditingCell
           With Me.GridCaracteristicas
               Select Case e.Column.Key
                   Case "Valor"
                       e.Cancel = CBool(.Value("Quitar"))

                       If Not e.Cancel Then
                           If .Value("TipoCaracteristica") <> BusinessEnum.enumTipoCaracteristica.Funcional Then
                               e.Cancel = Not (.Value("Modificar") = True)
                           Else
                               Cyrinex.Expertis.Application.ERP.Configurador.General.CargarValoresCaracteristica(GridCaracteristicas, "Valor", Me.GridCaracteristicas.Value("IDCaracteristica"), Me.GridCaracteristicas.Value("TipoValor"))
                           End If
                       End If
                   Case "Modificar"
                       e.Cancel = IIf(CBool(.Value("Quitar")) OrElse Length(.Value("IDFormula")) = 0, True, False)
               End Select
           End With
       End Sub

       ''' <summary>
       ''' The Quitar column has an empty case, so changing it triggers nothing here. The check on
       ''' Valor ignores case because of ToUpper. "FALSE" hides the row's dependent characteristics,
       ''' "TRUE" shows them, and any other value leaves them alone.
       ''' </summary>
       Private Sub GridCaracteristicas_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridCaracteristicas.CellUpdated
           With Me.GridCaracteristicas
               Select Case e.Column.Key
                   Case "Quitar"
                   Case "Valor"
                       If Length(.Value("Valor")) > 0 Then
                           If CStr(.Value("Valor")).ToUpper = "FALSE" Then
                               Me.TratarQuitar()
                           ElseIf CStr(.Value("Valor")).ToUpper = "TRUE" Then
                               Me.TratarQuitar(False)
                           End If
                       End If
               End Select
           End With
       End Sub

       ''' <summary>
       ''' Visible is Not blnQuitar, so the default call hides the children. The function returns
       ''' the same table it was given, which is then reassigned as the grid's DataSource.
       ''' </summary>
       Private Sub TratarQuitar(Optional blnQuitar As Boolean = True)
           Me.GridCaracteristicas.DataSource = Me.VisilidadCaracteristicas(Me.GridCaracteristicas.DataSource, Me.GridCaracteristicas.Value("IDCaracteristica"), Me.GridCaracteristicas.Value("Valor") & String.Empty, Me.GridCaracteristicas.Value("OrdenCaracteristica"), Not blnQuitar)
       End Sub

       ''' <summary>
       ''' Selects the rows whose IDCaracteristicaPadre equals the given parent and sets each one's
       ''' Visible flag, inverted when CaracteristicaPadreInversa is set. A child whose own Valor is
       ''' TRUE or FALSE recurses as a new parent with visibility CBool(Valor) And Visible. Hidden
       ''' rows get their ValorPredeterminado back.
       ''' </summary>
       Public Function VisilidadCaracteristicas(ByVal dtCaracteristicas As DataTable, ByVal IDCaracteristicaPadre As String, ByVal IDValor As String, _
                                                ByVal OrdenCaracteristicaPadre As Integer, ByVal Visible As Boolean) As DataTable
           Dim blnVisible As Boolean
           Dim fltVisible As New Filter
           fltVisible.Add(New StringFilterItem("IDCaracteristicaPadre", IDCaracteristicaPadre))
           For Each rowCaracteristica As DataRow In dtCaracteristicas.Select(fltVisible.Compose(New AdoFilterComposer))
               blnVisible = Visible
               ' Example: parent A is set to FALSE, so Visible is False. A plain child B becomes
               ' hidden and is reset to its default. An inverse child C becomes visible.
               If Nz(rowCaracteristica("CaracteristicaPadreInversa"), False) Then blnVisible = Not Visible
               rowCaracteristica("Visible") = blnVisible
               If Length(rowCaracteristica("IDCaracteristicaPadre")) > 0 AndAlso rowCaracteristica("IDCaracteristicaPadre") = IDCaracteristicaPadre Then
                   If Length(rowCaracteristica("Valor")) > 0 AndAlso (rowCaracteristica("Valor") = "TRUE" OrElse rowCaracteristica("Valor") = "FALSE") Then
                       OrdenCaracteristicaPadre = 1
                       ' Recursion happens before the reset below, so it uses the child's value
                       ' from before any reset. If B holds TRUE, its own children get True And
                       ' False, which is False, and are hidden too.
                       dtCaracteristicas = VisilidadCaracteristicas(dtCaracteristicas, rowCaracteristica("IDCaracteristica"), CBool(rowCaracteristica("Valor")), OrdenCaracteristicaPadre, CBool(rowCaracteristica("Valor")) And Visible)
                   End If
               End If

               If Not blnVisible Then rowCaracteristica("Valor") = rowCaracteristica("ValorPredeterminado")
           Next
           Return dtCaracteristicas
       End Function


       ''' <summary>
       ''' The Valor search is limited to values of the current row's characteristic for the
       ''' configurable article.
       ''' </summary>
       Private Sub GridCaracteristicas_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridCaracteristicas.AdvSearchSetPredefinedFilter
           Select Case e.Key
               Case "Valor"
                   e.Filter.Add(New StringFilterItem("IDCaracteristica", Me.GridCaracteristicas.Value("IDCaracteristica")))
                   e.Filter.Add(New StringFilterItem("IDArticulo", Me.advIDArticuloConfigurable.Text))
           End Select
       End Sub

       ''' <summary>
       ''' Both characteristic grids share this handler. With sender is late-bound, so
       ''' FormulaFormatStyle is looked up on whichever grid raised the event and must exist on
       ''' both. Funcional rows use that style.
       ''' </summary>
       Private Sub GridsCaracteristicas_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridCaracteristicas.FormattingRow, GridCaracteristicasEstructura.FormattingRow
           With sender
               If (e.Row.RowType = Janus.Windows.GridEX.RowType.Record) Then
                   Select Case CType(e.Row.Cells("TipoCaracteristica").Value, BusinessEnum.enumTipoCaracteristica)
                       Case BusinessEnum.enumTipoCaracteristica.Funcional
                           e.Row.RowStyle = .FormatStyles("FormulaFormatStyle")
                   End Select
               End If
           End With
       End Sub

       ''' <summary>
       ''' On right-click over a non-empty grid, "Ver Fórmula" is shown only when the current row
       ''' has an IDFormula.
       ''' </summary>
       Private Sub GridCaracteristicas_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GridCaracteristicas.MouseUp
           If e.Button = Windows.Forms.MouseButtons.Right Then
               If Not IsNothing(Me.GridCaracteristicas) AndAlso Me.GridCaracteristicas.RowCount > 0 Then
                   If Length(Me.GridCaracteristicas.Value("IDFormula")) > 0 Then
                       Me.GridCaracteristicas.UiCommandManager1.Commands.Item("Ver Fórmula").Visible = Janus.Windows.UI.InheritableBoolean.True
                   Else
                       Me.GridCaracteristicas.UiCommandManager1.Commands.Item("Ver Fórmula").Visible = Janus.Windows.UI.InheritableBoolean.False
                   End If
               End If
           End If
       End Sub

#End Region

#Region "Filtros de GridCondiciones"

       ''' <summary>
       ''' Nz turns a null Configurable into False, so the "Ver Artículo Configuración" command is
       ''' hidden for such rows.
       ''' </summary>
       Private Sub GridCondiciones_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GridCondiciones.MouseUp
           If e.Button = Windows.Forms.MouseButtons.Right Then
               If Not IsNothing(Me.GridCondiciones) AndAlso Me.GridCondiciones.RowCount > 0 Then
                   If Nz(Me.GridCondiciones.Value("Configurable"), False) Then
                       Me.GridCondiciones.UiCommandManager1.Commands.Item("Ver Artículo Configuración").Visible = Janus.Windows.UI.InheritableBoolean.True
                   Else
                       Me.GridCondiciones.UiCommandManager1.Commands.Item("Ver Artículo Configuración").Visible = Janus.Windows.UI.InheritableBoolean.False
                   End If
               End If
           End If
       End Sub


       Private Sub chkVerCondiciones_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkVerCondicionesEstructura.CheckedChanged, chkVerCondicionesRuta.CheckedChanged
           FiltrarGridCondiciones()
       End Sub

       ''' <summary>
       ''' The checked boxes are joined with OR. With both checked, rows of Tipo Estructura or Tipo
       ''' Ruta show. With none checked, NoRowsFilterItem empties the view instead of showing every
       ''' row. Nothing happens while the grid has no DataSource.
       ''' </summary>
       Private Sub FiltrarGridCondiciones()
           Dim flt As New Filter(FilterUnionOperator.Or)
           If Me.chkVerCondicionesEstructura.Checked Then flt.Add(New NumberFilterItem("Tipo", BusinessEnum.enumCondicionTipo.Estructura))
           If Me.chkVerCondicionesRuta.Checked Then flt.Add(New NumberFilterItem("Tipo", BusinessEnum.enumCondicionTipo.Ruta))
           If flt.Count = 0 Then flt.Add(New NoRowsFilterItem)
           If Not IsNothing(Me.GridCondiciones.DataSource) Then
               DirectCast(Me.GridCondiciones.DataSource, DataTable).DefaultView.RowFilter = Nothing
               DirectCast(Me.GridCondiciones.DataSource, DataTable).DefaultView.RowFilter = flt.Compose(New AdoFilterComposer)
           End If
       End Sub
#End Region

#Region "Filtros de GridAcciones"

       ''' <summary>
       ''' The article command is hidden first and shown again only for configurable rows. For "Ver
       ''' Fórmula", only a right-click on a cell counts. On Valor it shows only when TipoValor is
       ''' Formula; on FormulaCondicion it always shows. Other columns or areas keep its previous
       ''' visibility.
       ''' </summary>
       Private Sub GridAcciones_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GridAcciones.MouseUp
           Dim area As Janus.Windows.GridEX.GridArea
           Dim Col As Janus.Windows.GridEX.GridEXColumn
           Dim Columna As String

           If e.Button = MouseButtons.Right Then
               If Me.GridAcciones.RowCount > 0 Then
                   Me.GridAcciones.UiCommandManager1.Commands.Item("Ver Artículo Configuración").Visible = Janus.Windows.UI.InheritableBoolean.False
                   If Nz(Me.GridAcciones.Value("Configurable"), False) Then
                       Me.GridAcciones.UiCommandManager1.Commands.Item("Ver Artículo Configuración").Visible = Janus.Windows.UI.InheritableBoolean.True
                   End If

                   area = GridAcciones.HitTest()
                   If area = Janus.Windows.GridEX.GridArea.Cell Then
                       Col = GridAcciones.ColumnFromPoint()
                       If Not Col Is Nothing Then
                           Columna = Col.Key
                           Select Case Columna
                               Case "Valor"
                                   Me.GridAcciones.UiCommandManager1.Commands.Item("Ver Fórmula").Visible = Janus.Windows.UI.InheritableBoolean.False
                                   If Me.GridAcciones.Value("TipoValor") = BusinessEnum.enumTipoValorAccion.Formula Then
                                       Me.GridAcciones.UiCommandManager1.Commands.Item("Ver Fórmula").Visible = Janus.Windows.UI.InheritableBoolean.True
                                   End If
                               Case "FormulaCondicion"
                                   Me.GridAcciones.UiCommandManager1.Commands.Item("Ver Fórmula").Visible = Janus.Windows.UI.InheritableBoolean.True
                           End Select
                       End If
                   End If
               End If
           End If
       End Sub


       Private Sub chkVerAcciones_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkVerAccionEstructura.CheckedChanged, chkVerAccionRuta.CheckedChanged
           FiltrarGridAcciones()
       End Sub

       ''' <summary>
       ''' Mirrors FiltrarGridCondiciones, using the action checkboxes against the same
       ''' enumCondicionTipo values, with NoRowsFilterItem when neither box is checked.
       ''' </summary>
       Private Sub FiltrarGridAcciones()
           Dim flt As New Filter(FilterUnionOperator.Or)

           If Me.chkVerAccionEstructura.Checked Then flt.Add(New NumberFilterItem("Tipo", BusinessEnum.enumCondicionTipo.Estructura))
           If Me.chkVerAccionRuta.Checked Then flt.Add(New NumberFilterItem("Tipo", BusinessEnum.enumCondicionTipo.Ruta))
           If flt.Count = 0 Then flt.Add(New NoRowsFilterItem)

           If Not IsNothing(Me.GridAcciones.DataSource) Then
               DirectCast(Me.GridAcciones.DataSource, DataTable).DefaultView.RowFilter = Nothing
               DirectCast(Me.GridAcciones.DataSource, DataTable).DefaultView.RowFilter = flt.Compose(New AdoFilterComposer)
           End If
       End Sub

#End Region

#End Region

   End Class
