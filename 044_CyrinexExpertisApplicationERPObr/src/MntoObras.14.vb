' Option Compare Text makes string comparisons case-insensitive, including the Select Case matches
' on tab keys below. The rest of this part of the works form does three jobs. It draws expense,
' miscellaneous and measurement rows as nodes in the TvwObraCompleta tree. It reacts to clicks on
' the work, forecast and control tabs by refiltering the grid behind the selected tab and
' recomputing its totals. It also locks or unlocks the work record and builds the row filter for
' GridTrabajos. Several methods share the current work row drTrabajos, the works table dtTrabajos,
' CurrentRow and the flag mblnAplicarMultinivel.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Business.SEPA
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports Cyrinex.Expertis.Engine.Reporting
Imports Cyrinex.Expertis.Engine.UI.Winforms
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Application.ERP.GlobalActionsOffice
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Business.Negocio
Imports Janus.Windows.UI.Tab
Imports Janus.Windows.ButtonBar

Partial Public Class MntoObras
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Pintar Gastos/Varios/Mediciones "

    ''' <summary>
    ''' Does nothing for a Nothing or empty array. Otherwise it adds a translated "GASTOS" group
    ''' node under oNode and one child per row beneath that group. The group is added to oNode
    ''' directly, so callers must pass a parent node whenever there are rows. Image index 5 marks
    ''' both the group and its items.
    ''' </summary>
    Protected Overridable Sub PintarGastos(ByVal dtGastos() As DataRow, Optional ByVal oNode As TreeNode = Nothing)
        If Not (dtGastos Is Nothing OrElse dtGastos.Length <= 0) Then
            oNode = oNode.Nodes.Add(Traslate("GASTOS"))
            oNode.ImageIndex = 5
            oNode.SelectedImageIndex = 5

            Dim drItem As DataRow
            Dim strText As String

            For Each drItem In dtGastos
                ' With IDGasto "G1", DescGasto "Pintura" and ImpPrevGastoVentaA 1234.5, this gives
                ' "Gasto: G1 - Pintura Importe: 1,234.50" under a culture that groups digits with
                ' commas.
                strText = "Gasto: " & drItem("IDGasto") & " - " & drItem("DescGasto") & String.Empty _
                                    & " Importe: " & Format(drItem("ImpPrevGastoVentaA"), "#,##0.00")
                ' AplicarQ must hold a value CBool can convert. When it is true, the suffix flags
                ' that the quantity is applied.
                If CBool(drItem("AplicarQ")) Then strText = strText + "  Aplicar cantidad"
                Me.PintarNodoGastos(strText, oNode)
            Next
            ' Clearing the parameter only drops the local reference; the nodes already added stay
            ' in the tree.
            oNode = Nothing
        End If
    End Sub

    ''' <summary>
    ''' With no parent the text becomes a root node of the tree; otherwise it becomes a child of
    ''' oNode. It uses image 5, the same as the "GASTOS" group.
    ''' </summary>
    Protected Overridable Sub PintarNodoGastos(ByVal strText As String, Optional ByVal oNode As TreeNode = Nothing)
        If oNode Is Nothing Then
            oNode = Me.TvwObraCompleta.Nodes.Add(strText)
        Else
            oNode = oNode.Nodes.Add(strText)
        End If
        oNode.ImageIndex = 5
        oNode.SelectedImageIndex = 5
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' Same flow as PintarGastos for the miscellaneous rows, with a translated "VARIOS" group and
    ''' image index 6. oNode must again be non-null when rows exist.
    ''' </summary>
    Protected Overridable Sub PintarVarios(ByVal dtVarios() As DataRow, Optional ByVal oNode As TreeNode = Nothing)
        If Not (dtVarios Is Nothing OrElse dtVarios.Length <= 0) Then
            oNode = oNode.Nodes.Add(Traslate("VARIOS"))
            oNode.ImageIndex = 6
            oNode.SelectedImageIndex = 6

            Dim drItem As DataRow
            Dim strText As String

            For Each drItem In dtVarios
                ' Built like the expense text but from IDVarios, DescVarios and
                ' ImpPrevVariosVentaA, with the amount formatted to two decimals.
                strText = "Varios: " & drItem("IDVarios") & " - " & drItem("DescVarios") & String.Empty _
                                    & " Importe: " & Format(drItem("ImpPrevVariosVentaA"), "#,##0.00")
                If CBool(drItem("AplicarQ")) Then strText = strText + "  Aplicar cantidad"
                Me.PintarNodoVarios(strText, oNode)
            Next
            oNode = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Root node when no parent is given, otherwise a child of oNode, with image 6 to match the
    ''' "VARIOS" group.
    ''' </summary>
    Protected Overridable Sub PintarNodoVarios(ByVal strText As String, Optional ByVal oNode As TreeNode = Nothing)
        If oNode Is Nothing Then
            oNode = Me.TvwObraCompleta.Nodes.Add(strText)
        Else
            oNode = oNode.Nodes.Add(strText)
        End If
        oNode.ImageIndex = 6
        oNode.SelectedImageIndex = 6
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' Adds a translated "MEDICIONES" group (image 7) under oNode and one child per measurement
    ''' row. Nothing is added for an empty or Nothing array.
    ''' </summary>
    Protected Overridable Sub PintarMediciones(ByVal dtMedicion() As DataRow, Optional ByVal oNode As TreeNode = Nothing)
        If Not (dtMedicion Is Nothing OrElse dtMedicion.Length <= 0) Then
            oNode = oNode.Nodes.Add(Traslate("MEDICIONES"))
            oNode.ImageIndex = 7
            oNode.SelectedImageIndex = 7

            Dim drItem As DataRow
            For Each drItem In dtMedicion
                ' Nz turns null quantity and dimension fields into 0, so every numeric part of the
                ' node text always shows a number.
                Me.PintarNodoMediciones(drItem("DescMedicion") & String.Empty, _
                                        Nz(drItem("QPI"), 0), _
                                        Nz(drItem("Largo"), 0), _
                                        Nz(drItem("Ancho"), 0), _
                                        Nz(drItem("Alto"), 0), _
                                        Nz(drItem("Total"), 0), _
                                        oNode)
            Next
            oNode = Nothing
        End If
    End Sub

    Protected Overridable Sub PintarNodoMediciones(ByVal strDescMedicion As String, _
                                                   ByVal dblQPI As Double, _
                                                   ByVal dblLargo As Double, _
                                                   ByVal dblAncho As Double, _
                                                   ByVal dblAlto As Double, _
                                                   ByVal dblTotal As Double, _
                                                   Optional ByVal oNode As TreeNode = Nothing)
        ' The total is printed as passed in and is not recomputed from the dimensions. For
        ' example, "Muro" with 2, 3.5, 0, 2.5 and 17.5 gives "Descripción: Muro PI: 2 LARGO: 3.5
        ' ANCHO: 0 ALTO: 2.5 TOTAL: 17.5", with the doubles converted using the current culture.
        Dim strText As String = "Descripción: " & strDescMedicion & " PI: " & dblQPI & " LARGO: " & _
                                dblLargo & " ANCHO: " & dblAncho & " ALTO: " & dblAlto & " TOTAL: " & dblTotal
        If oNode Is Nothing Then
            oNode = Me.TvwObraCompleta.Nodes.Add(strText)
        Else
            oNode = oNode.Nodes.Add(strText)
        End If
        oNode.ImageIndex = 7
        oNode.SelectedImageIndex = 7
        oNode = Nothing
    End Sub

