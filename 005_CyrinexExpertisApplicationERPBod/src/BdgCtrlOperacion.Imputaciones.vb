Option Compare Text

''' <summary>
''' The events the operation control raises for its host form: the form is to requery (and go to
''' the operation given), to enable its waste/several-deposits actions, and to show the global
''' allocations' icon.
''' </summary>
Public Delegate Sub RefrescarFormularioEventHandler(ByVal NOperacion As String)
Public Delegate Sub Habilitar_Merma_VariosDepositosEventHandler()
Public Delegate Sub CambiarIconoImputacionesGlobalesEventHandler(ByVal Icono As Icon)

Partial Public Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

    ''' <summary>The origin and destination lines' columns, the same in real and planned operations.</summary>
    Protected Const FieldIDDeposito As String = "IDDeposito"
    Protected Const FieldIDVino As String = "IDVino"
    Protected Const FieldLote As String = "Lote"
    Protected Const FieldIDArticulo As String = "IDArticulo"

    ''' <summary>
    ''' The wine's grids (materials, labour, centres, sundries and analyses) show the charges of the
    ''' selected destination line only; new charges take that line by default, and none can be added
    ''' while no destination line is selected.
    ''' </summary>
    Protected Overridable Sub GrdOperacionDestino_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdOperacionDestino.SelectionChanged
        Dim IDLinea As Object = Nothing
        If GrdOperacionDestino.Row > -1 AndAlso GrdOperacionDestino.Columns.Contains(FieldIDLineaOperacionVino) Then IDLinea = GrdOperacionDestino.GetValue(FieldIDLineaOperacionVino)

        For Each g As Grid In New Grid() {GrdOperacionVinoMaterial, GrdOperacionVinoMOD, GrdOperacionVinoCentro, GrdOperacionVinoVarios, GrdOperacionVinoAnalisis}
            Dim dt As DataTable = TryCast(g.DataSource, DataTable)
            If Not dt Is Nothing AndAlso dt.Columns.Contains(FieldIDLineaOperacionVino) Then
                If Length(IDLinea) > 0 Then
                    dt.DefaultView.RowFilter = String.Format("Convert([{0}], 'System.String') = '{1}'", FieldIDLineaOperacionVino, CStr(IDLinea.ToString).Replace("'", "''"))
                Else
                    dt.DefaultView.RowFilter = "1 = 0"
                End If
            End If
        Next

        If Not Me.CurrentRow Is Nothing AndAlso Me.CurrentRow.RowState <> DataRowState.Deleted Then Me.LoadGridDefaultValuesImputacionesVino()
        Me.HabilitarControlesInserccionImputacionesVino()
    End Sub

    ''' <summary>
    ''' A wine picked for an origin line: the line takes the wine and its article, lot and unit.
    ''' </summary>
    Protected Overridable Sub VinoOrigenSeleccionado(ByVal IDVino As Guid, ByVal g As Grid)
        Dim drVino As DataRow = DatosVino(IDVino, g)
        If drVino Is Nothing Then Exit Sub
        If g.Columns.Contains(FieldIDVino) Then g.SetValue(FieldIDVino, IDVino)
        AsignarDatosVino(drVino, g)
    End Sub

    ''' <summary>
    ''' A wine already in the deposit picked for a destination line: the line keeps its own wine and
    ''' takes the present wine's article, lot and unit.
    ''' </summary>
    Protected Overridable Sub VinoDestinoSeleccionado(ByVal IDVino As Guid, ByVal g As Grid)
        Dim drVino As DataRow = DatosVino(IDVino, g)
        If drVino Is Nothing Then Exit Sub
        AsignarDatosVino(drVino, g)
    End Sub

    ''' <summary>The wine's row: from the deposit's wines the line's drop-downs list, else from the wine itself.</summary>
    Private Function DatosVino(ByVal IDVino As Guid, ByVal g As Grid) As DataRow
        If IDVino.Equals(Guid.Empty) Then Return Nothing
        Dim fuentes As New List(Of DataTable)
        If Not g.DropDowns("ArticuloVino") Is Nothing Then fuentes.Add(TryCast(g.DropDowns("ArticuloVino").DataSource, DataTable))
        If g.Columns.Contains("ArticuloPresente") AndAlso Not g.Columns("ArticuloPresente").DropDown Is Nothing Then fuentes.Add(TryCast(g.Columns("ArticuloPresente").DropDown.DataSource, DataTable))
        For Each dt As DataTable In fuentes
            If Not dt Is Nothing AndAlso dt.Columns.Contains("IDVino") Then
                For Each dr As DataRow In dt.Rows
                    If dr.RowState <> DataRowState.Deleted AndAlso Not IsDBNull(dr("IDVino")) AndAlso CType(dr("IDVino"), Guid).Equals(IDVino) Then Return dr
                Next
            End If
        Next
        Dim dtVino As DataTable = New Engine.BE.DataEngine().Filter("tbBdgVino", New GuidFilterItem("IDVino", IDVino))
        If dtVino Is Nothing OrElse dtVino.Rows.Count = 0 Then Return Nothing
        Return dtVino.Rows(0)
    End Function

    Private Sub AsignarDatosVino(ByVal drVino As DataRow, ByVal g As Grid)
        For Each campo As String In New String() {FieldIDArticulo, "DescArticulo", FieldLote, "IDUDMedida"}
            If drVino.Table.Columns.Contains(campo) AndAlso g.Columns.Contains(campo) Then g.SetValue(campo, drVino(campo))
        Next
    End Sub

    ''' <summary>
    ''' With no host form (the diagram's control) a line deleted from the origin, destination or
    ''' global grids takes with it the wine charges tied to it (IDRelacionado), and the totals are
    ''' recounted.
    ''' </summary>
    Protected Overridable Sub GridDestinoRowDeleted(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        If e.Action <> DataRowAction.Delete Then Exit Sub
        Dim ID As Object = ValorOriginal(e.Row, FieldIDLineaOperacionVino)
        If TypeOf ID Is Guid Then Me.EliminarTodasImputacionesVinoRelacionadasGridDestino(CType(ID, Guid))
        Me.RegistrosEliminados()
        Me.CalcularTotales()
    End Sub

    ''' <summary>
    ''' With no host form, a wine's material line deleted takes its lots with it.
    ''' </summary>
    Protected Overridable Sub EliminarImputacionesRelacionadas(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        If e.Action <> DataRowAction.Delete Then Exit Sub
        If Not mdtLotesVinoMaterial Is Nothing AndAlso mdtLotesVinoMaterial.Columns.Contains(FieldIDLineaMaterialLineas) Then
            Dim ID As Object = ValorOriginal(e.Row, FieldIDLineaMaterialLineas)
            If TypeOf ID Is Guid Then
                For Each dr As DataRow In mdtLotesVinoMaterial.Select()
                    If Not IsDBNull(dr(FieldIDLineaMaterialLineas)) AndAlso CType(dr(FieldIDLineaMaterialLineas), Guid).Equals(ID) Then dr.Delete()
                Next
            End If
        End If
        Me.RegistrosEliminados()
    End Sub

    ''' <summary>A deleted row's value as it was (a row deleted before it was saved has none left).</summary>
    Private Function ValorOriginal(ByVal dr As DataRow, ByVal campo As String) As Object
        If Not dr.Table.Columns.Contains(campo) Then Return Nothing
        If dr.RowState = DataRowState.Deleted Then Return dr(campo, DataRowVersion.Original)
        If dr.RowState = DataRowState.Detached Then Return Nothing
        Return dr(campo)
    End Function

    ''' <summary>The crew of workers for the whole operation is offered while its labour is charged globally.</summary>
    Protected Overridable Sub VisualizarGrupoOperariosGlobal()
        FrmGrupoOperariosGlobal.Visible = Nz(ChkImputacionMOD.Checked, False)
    End Sub

#Region "Eventos (EVENTS.md)"

    ''' <summary>A global charge ticked or unticked opens or locks its grid (and the crew of the labour).</summary>
    Protected Overridable Sub ChkImputacion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        ChkImputacionMaterial.CheckedChanged, ChkImputacionCentro.CheckedChanged, ChkImputacionMOD.CheckedChanged, ChkImputacionVarios.CheckedChanged
        Me.HabilitarControlesPorMarcas()
    End Sub

    ''' <summary>The header's global-charge flag, once entered, goes through the header's rules.</summary>
    Protected Overridable Sub ChkImputacion_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        ChkImputacionMaterial.Validated, ChkImputacionCentro.Validated, ChkImputacionMOD.Validated, ChkImputacionVarios.Validated
        Dim campo As String
        If sender Is ChkImputacionMaterial Then
            campo = Me.FieldChkImputacionGlobalMaterial
        ElseIf sender Is ChkImputacionCentro Then
            campo = Me.FieldChkImputacionGlobalCentro
        ElseIf sender Is ChkImputacionMOD Then
            campo = Me.FieldChkImputacionGlobalMOD
        Else
            campo = Me.FieldChkImputacionGlobalVarios
        End If
        Me.CallBusinessRulesCab(campo)
    End Sub

    ''' <summary>Every grid of the operation checks its cells on entering them by the operation's type and state.</summary>
    Protected Overridable Sub Grids_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles _
        GrdOperacionOrigen.EditingCell, GrdOperacionDestino.EditingCell, GrdOperacionMaterial.EditingCell, GrdOperacionCentro.EditingCell, _
        GrdOperacionVarios.EditingCell, GrdOperacionVinoMaterial.EditingCell, GrdOperacionVinoCentro.EditingCell, GrdOperacionVinoMOD.EditingCell, _
        GrdOperacionVinoVarios.EditingCell, GrdOperacionVinoAnalisis.EditingCell
        Me.EditingCellOperacionVino(sender, e)
    End Sub

    ''' <summary>A charge line (global or of a wine) needs a date the operation's date allows; a sundry line also when changed.</summary>
    Protected Overridable Sub GridsImputaciones_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _
        GrdOperacionMaterial.AddingRecord, GrdOperacionCentro.AddingRecord, GrdOperacionMOD.AddingRecord, GrdOperacionVarios.AddingRecord, _
        GrdOperacionVinoMaterial.AddingRecord, GrdOperacionVinoCentro.AddingRecord, GrdOperacionVinoMOD.AddingRecord, GrdOperacionVinoVarios.AddingRecord, _
        GrdOperacionVarios.UpdatingRecord
        e.Cancel = Me.CancelFechaOperacion(CType(sender, Grid))
    End Sub

    ''' <summary>The global grids take the header's defaults when entered, as the wine's grids do.</summary>
    Protected Overridable Sub GridsImputacionesGlobales_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        GrdOperacionMaterial.GotFocus, GrdOperacionCentro.GotFocus, GrdOperacionMOD.GotFocus, GrdOperacionVarios.GotFocus
        Me.LoadGridsDefaultValuesImputacionesGlobales()
    End Sub

    ''' <summary>As in the origin: a deposit changed loads its wine; on a planned operation an item or structure
    ''' changed rebuilds the line's charges.</summary>
    Protected Overridable Sub GrdOperacionDestino_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdOperacionDestino.CellUpdated
        Select Case e.Column.Key
            Case "IDDeposito"
                CambioIDDeposito(sender)
            Case "IDArticulo", "IDEstructura"
                Select Case ClaseOperacion
                    Case Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.Planificada
                        If GrdOperacionDestino.Row > -1 Then GenerarImputacionesLinea(CType(GrdOperacionDestino.GetRow().DataRow, DataRowView).Row)
                End Select
        End Select
    End Sub

    Protected Overridable Sub GrdOperacionDestino_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdOperacionDestino.CellValueChanged
        Select Case e.Column.Key
            Case "ArticuloPresente", "IDArticulo"
                CellValueChangedIDArticulo(sender, e)
        End Select
    End Sub

    ''' <summary>A line added, changed or deleted in the origin or destination recounts the totals and lets the
    ''' wine's charges be entered while a destination line is selected.</summary>
    Protected Overridable Sub GridsVino_RecordChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        GrdOperacionOrigen.RecordAdded, GrdOperacionOrigen.RecordUpdated, GrdOperacionOrigen.RecordsDeleted, _
        GrdOperacionDestino.RecordUpdated, GrdOperacionDestino.RecordsDeleted
        Me.CalcularTotales()
        Me.HabilitarControlesInserccionImputacionesVino()
    End Sub

    ''' <summary>A destination line added takes the charges its operation type proposes.</summary>
    Protected Overridable Sub GrdOperacionDestino_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdOperacionDestino.RecordAdded
        If GrdOperacionDestino.Row > -1 AndAlso Not GrdOperacionDestino.GetRow().DataRow Is Nothing Then GenerarImputacionesLinea(CType(GrdOperacionDestino.GetRow().DataRow, DataRowView).Row)
        Me.CalcularTotales()
        Me.HabilitarControlesInserccionImputacionesVino()
    End Sub

    ''' <summary>A material's quantity or waste changed sets its gross quantity.</summary>
    Protected Overridable Sub GridsMaterial_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles _
        GrdOperacionMaterial.CellUpdated, GrdOperacionVinoMaterial.CellUpdated
        Select Case e.Column.Key
            Case "Cantidad", "Merma"
                Me.SetCantidadBruto(CType(sender, Grid))
        End Select
    End Sub

    ''' <summary>A click on a material's lot opens its breakdown into lots.</summary>
    Protected Overridable Sub GrdOperacionMaterial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdOperacionMaterial.Click
        If GrdOperacionMaterial.Row > -1 AndAlso Not GrdOperacionMaterial.CurrentColumn Is Nothing AndAlso GrdOperacionMaterial.CurrentColumn.Key = "Lote" Then Me.AbrirDesgloseLotesGlobal()
    End Sub

    Protected Overridable Sub GrdOperacionVinoMaterial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdOperacionVinoMaterial.Click
        If GrdOperacionVinoMaterial.Row > -1 AndAlso Not GrdOperacionVinoMaterial.CurrentColumn Is Nothing AndAlso GrdOperacionVinoMaterial.CurrentColumn.Key = "Lote" Then Me.AbrirDesgloseLotesVino()
    End Sub

#End Region

    ''' <summary>Lets a derived control tell its screen that the operation shown was saved.</summary>
    Protected Sub OnRefrescarFormulario(ByVal NOperacion As String)
        RaiseEvent RefrescarFormulario(NOperacion)
    End Sub

End Class
