' Handles the materials grid of a budget form and one group of radio buttons for the labour view.
' When the grid gets focus, it fills default values for new rows from the current budget and, in
' the per-level view, from the selected work row. Adding and saving rows require a work code, and
' editing is limited by the budget state and by whether the row is an increment row. Choosing a
' configurable material saves the row's original values in fields, opens the EVALUADOR form, and
' re-applies business rules and commits the row only when that form is disposed. Option Compare
' Text makes every string comparison here, including column-key checks, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoObraPresup
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Eventos Grid Materiales"

    ''' <summary>
    ''' Runs on every focus change, so the defaults always follow the budget row and work row that
    ''' are current at that moment. They apply to rows created afterwards in the new-row line.
    ''' </summary>
    Protected Overridable Sub GridMateriales_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMateriales.GotFocus

        With GridMateriales
            .Columns("IDPresup").DefaultValue = CurrentRow("IDPresup")
            .Columns("QUnidad").DefaultValue = 0
            .Columns("QPresup").DefaultValue = 0
            .Columns("PrecioPresupMatA").DefaultValue = 0
            .Columns("PrecioVentaA").DefaultValue = 0
            .Columns("ImpPresupMatA").DefaultValue = 0
            .Columns("ImpPresupMatVentaA").DefaultValue = 0
            .Columns("Dto1").DefaultValue = 0
            .Columns("Dto2").DefaultValue = 0
            .Columns("Dto3").DefaultValue = 0
            .Columns("DtoVenta1").DefaultValue = 0
            .Columns("DtoVenta2").DefaultValue = 0
            .Columns("DtoVenta3").DefaultValue = 0
            .Columns("UdValoracion").DefaultValue = 1
            .Columns("Manual").DefaultValue = False

            ' A null TipoLinea is treated as 0 by Nz. A work link is pre-filled only when the
            ' per-level materials view is checked, a work row is selected, and that row is a
            ' Trabajo or Obsoleto line. In every other case the three link defaults are set to
            ' DBNull.
            If (Me.rbtPorNivelMat.Checked AndAlso Not Me.drTrabajos Is Nothing) _
                AndAlso (Nz(drTrabajos("TipoLinea"), 0) = enumTipoLineaTrabajo.Trabajo _
                    Or Nz(drTrabajos("TipoLinea"), 0) = enumTipoLineaTrabajo.Obsoleto) Then

                'inserto datos al padre
                If (Length(drTrabajos("IDTrabajoPresup")) > 0) Then _
                    .Columns("IDTrabajoPresup").DefaultValue = drTrabajos("IDTrabajoPresup")
                If (Length(drTrabajos("CodTrabajo")) > 0) Then _
                    .Columns("CodTrabajo").DefaultValue = drTrabajos("CodTrabajo")
                If (Length(drTrabajos("QPresup")) > 0) Then _
                    .Columns("QPresupTrabajo").DefaultValue = drTrabajos("QPresup")
            Else
                .Columns("IDTrabajoPresup").DefaultValue = System.DBNull.Value
                .Columns("CodTrabajo").DefaultValue = System.DBNull.Value
                .Columns("QPresupTrabajo").DefaultValue = System.DBNull.Value
            End If
            ' A default of 0 makes each new row an ordinary material rather than an increment row.
            .Columns("TipoIncremento").DefaultValue = 0
        End With

    End Sub

    ''' <summary>
    ''' The check runs only when the grid has rows. It cancels the save and warns the user when the
    ''' row's CodTrabajo has zero length.
    ''' </summary>
    Protected Overridable Sub GridMateriales_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridMateriales.UpdatingRecord
        If GridMateriales.RowCount > 0 Then
            If Length(GridMateriales.Value("CodTrabajo")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A row with an empty CodTrabajo is rejected. A row flagged as an increment is also checked by
    ''' ValidaADDIncrementos, and a True result from it cancels the add.
    ''' </summary>
    Protected Overridable Sub GridMateriales_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridMateriales.AddingRecord
        If Length(GridMateriales.Value("CodTrabajo")) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If CBool(Nz(GridMateriales.Value("TipoIncremento"), Nothing)) Then
                e.Cancel = ValidaADDIncrementos(GridMateriales)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cells are locked in three cases. Every cell is locked when the budget state is Validado or
    ''' Obsoleto. In increment rows only Secuencia and IDTrabajoIncremento stay editable. In
    ''' ordinary rows, TipoIncremento and CodTrabajo can be set only on the new-row line (Row = -1),
    ''' QPresup only when Manual is true, and MargenPresup only while all three sales discounts are
    ''' zero or null.
    ''' </summary>
    Protected Overridable Sub GridMateriales_EditingCell(ByVal sender As Object, _
        ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMateriales.EditingCell

        With GridMateriales
            If (Me.cbxEstado.Value <> enumopcEstado.Validado AndAlso Me.cbxEstado.Value <> enumopcEstado.Obsoleto) Then
                If (Nz(.Value("TipoIncremento"), Nothing) = enumSiNo.Si) Then
                    ' This uses And rather than AndAlso, so both comparisons are always evaluated.
                    ' That is harmless here because both are plain string tests.
                    If (e.Column.Key <> "Secuencia" And e.Column.Key <> "IDTrabajoIncremento") Then
                        e.Cancel = True
                        'Evita que salga el botón de abrir un concepto del catálogo.
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    End If
                Else
                    Select Case e.Column.Key
                        Case "TipoIncremento"
                            If .Row <> -1 Then
                                e.Cancel = True
                            End If
                        Case "CodTrabajo"
                            If .Row <> -1 Then
                                e.Cancel = True
                                'Evita que salga el botón de abrir un concepto del catálogo.
                                .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                            Else
                                ' ButtonStyle is a column-wide setting, so it is set back here for
                                ' the new-row line after other rows switched it to NoButton.
                                .Columns("CodTrabajo").ButtonStyle = CType(3, Janus.Windows.GridEX.ButtonStyle)
                            End If
                        Case "QPresup"
                            If Not .Value("Manual") Then
                                e.Cancel = True
                            End If
                        Case "MargenPresup"
                            If Nz(.Value("DtoVenta1"), 0) > 0 OrElse _
                                    Nz(.Value("DtoVenta2"), 0) > 0 OrElse _
                                        Nz(.Value("DtoVenta3"), 0) > 0 Then
                                e.Cancel = True
                            End If
                    End Select
                End If
            Else
                e.Cancel = True
                'Evita que salga el botón de abrir un concepto del catálogo.
                .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            End If
        End With
    End Sub

    ''' <summary>
    ''' The work search is limited to lines of the current budget whose TipoLinea is Trabajo or
    ''' Obsoleto. The two TipoLinea conditions form their own Or filter, which is added to e.Filter
    ''' as one nested group. The material search is limited to materials with Activo = True.
    ''' </summary>
    Protected Overridable Sub GridMateriales_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridMateriales.AdvSearchSetPredefinedFilter
        Dim rFilter As Filter
        With GridMateriales

            Select Case e.Key
                Case "CodTrabajo"
                    e.Filter.Add("IDPresup", FilterOperator.Equal, Me.CurrentRow!IdPresup)
                    rFilter = New Filter(FilterUnionOperator.Or)
                    rFilter.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.Trabajo)
                    rFilter.Add("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.Obsoleto)
                    e.Filter.Add(rFilter)

                Case "IDMaterial"
                    'Filtramos por materiales activos
                    e.Filter.Add(New BooleanFilterItem("Activo", FilterOperator.Equal, True))
            End Select
        End With
    End Sub

    Protected Overridable Sub GridMateriales_AdvSearchNotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchNotInListEventArgs) Handles GridMateriales.AdvSearchNotInList
        With GridMateriales
            Select Case e.Key
                Case "IDMaterial"
                    'Para que no salga el mensaje de que no exita en la lista
                    'de ditintos materiales.
                    e.Handled = True
                    e.Cancel = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' On a right-click over a non-empty grid, the context commands are adjusted for the current
    ''' row. "Open material" is shown only when the row has an IDMaterial. "Import structure" is
    ''' shown only when the row has no IDLineaMaterialPadre.
    ''' </summary>
    Protected Overridable Sub GridMateriales_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridMateriales.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Not IsNothing(GridMateriales) AndAlso GridMateriales.RowCount > 0 Then
                If Length(GridMateriales.Value("IDMaterial")) > 0 Then
                    GridMateriales.UiCommandManager1.Commands(Me.cnABRIRMATERIAL).Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    GridMateriales.UiCommandManager1.Commands(Me.cnABRIRMATERIAL).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
                If Length(GridMateriales.Value("IDLineaMaterialPadre")) = 0 Then
                    GridMateriales.UiCommandManager1.Commands(Me.cnIMPORTARESTRUCTURA).Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    GridMateriales.UiCommandManager1.Commands(Me.cnIMPORTARESTRUCTURA).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Totals are recomputed after every add, delete or update. Cost and sales amounts are summed
    ''' over the grid and passed to xRound with ObraPresupGeneral.mintRedondeoA.
    ''' </summary>
    Protected Overridable Sub TotalesMaterial(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                        GridMateriales.RecordAdded, _
                                        GridMateriales.RecordsDeleted, _
                                        GridMateriales.RecordUpdated
        With GridMateriales
            Me.txtTotalMaterial.Text = xRound(.GetTotal(.Columns("ImpPresupMatA"), Janus.Windows.GridEX.AggregateFunction.Sum), ObraPresupGeneral.mintRedondeoA)
            Me.txtTotalMaterialVenta.Text = xRound(.GetTotal(.Columns("ImpPresupMatVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum), ObraPresupGeneral.mintRedondeoA)
        End With
    End Sub

    ''' <summary>
    ''' Increment rows get their own format style and image 8 in IDTrabajoIncremento. The display
    ''' text of every other materials column that also exists in the grid table is cleared. Only
    ''' sequence, work, description, increment flag, increment id and sales amount stay visible.
    ''' </summary>
    Protected Overridable Sub GridMateriales_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridMateriales.FormattingRow
        With GridMateriales
            If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                If CBool(Nz(e.Row.Cells!TipoIncremento.Value, Nothing)) Then
                    e.Row.RowStyle = .FormatStyles("IncrementoFormatStyle")
                    e.Row.Cells("IDTrabajoIncremento").ImageIndex = 8

                    For Each drCol As DataColumn In Me.ndMateriales.Data.Columns
                        If drCol.ColumnName <> "Secuencia" _
                                    And drCol.ColumnName <> "CodTrabajo" _
                                        And drCol.ColumnName <> "DescMaterial" _
                                            And drCol.ColumnName <> "TipoIncremento" _
                                                And drCol.ColumnName <> "IDTrabajoIncremento" _
                                                    And drCol.ColumnName <> "ImpPresupMatVentaA" Then
                            ' ndMateriales.Data may contain columns that the grid table lacks.
                            ' This check skips those columns so that no missing cell is addressed.
                            If e.Row.Table.Columns.Contains(drCol.ColumnName) Then
                                e.Row.Cells(drCol.ColumnName).Text = String.Empty
                            End If
                        End If
                    Next
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Clicks are handled only in two hit-test areas, and then only on the IDTrabajoIncremento or
    ''' BotonCaracteristica column.
    ''' </summary>
    Protected Overridable Sub GridMateriales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMateriales.Click
        Dim btnTrabajos As Janus.Windows.GridEX.GridEXColumn
        With GridMateriales
            Select Case .HitTest
                Case CType(9, Janus.Windows.GridEX.GridArea), CType(13, Janus.Windows.GridEX.GridArea)
                    btnTrabajos = .ColumnFromPoint()
                    If Not IsNothing(btnTrabajos) Then
                        Select Case btnTrabajos.Key
                            Case "IDTrabajoIncremento"
                                ' AndAlso ensures TipoIncremento is read only for an existing row.
                                ' The increment search opens only for saved increment rows.
                                If Not CBool(.Row <> -1 AndAlso CBool(.Value("TipoIncremento"))) Then _
                                    Exit Sub
                                OpenSearchTipoIncremento()
                            Case "BotonCaracteristica"
                                BuscarArticuloCaracteristica()
                        End Select
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Works only on the new-row line. If the characteristics dialog returns OK, the previous
    ''' IDMaterial is kept, the chosen article is written to the row, and the material business
    ''' rules are invoked with the new value first and the old value third.
    ''' </summary>
    Protected Overridable Sub BuscarArticuloCaracteristica()
        With GridMateriales
            Dim dfrm As CIBusquedaCaracteristicas
            Dim strIDMaterial As String
            If .Row = -1 Then
                dfrm = New CIBusquedaCaracteristicas
                dfrm.AccAnadirArticulo = True

                If dfrm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    strIDMaterial = CStr(.GetValue("IDMaterial"))
                    .SetValue("IDMaterial", dfrm.IDArticulo)
                    .InvokeBusinessRules("IDMaterial", dfrm.IDArticulo, strIDMaterial)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' After IDMaterial changes and mblnAbrirEvaluador is set, the user is asked whether to
    ''' configure the material. On Yes, the row, work, material and quantity are saved in fields.
    ''' UpdateOnLeave is turned off so that leaving the row does not commit it while the evaluator
    ''' is open, and FrmActionDisposed resumes the work later. The flag is cleared whatever the user
    ''' answers.
    ''' </summary>
    Protected Overridable Sub GridMateriales_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridMateriales.CellUpdated
        Dim frm As Object
        Select Case e.Column.Key
            Case GridMateriales.Columns("IDMaterial").Key
                If (Me.mblnAbrirEvaluador) Then
                    If (ExpertisApp.GenerateMessage("Este Material es configurable. ¿Desea realizar su configuración.?", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                        'Guardamos el valor original del articulo por si diera error alguna validación
                        Me.mintRow = GridMateriales.Row
                        ' -1 marks "no work"; FrmActionDisposed skips reapplying the work rules
                        ' when it sees this value.
                        Me.mOriginalIDTrabajoPresup = Nz(GridMateriales.Value("IDTrabajoPresup"), -1)
                        ' Appending String.Empty makes the stored value a string even when the
                        ' cell is null.
                        Me.mOriginalCodTrabajo = GridMateriales.Value("CodTrabajo") & String.Empty
                        Me.mOriginalValueArticulo = GridMateriales.Value("IDMaterial") & String.Empty
                        Me.mOriginalValueQPresup = Nz(GridMateriales.Value("QPresup"), 0)
                        Me.mIDArticuloConfig = GridMateriales.Value("IDMaterial") & String.Empty
                        GridMateriales.UpdateOnLeave = False

                        'Instanciamos EVALUADOR
                        Dim ht As New Hashtable
                        ht("IDArticulo") = GridMateriales.Value("IDMaterial") & String.Empty
                        frm = ExpertisApp.OpenForm("EVALUADOR", , ht)
                        AddHandler CType(frm, Form).Disposed, AddressOf FrmActionDisposed
                    End If
                    Me.mblnAbrirEvaluador = False
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs once, because the handler removes itself, and it reads IDArticuloConfigurado from the
    ''' form by late binding. Example: if the original material is X and the evaluator returns Y,
    ''' the IDMaterial rules run with Y as the new value and X as the old one. If no id comes back,
    ''' mIDArticuloConfig still holds X.
    ''' </summary>
    Protected Overridable Sub FrmActionDisposed(ByVal sender As Object, ByVal e As System.EventArgs)
        RemoveHandler CType(sender, Form).Disposed, AddressOf FrmActionDisposed
        Dim blnError As Boolean
        If Length(sender.IDArticuloConfigurado) > 0 Then
            Me.mIDArticuloConfig = sender.IDArticuloConfigurado
        End If
        ' Business rules act on the current row, so the row saved before the evaluator opened is
        ' selected again first.
        GridMateriales.Row = Me.mintRow

        If CDbl(Me.mOriginalIDTrabajoPresup) <> -1 Then
            Me.GridMateriales.InvokeBusinessRules("IDTrabajoPresup", Me.mOriginalIDTrabajoPresup, Me.GridMateriales.Value("IDTrabajoPresup"))
            Me.GridMateriales.InvokeBusinessRules("CodTrabajo", Me.mOriginalCodTrabajo, Me.GridMateriales.Value("CodTrabajo"))
        End If

        Me.GridMateriales.InvokeBusinessRules("IDMaterial", Me.mIDArticuloConfig, Me.mOriginalValueArticulo)

        ' The quantity rules are invoked with 1 as the new value and the saved quantity as the old
        ' value.
        Me.GridMateriales.InvokeBusinessRules("QPresup", 1, Me.mOriginalValueQPresup)

        ' Repeats the AddingRecord checks. The grid commit below bypasses the add path, so these
        ' checks would otherwise not run.
        If Length(GridMateriales.Value("CodTrabajo")) = 0 Then
            blnError = True
            ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If CBool(GridMateriales.Value("TipoIncremento")) Then
                blnError = Me.ValidaADDIncrementos(GridMateriales)
            End If
        End If

        ' Only a valid row is committed. On failure UpdateOnLeave stays False and the row stays
        ' uncommitted so the user can correct it.
        If Not blnError Then
            GridMateriales.UpdateOnLeave = True
            GridMateriales.UpdateData()
            Me.mOriginalValueArticulo = String.Empty
            Me.mOriginalValueQPresup = 0
        End If
    End Sub


#End Region

#Region "Eventos Objetos"

#Region "Eventos RadioButonn Mod"

    ''' <summary>
    ''' CheckedChanged fires both for the button that loses its check and for the one that gains it,
    ''' so one switch can run this handler twice. The labour panel is shown for the per-level and
    ''' multi-level views. The works tab is reloaded only when data is loaded and blnChecked is
    ''' False, by calling CheckedAll and then TabTrabajos_Click directly.
    ''' </summary>
    Protected Overridable Sub ModChecked(ByVal sender As Object, _
                            ByVal e As System.EventArgs) _
                            Handles rbtPresupMod.CheckedChanged, _
                                    rbtPorNivelMod.CheckedChanged, _
                                    rbtPorMultinivelMod.CheckedChanged

        If Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0 Then
            Me.pnlVerMOD.Visible = Me.rbtPorNivelMod.Checked Or Me.rbtPorMultinivelMod.Checked
            If Not IsNothing(Me.CurrentData) AndAlso Not Me.blnChecked Then
                'Llamamos al metodo TabTrabajos_Click
                Me.CheckedAll()
                TabTrabajos_Click(TabTrabajos, New System.EventArgs)
            End If
        End If
    End Sub

#End Region
#End Region

End Class