#End Region

#Region " TabTrabajos "

    ''' <summary>
    ''' Picks the refresh work from the key of the selected tab. On "Trabajos" exactly one view is
    ''' drawn, chosen by the checked radio button; if none of the four is checked, nothing is
    ''' redrawn. "Previstos" and "Control" forward to their own nested tab handlers, so the inner
    ''' page that is visible gets refreshed.
    ''' </summary>
    Protected Overridable Sub TabTrabajos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabTrabajos.Click
        'Para que todos los controles se hagan el click en el tab para que sea visible

        Select Case CType(Me.TabTrabajos, UITab).SelectedTab.Key
            Case "Trabajos"
                If rbtVerGrid.Checked Then
                    'Formato lista para el trabajo
                    Me.VerFormatoGrid()
                ElseIf rbtVerFicha.Checked Then
                    'Formato ficha para el trabajo
                    Me.VerFormatoFicha()
                ElseIf rbtVerProyectoCompleto.Checked Then
                    'Formato para ver el proyecto completo del trabajo
                    Me.VerFormatoTrabajoCompleto()
                ElseIf RdTimeObras.Checked Then
                    'Formato para ver el plan de obra
                    Me.VerFormatoTimeObras()
                End If
            Case "Previstos"
                Me.TabPrevistos_Click(Me.TabPrevistos, e)
            Case "Control"
                Me.TabControl_Click(Me.TabControl, e)
            Case "Hitos"
                ' On milestones the grid is filtered first, so the totals and the currency display
                ' that follow work on the rows now visible.
                Me.FiltrarGrid(Me.rbtHitosTrabajo.Checked, Me.GridVencimientos, False)
                Me.TotalesHitos(Me.GridVencimientos, e)
                Me.rbtMonedaCliente_CheckedChanged(Me.GridVencimientos, e)
                ' Rows can be added only when the current obra has a client; otherwise adding is
                ' turned off.
                Me.GridVencimientos.AllowAddNew = IIf(Length(Me.CurrentRow("IDCliente")) = 0, Janus.Windows.UI.InheritableBoolean.False, Janus.Windows.UI.InheritableBoolean.True)
                ' Editing follows the add permission, so milestones are fully read-only without a
                ' client.
                Me.GridVencimientos.AllowEdit = Me.GridVencimientos.AllowAddNew
            Case "Tareas"
                Me.FiltrarGrid(Me.rbtTareasTrabajo.Checked, Me.GridTareas, False)
            Case "Oficios"
                Me.FiltrarGrid(Me.rbtOperariosTrabajo.Checked, Me.GridOperariosTrabajo, Me.ndTrabajoOperario.Data, False, False)
            Case "Avance"
                Me.FiltrarGrid(True, Me.GridAvanceTrabajo, Me.ndAvance.Data, False, True)
        End Select
    End Sub

    'Formato para el TabControl de trabajos para el modo formato detalle
    Protected Overridable Sub VerFormatoGrid()
        'Este metodo filtra el grid con los registros que corresponden al trabajo actual y solo
        Me.BloquearGridTrabajo()
        ' Locking runs before filtering and totals run last, so the totals cover the freshly
        ' filtered rows.
        Me.FiltrarGridTrabajos()
        Me.TotalTrabajos()
    End Sub

    'Formato para el TabControl de trabajos cuando se elige el modo formato
    Protected Overridable Sub VerFormatoFicha()
        'Cargamos los combos segun el valor del LineaTipo
        Me.cbxTipoLinea_ValueChanged(cbxTipoLinea, New System.EventArgs)
        Me.cbxTipoFacturacion_ValueChanged(cbxTipoFacturacion, New System.EventArgs) 'Para que se refresque
        Me.BloquearFichaTrabajo()
    End Sub

    'Formato para el TabControl de trabajos cuando se elige el modo Estructura Completa del Proyecto
    Protected Overridable Sub VerFormatoTrabajoCompleto()
        ' Stays False when the tree is empty, so an empty tree is always rebuilt without asking.
        ' Answering No keeps the existing tree as it is.
        Dim blnComprobarRefrescoTree As Boolean = False
        If Me.TvwObraCompleta.Nodes.Count > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea refrescar el árbol de la estructura completa del trabajo?", _
                                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                blnComprobarRefrescoTree = True
            End If
        End If

        If Not blnComprobarRefrescoTree Then
            Me.VerDatosTrabajoCompleto()
        End If
    End Sub
#End Region

#Region " TabPrevistos "

    ''' <summary>
    ''' The totals frame is hidden only on the measurements page. Every other page filters its grid
    ''' by level or multilevel with its node data, then recomputes that grid's totals.
    ''' </summary>
    Protected Overridable Sub TabPrevistos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPrevistos.Click
        'Para que todos los controles se hagan el click en el tab para que sea visible
        Me.FraTotalesPrev.Visible = Not (CType(Me.TabPrevistos, UITab).SelectedTab.Key = "Mediciones")
        Select Case CType(Me.TabPrevistos, UITab).SelectedTab.Key
            Case "MaterialesPrev"
                ' The checked state of the level and multilevel radio buttons is passed through,
                ' so switching pages keeps the same filtering mode.
                Me.FiltrarGrid(Me.rbtPorNivelPrev.Checked, Me.GridMaterialPrev, _
                               Me.ndMateriales.Data, Me.rbtPorMultinivelPrev.Checked, False)
                Me.TotalesMaterialPrevisto(Me.GridMaterialPrev, New System.EventArgs)
            Case "ModPrev"
                Me.FiltrarGrid(Me.rbtPorNivelPrev.Checked, Me.GridMODPrev, Me.ndMOD.Data, _
                               Me.rbtPorMultinivelPrev.Checked, False)
                Me.TotalesModPrevisto(Me.GridMODPrev, New System.EventArgs)
            Case "CentrosPrev"
                Me.FiltrarGrid(Me.rbtPorNivelPrev.Checked, Me.GridCentrosPrev, Me.ndCentros.Data, _
                               Me.rbtPorMultinivelPrev.Checked, False)
                Me.TotalesCentrosPrevisto(Me.GridCentrosPrev, New System.EventArgs)
            Case "GastosPrev"
                Me.FiltrarGrid(Me.rbtPorNivelPrev.Checked, Me.GridGastosPrev, Me.ndGastos.Data, _
                               Me.rbtPorMultinivelPrev.Checked, False)
                Me.TotalesGastosPrevisto(Me.GridGastosPrev, New System.EventArgs)
            Case "VariosPrev"
                Me.FiltrarGrid(Me.rbtPorNivelPrev.Checked, Me.GridVariosPrev, Me.ndVarios.Data, _
                               Me.rbtPorMultinivelPrev.Checked, False)
                Me.TotalesVariosPrevisto(Me.GridVariosPrev, New System.EventArgs)
            Case "Mediciones"
                Me.FiltrarGrid(Me.rbtPorNivelPrev.Checked, Me.GridMediciones, Me.ndMediciones.Data, _
                               Me.rbtPorMultinivelPrev.Checked, False)
                Me.TotalesMediciones(Me.GridMediciones, New System.EventArgs)
        End Select
    End Sub

    'Funcionalidad para el Click de los tabs del control general
    Protected Overridable Sub TabControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl.Click
        'Para que todos los controles se hagan el click en el tab para que sea visible
        Me.FraTotalesReal.Visible = Not (CType(Me.TabControl, UITab).SelectedTab.Key = "MedicionesCertificacion")
        ' The control pages use the FiltrarGrid overload without node data. Each one recomputes
        ' its totals straight after filtering.
        Select Case CType(Me.TabControl, UITab).SelectedTab.Key
            Case "MaterialesControl"
                Me.FiltrarGrid(Me.rbtNivelControl.Checked, Me.GridMaterialControl, _
                               Me.rbtMultinivelControl.Checked)
                Me.TotalesMaterialControl(Me.GridMaterialControl, New System.EventArgs)
            Case "ModControl"
                Me.FiltrarGrid(Me.rbtNivelControl.Checked, Me.GridMODControl, Me.rbtMultinivelControl.Checked)
                Me.TotalesMODControl(Me.GridMODControl, New System.EventArgs)
            Case "CentrosControl"
                Me.FiltrarGrid(Me.rbtNivelControl.Checked, Me.GridCentroControl, Me.rbtMultinivelControl.Checked)
                Me.TotalesCentrosControl(Me.GridCentroControl, New System.EventArgs)
            Case "GastosControl"
                Me.FiltrarGrid(Me.rbtNivelControl.Checked, Me.GridGastosControl, Me.rbtMultinivelControl.Checked)
                Me.TotalesGastosControl(Me.GridGastosControl, New System.EventArgs)
            Case "VariosControl"
                Me.FiltrarGrid(Me.rbtNivelControl.Checked, Me.GridVariosControl, Me.rbtMultinivelControl.Checked)
                Me.TotalesVariosControl(Me.GridVariosControl, New System.EventArgs)
            Case "MedicionesCertificacion"
                ' The certification type can be chosen only while the certification grid has no
                ' rows; once certifications exist the combo is locked.
                If Me.GridCertificacion.RowCount = 0 Then
                    Me.cbxTipoCertificacion.Enabled = True
                Else
                    Me.cbxTipoCertificacion.Enabled = False
                End If

                Me.FiltrarGridCertificaciones()
        End Select
    End Sub

    ''' <summary>
    ''' New rows in GridAux default to the current work's ID and code only when blnPorTrabajo is set
    ''' and the current work is a normal work line (a null TipoLinea counts as 0). In every other
    ''' case both defaults are cleared to DBNull. The grid must have both columns.
    ''' </summary>
    Protected Overridable Sub ChangeDefaultViewGrid(ByVal blnPorTrabajo As Boolean, ByVal GridAux As Cyrinex.Expertis.Engine.UI.Grid)
        If blnPorTrabajo AndAlso (Not IsNothing(Me.drTrabajos) AndAlso Nz(Me.drTrabajos("TipoLinea"), 0) = BusinessEnum.enumTipoLineaTrabajo.TrabajoNormal) Then
            'Metemos el id del trabajo actual por defecto al grid
            If Length(Me.drTrabajos("IDTrabajo")) > 0 Then GridAux.Columns("IDTrabajo").DefaultValue = Me.drTrabajos("IDTrabajo")
            ' If IDTrabajo or CodTrabajo is empty, that column keeps whatever default it had
            ' before; it is not reset.
            If Length(Me.drTrabajos("CodTrabajo")) > 0 Then GridAux.Columns("CodTrabajo").DefaultValue = Me.drTrabajos("CodTrabajo")
        Else
            'Quitamos el id del trabajo actual por defecto al grid
            GridAux.Columns("IDTrabajo").DefaultValue = DBNull.Value
            GridAux.Columns("CodTrabajo").DefaultValue = DBNull.Value
        End If
    End Sub

#End Region

#Region " Funcionalidad del entorno para el Trabajo "

    'Bloqueamos ciertas partes del formulario para que no se pueda actualizar en la ficha de un trabajo
    'solo ver, estas son, los combos y los Grid es decir todos los componentes heredados de GridBase y TabPage
    Protected Overridable Sub BloquearFichaTrabajo()
        ' Only applies in the card view. In the grid view this method leaves the controls
        ' untouched.
        If Me.rbtVerFicha.Checked Then
            'Si esta cerrado entonces se bloquean excepto si es el administrador que los desbloquean los botones rbtDesbloquear y rbtCerrarTareas
            Dim blnEstadoCerrado As Boolean = CBool(Me.cbxEstado.Value = BusinessEnum.enumocEstado.ocEstadoCerrada)
            With Me.TabPageTrabajos
                ' Hands the work tab page, the closed flag and the listed totals fields, tree
                ' buttons and view and filter radio buttons to the shared helper, which applies
                ' the locking.
                Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers.BloquearInformacion(Me.TabPageTrabajos, blnEstadoCerrado, Me.txtQReal, Me.txtPrevistoTrabajo, Me.txtPrevistoVentaTrabajo, Me.txtRealTrabajo, Me.txtFacturadoTrabajo, Me.rbtMaximizarTree, Me.rbtMinimizarTree, Me.cbxEstadoDistintoDE, Me.rbtVerFicha, Me.rbtVerGrid, Me.rbtPorTrabajosObra, Me.rbtPorNivelTrabajos, Me.rbtPorMultinivelTrabajos, Me.rbtPrevObra, Me.rbtPorNivelPrev, Me.rbtPorMultinivelPrev, Me.rbtControlObra, Me.rbtNivelControl, Me.rbtMultinivelControl, Me.rbtHitosObra, Me.rbtHitosTrabajo, Me.rbtTareasObra, Me.rbtTareasTrabajo, Me.rbtOperariosObra, Me.rbtOperariosTrabajo, Me.rbtMonedaCliente, Me.rbtMonedaA)

                'Para el check de No Acumular
                If Not blnEstadoCerrado Then chkNoAcumular_CheckedChanged(Me.chkNoAcumular, New System.EventArgs)

                ' The calculated progress is never editable here, whatever the state.
                Me.txtAvanceCalculado.Enabled = False

                'Para bloqueo del check de Facturable
                If Not Me.CurrentRow Is Nothing Then
                    ' Facturable can be changed only when the current obra has a client; with no
                    ' current row it stays disabled.
                    Me.chkFacturable.Enabled = Length(Me.CurrentRow.Item("IDCliente")) > 0
                Else
                    Me.chkFacturable.Enabled = False
                End If
            End With
        End If
    End Sub

    'Bloqueamos ciertas partes del formulario para que no se pueda actualizar en la tabla, estas son
    'el TabControl de las pestañas de los trabajos, en el caso de que sea por nivel y no este frozen 
    'o que el trabajo no este cerrado
    Protected Overridable Sub BloquearGridTrabajo()
        ' Adding works is refused if the obra has no work type or no client, if it is closed, or
        ' while the multilevel view is active. In all other cases adding is allowed.
        If Length(Me.AdvIDTipoObra.Value) = 0 OrElse _
            Length(Me.AdvIDCliente.Value) = 0 OrElse _
            (Me.cbxEstado.Value = BusinessEnum.enumocEstado.ocEstadoCerrada OrElse _
            (Me.rbtPorMultinivelTrabajos.Checked)) Then
            Me.GridTrabajos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Else
            Me.GridTrabajos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        End If
    End Sub

    'Funcionalidad para filtrar grids de la pestaña de trabajo
    Protected Overridable Sub FiltrarGridTrabajos()
        ' Does nothing while RecordsState is 0.
        If RecordsState <> 0 Then
            'Creamos un dataview del dataset del dataset y lo filtaremos
            Dim dvAux As New DataView(dtTrabajos)
            Dim flt As New Filter

            ' Every filter starts by limiting rows to the current obra. That part alone is applied
            ' when dtTrabajos is empty.
            flt.Add(New NumberFilterItem("IDObra", Me.CurrentRow("IDObra")))

            If Not (dtTrabajos Is Nothing OrElse dtTrabajos.Rows.Count <= 0) Then
                If Length(Me.cbxEstadoDistintoDE.Value) > 0 Then flt.Add("Estado", FilterOperator.NotEqual, Me.cbxEstadoDistintoDE.Value)

                ' Percentage lines stay hidden unless chkVerPorcentajes is ticked.
                If Not chkVerPorcentajes.Checked Then flt.Add(New NumberFilterItem("TipoLinea", FilterOperator.NotEqual, enumTipoLineaTrabajo.TrabajoPorcentaje))

                If Not IsNothing(drTrabajos) Then
                    ' The by-level view shows only the direct children of the current work.
                    If Me.rbtPorNivelTrabajos.Checked AndAlso Length(drTrabajos("IDTrabajo")) > 0 Then
                        flt.Add(New NumberFilterItem("IDTrabajoPadre", drTrabajos("IDTrabajo")))
                    ElseIf rbtPorMultinivelTrabajos.Checked Then
                        If mblnAplicarMultinivel Then
                            If Length(drTrabajos("Hijos")) > 0 Then
                                ' Hijos holds a comma-separated ID list, so "12,15,20" becomes a
                                ' numeric IN filter on those three IDs.
                                flt.Add(New InListFilterItem("IDTrabajo", Split(drTrabajos("Hijos"), ","), FilterType.Numeric))
                            Else
                                ' A work with no children gives an empty grid instead of an
                                ' unfiltered one.
                                flt.Add(New NoRowsFilterItem)
                            End If
                        Else
                            'Si todavia no se ha aplicado el multinivel metemos el primero para que no añada todos los trabajos
                            'a los que no tenemos la vista multinivel
                            If Length(drTrabajos("IDTrabajo")) > 0 Then flt.Add(New NumberFilterItem("IDTrabajo", FilterOperator.NotEqual, drTrabajos("IDTrabajo")))
                            ' Before the multilevel view has been applied, rows other than the
                            ' current work are matched on its type, subtype and sub-subtype. Each
                            ' criterion is added only when the current work has a value for it.
                            If Length(drTrabajos("IDTipoTrabajo")) > 0 Then flt.Add(New StringFilterItem("IDTipoTrabajo", drTrabajos("IDTipoTrabajo")))
                            If Length(drTrabajos("IDSubTipoTrabajo")) > 0 Then flt.Add(New StringFilterItem("IDSubTipoTrabajo", drTrabajos("IDSubTipoTrabajo")))
                            If Length(drTrabajos("SubSubTipoTrabajo")) > 0 Then flt.Add(New StringFilterItem("SubSubTipoTrabajo", drTrabajos("SubSubTipoTrabajo")))
                        End If
                    End If
                End If

                ' The collected items are composed into an ADO.NET RowFilter expression for the
                ' DataView.
                dvAux.RowFilter = flt.Compose(New AdoFilterComposer)
                ' Sorting by Secuencia and then CodTrabajo fixes the display order whatever the
                ' table order is.
                dvAux.Sort = "Secuencia, CodTrabajo"
                Me.GridTrabajos.DataSource = dvAux
                If Not Me.drTrabajos Is Nothing Then
                    ' Reselects the current work if it survived the filter. If it was filtered
                    ' out, the grid position is left as it is.
                    Dim grFila As GridEXRow = Me.GridTrabajos.GetRow(Me.drTrabajos)
                    If Not grFila Is Nothing Then Me.GridTrabajos.Row = grFila.Position
                End If

            Else
                dvAux.RowFilter = flt.Compose(New AdoFilterComposer)
                Me.GridTrabajos.DataSource = dvAux
            End If
            ' In the by-level view the grid's GotFocus handler is run by hand after rebinding.
            If Me.rbtPorNivelTrabajos.Checked Then
                Me.GridTrabajos_GotFocus(Me.GridTrabajos, New System.EventArgs)
            End If
        End If
    End Sub

#End Region

End Class
