' Event handlers for the worker form's detail grids (annotations, history, IT, sanctions,
' recognitions, follow-up and surveys), the driving-licence check box, business-layer replies and
' resizing. Grid edits and deletions set RecordsState to ModifiedControls, and GotFocus handlers
' fill column defaults from the current contract row (ndContratos.Row) or the header company and
' section controls, so new rows start linked to them. Several Click handlers share one pattern:
' find the cell under the pointer, edit its text through General.AbrirObservaciones and write it
' back only when it changed. The survey grids form a chain: a survey selection requeries
' GridDimension, whose selection requeries GridResultadoEncuesta. Option Compare Text makes every
' string comparison here, including Select Case keys, case-insensitive.
Option Compare Text

#Region "Imports"

Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.RH.Base

Imports Cyrinex.Expertis.Business.General

#End Region

Partial Public Class MntoFichaTrabajador
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Grid Anotaciones"

    ''' <summary>
    ''' Defaults are read each time the grid gets focus, so a new annotation row takes the contract
    ''' current in ndContratos at that moment plus the form's worker.
    ''' </summary>
    Protected Overridable Sub GridAnotacionesContrato_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridAnotacionesContrato.GotFocus
        'Dentro de un contrato
        GridAnotacionesContrato.Columns("IdOpContrato").DefaultValue = ndContratos.Row("IdOpContrato")
        GridAnotacionesContrato.Columns("IdOperario").DefaultValue = Me.CurrentRow("IdOperario")
    End Sub

    ''' <summary>
    ''' Any cell edit flags the form as holding unsaved changes; the edited value itself is not
    ''' checked.
    ''' </summary>
    Protected Overridable Sub GridAnotacionesContrato_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridAnotacionesContrato.UpdatingCell
        Me.RecordsState = UI.RecordsState.ModifiedControls 'Hay que guardar
    End Sub

    ''' <summary>
    ''' The state is set while the deletion is still pending, and nothing here cancels it.
    ''' </summary>
    Protected Overridable Sub GridAnotacionesContrato_DeletingRecords(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridAnotacionesContrato.DeletingRecords
        Me.RecordsState = UI.RecordsState.ModifiedControls 'Hay que guardar
    End Sub

#End Region

#Region " Grid Historial"

    ''' <summary>
    ''' Lookups for category and trade list only entries of the contract's company or entries with a
    ''' null company, e.g. contract company E1 shows E1 rows plus company-less rows; the two
    ''' conditions are joined by Or and added as one group to e.Filter.
    ''' </summary>
    Protected Overridable Sub GridHistorial_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridHistorial.AdvSearchSetPredefinedFilter
        With GridHistorial
            Select Case e.Key
                ' Thanks to Option Compare Text, keys such as "IdCategoria" or "IDOFICIO" also
                ' match.
                Case "IDCategoria", "IdOficio"
                    Dim ff As New Filter(FilterUnionOperator.Or)
                    ff.Add("IdEmpresa", FilterOperator.Equal, ndContratos.Row("IdEmpresa"))
                    ff.Add(New IsNullFilterItem("IdEmpresa", True))
                    e.Filter.Add(ff)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Only the contract key is defaulted here, unlike the annotations grid, which also defaults
    ''' the worker.
    ''' </summary>
    Protected Overridable Sub GridHistorial_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridHistorial.GotFocus
        GridHistorial.Columns("IdOpContrato").DefaultValue = ndContratos.Row("IdOpContrato")
    End Sub

    Protected Overridable Sub GridHistorial_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridHistorial.UpdatingCell
        Me.RecordsState = UI.RecordsState.ModifiedControls 'Hay que guardar
    End Sub

    Protected Overridable Sub GridHistorial_DeletingRecords(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridHistorial.DeletingRecords
        Me.RecordsState = UI.RecordsState.ModifiedControls 'Hay que guardar
    End Sub

    ''' <summary>
    ''' Clicks outside a cell or record preview, or with no column under the pointer, do nothing.
    ''' </summary>
    Protected Overridable Sub GridHistorial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridHistorial.Click
        Dim ga As Janus.Windows.GridEX.GridArea
        Dim gc As Janus.Windows.GridEX.GridEXColumn
        Dim str As String

        With GridHistorial
            ga = .HitTest()

            If ga = Janus.Windows.GridEX.GridArea.Cell Or ga = Janus.Windows.GridEX.GridArea.RecordPreview Then
                gc = .ColumnFromPoint()

                If Not IsNothing(gc) Then
                    Select Case gc.Key
                        Case "Comentarios"
                            ' Appending String.Empty makes the cell value a String for both the
                            ' dialog and the comparison below.
                            str = General.AbrirObservaciones(.GetValue(gc.Key) & String.Empty, gc.Key, False)
                            ' The value is set only when the text differs; under Option Compare
                            ' Text a change in letter case alone, e.g. "abc" to "ABC", compares
                            ' equal and is not written back.
                            If .GetValue(gc.Key) & String.Empty <> str Then .SetValue(gc.Key, str)

                    End Select
                End If
            End If
        End With
    End Sub

#End Region

#Region " Grid IT"

    ''' <summary>
    ''' Each coded cell takes the format style named "FMT" plus its code, e.g. IDTipoIT 3 uses style
    ''' "FMT3"; empty codes keep the default style, and both columns look up the same style
    ''' collection, so equal codes share a style.
    ''' </summary>
    Protected Overridable Sub GridIT_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridIT.FormattingRow
        If Length(e.Row.Cells("IDTipoIT").Value) > 0 Then e.Row.Cells("IDTipoIT").FormatStyle = GridIT.FormatStyles("FMT" & e.Row.Cells("IDTipoIT").Value)
        If Length(e.Row.Cells("IDTipoParte").Value) > 0 Then e.Row.Cells("IDTipoParte").FormatStyle = GridIT.FormatStyles("FMT" & e.Row.Cells("IDTipoParte").Value)
    End Sub

#End Region

#Region " Grid Sanciones"

    ''' <summary>
    ''' Same click-to-edit pattern as the history grid, applied to the Texto column.
    ''' </summary>
    Protected Overridable Sub GridSanciones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSanciones.Click
        Dim ga As Janus.Windows.GridEX.GridArea
        Dim gc As Janus.Windows.GridEX.GridEXColumn
        Dim str As String

        With GridSanciones
            ga = .HitTest()

            If ga = Janus.Windows.GridEX.GridArea.Cell Or ga = Janus.Windows.GridEX.GridArea.RecordPreview Then
                gc = .ColumnFromPoint()

                If Not IsNothing(gc) Then
                    Select Case gc.Key
                        Case "Texto"
                            str = General.AbrirObservaciones(.GetValue(gc.Key) & String.Empty, gc.Key, False)
                            If .GetValue(gc.Key) & String.Empty <> str Then .SetValue(gc.Key, str)
                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' A sanction lookup is limited to the Tipo of the current row; when Tipo is empty a
    ''' NoRowsFilterItem is added instead, so Tipo has to be filled before a sanction is chosen.
    ''' </summary>
    Protected Overridable Sub GridSanciones_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridSanciones.AdvSearchSetPredefinedFilter
        With GridSanciones
            Select Case e.Key
                Case "IdSancion"
                    If Length(.GetValue("Tipo")) > 0 Then
                        e.Filter.Add(New NumberFilterItem("Tipo", .GetValue("Tipo")))
                    Else
                        e.Filter.Add(New NoRowsFilterItem)
                    End If

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Clearing a code also clears its description, so the row never shows a description for a
    ''' removed code; the case-insensitive match lets "IDSancion" and "IDEmpresa" match the column
    ''' keys whatever their case.
    ''' </summary>
    Protected Overridable Sub GridSanciones_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridSanciones.UpdatingCell
        Select Case e.Column.Key
            Case "IDSancion"
                If Length(e.Value) = 0 Then GridSanciones.Value("DescSancion") = DBNull.Value
            Case "IDEmpresa"
                If Length(e.Value) = 0 Then GridSanciones.Value("DescEmpresa") = DBNull.Value
        End Select
    End Sub

    ''' <summary>
    ''' Company defaults are taken from the header only when it holds a company, and the description
    ''' is copied with the code so a new row shows it at once.
    ''' </summary>
    Protected Overridable Sub GridSanciones_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSanciones.GotFocus
        With GridSanciones
            If Length(advIDEmpresa.Text) > 0 Then
                .Columns("IdEmpresa").DefaultValue = advIDEmpresa.Text
                .Columns("DescEmpresa").DefaultValue = ulDescEmpresa.Text
            End If
        End With
    End Sub

#End Region

#Region " Grid Reconocimientos"

    ''' <summary>
    ''' Same click-to-edit pattern, applied to the Observaciones column.
    ''' </summary>
    Protected Overridable Sub GridReconocimientos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridReconocimientos.Click
        Dim ga As Janus.Windows.GridEX.GridArea
        Dim gc As Janus.Windows.GridEX.GridEXColumn
        Dim str As String

        With GridReconocimientos
            ga = .HitTest()

            If ga = Janus.Windows.GridEX.GridArea.Cell Or ga = Janus.Windows.GridEX.GridArea.RecordPreview Then
                gc = .ColumnFromPoint()

                If Not IsNothing(gc) Then
                    Select Case gc.Key
                        Case "Observaciones"
                            str = General.AbrirObservaciones(.GetValue(gc.Key) & String.Empty, gc.Key, False)
                            If .GetValue(gc.Key) & String.Empty <> str Then .SetValue(gc.Key, str)

                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' A section lookup lists only sections of the company in the current row.
    ''' </summary>
    Protected Overridable Sub GridReconocimientos_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridReconocimientos.AdvSearchSetPredefinedFilter
        With GridReconocimientos
            Select Case e.Key
                Case "IdSeccion"
                    e.Filter.Add(New StringFilterItem("IdEmpresa", .GetValue("IdEmpresa")))

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Fecha defaults to the date at focus time; company and section defaults follow the header
    ''' controls only when they hold a value, each with its description.
    ''' </summary>
    Protected Overridable Sub GridReconocimientos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridReconocimientos.GotFocus
        With GridReconocimientos
            .Columns("Fecha").DefaultValue = Today
            If Length(advIDEmpresa.Text) > 0 Then
                .Columns("IdEmpresa").DefaultValue = advIDEmpresa.Text
                .Columns("DescEmpresa").DefaultValue = ulDescEmpresa.Text
            End If
            If Length(advIDSeccion.Text) > 0 Then
                .Columns("IdSeccion").DefaultValue = advIDSeccion.Text
                .Columns("DescSeccion").DefaultValue = ulDescSeccion.Text
            End If
        End With
    End Sub

#End Region

#Region " Grid Seguimiento"

    ''' <summary>
    ''' Same click-to-edit pattern, applied to the Texto column.
    ''' </summary>
    Protected Overridable Sub GridSeguimiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSeguimiento.Click
        Dim ga As Janus.Windows.GridEX.GridArea
        Dim gc As Janus.Windows.GridEX.GridEXColumn
        Dim str As String

        With GridSeguimiento
            ga = .HitTest()

            If ga = Janus.Windows.GridEX.GridArea.Cell Or ga = Janus.Windows.GridEX.GridArea.RecordPreview Then
                gc = .ColumnFromPoint()

                If Not IsNothing(gc) Then
                    Select Case gc.Key
                        Case "Texto"
                            str = General.AbrirObservaciones(.GetValue(gc.Key) & String.Empty, gc.Key, False)
                            If .GetValue(gc.Key) & String.Empty <> str Then .SetValue(gc.Key, str)
                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The Tipo column is switched to a value list each time its editing starts.
    ''' </summary>
    Protected Overridable Sub GridSeguimiento_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridSeguimiento.EditingCell
        With GridSeguimiento
            Select Case e.Column.Key
                Case "Tipo"
                    .Columns("Tipo").EditType = Janus.Windows.GridEX.EditType.ValueList
            End Select
        End With
    End Sub

#End Region

#Region " Carnet de conducir"

    ''' <summary>
    ''' Only visibility changes, so a licence type already in cmbIDCarnet stays there when the box
    ''' is unchecked.
    ''' </summary>
    Protected Overridable Sub chbCarnetConducir_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbCarnetConducir.CheckedChanged
        lblIDCarnet.Visible = chbCarnetConducir.Checked
        cmbIDCarnet.Visible = chbCarnetConducir.Checked
    End Sub

#End Region

#Region " Encuestas "

    ''' <summary>
    ''' A survey selection drives the lower grids: dimensions are requeried for the selected survey
    ''' and survey type, then the first dimension is selected and its handler called directly so the
    ''' results grid is refreshed as well.
    ''' </summary>
    Protected Overridable Sub GridEncuesta_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEncuesta.SelectionChanged
        If Me.DesignMode Then Exit Sub
        If Not GridEncuesta Is Nothing AndAlso GridEncuesta.RowCount > 0 AndAlso Not GridEncuesta.GetValue("IDEncuesta") Is Nothing Then
            Dim filter As New Filter
            filter.Add(New NumberFilterItem("IDEncuesta", GridEncuesta.GetValue("IDEncuesta")))
            filter.Add(New StringFilterItem("IDTipoEncuesta", GridEncuesta.GetValue("IDTipoEncuesta")))

            ' CancelData is called before ReQuery so the dimension grid reloads for the new
            ' survey.
            GridDimension.CancelData()
            GridDimension.ReQuery(filter)

            If GridDimension.RowCount > 0 Then
                GridDimension.Row = 0
                GridDimension_SelectionChanged(GridDimension, New EventArgs)
            Else
                GridDimension.DataSource = Nothing
                GridResultadoEncuesta.DataSource = Nothing
            End If
        Else

            GridDimension.DataSource = Nothing
            GridResultadoEncuesta.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Unlike the click handlers, the column caption is passed as the dialog title and the third
    ''' argument is True.
    ''' </summary>
    Protected Overridable Sub GridEncuesta_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridEncuesta.ColumnButtonClick
        Dim t As String
        With GridEncuesta
            Select Case e.Column.Key
                Case "Objetivo"
                    t = General.AbrirObservaciones(.GetValue(e.Column.Key) & String.Empty, e.Column.Caption, True)
                    If .GetValue(e.Column.Key) & String.Empty <> t Then .SetValue(e.Column.Key, t)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' On right-click the open-training-action command is shown only when the row has an IDAccion;
    ''' with an empty grid its visibility stays as last set.
    ''' </summary>
    Protected Overridable Sub GridEncuesta_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridEncuesta.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            If Not IsNothing(GridEncuesta) AndAlso GridEncuesta.RowCount > 0 Then
                If Length(GridEncuesta.GetValue("IDAccion")) > 0 Then
                    GridEncuesta.UiCommandManager1.Commands(cnABRIRACCIONFORMATIVA).Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    GridEncuesta.UiCommandManager1.Commands(cnABRIRACCIONFORMATIVA).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Results are filtered by both survey and dimension; a missing survey key empties the results
    ''' grid.
    ''' </summary>
    Protected Overridable Sub GridDimension_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDimension.SelectionChanged
        If Me.DesignMode Then Exit Sub
        If Not GridDimension Is Nothing AndAlso GridDimension.RowCount > 0 AndAlso Length(GridDimension.GetValue("IdEncuesta")) > 0 Then
            Dim filter As New Filter
            filter.Add(New NumberFilterItem("IdEncuesta", GridDimension.GetValue("IdEncuesta")))
            filter.Add(New StringFilterItem("IdDimension", GridDimension.GetValue("IdDimension")))

            GridResultadoEncuesta.ReQuery(filter)
        Else
            GridResultadoEncuesta.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Clicking the AbrirTexto column edits the Texto value of the same row, with the clicked
    ''' column's caption as the title.
    ''' </summary>
    Protected Overridable Sub GridResultadoEncuesta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridResultadoEncuesta.Click
        Dim ga As Janus.Windows.GridEX.GridArea
        Dim gc As Janus.Windows.GridEX.GridEXColumn
        Dim str As String

        With GridResultadoEncuesta
            ga = .HitTest()

            If ga = Janus.Windows.GridEX.GridArea.Cell Or ga = Janus.Windows.GridEX.GridArea.RecordPreview Then
                gc = .ColumnFromPoint()

                If Not IsNothing(gc) Then
                    Select Case gc.Key
                        Case "AbrirTexto"
                            str = General.AbrirObservaciones(.GetValue("Texto") & String.Empty, gc.Caption, False)
                            If .GetValue("Texto") & String.Empty <> str Then .SetValue("Texto", str)
                    End Select
                End If
            End If
        End With
    End Sub

#End Region

    ''' <summary>
    ''' Replies from the business layer arrive as a dictionary keyed by field name and are routed by
    ''' entity name.
    ''' </summary>
    Protected Overridable Sub MntoFichaTrabajador_BusinessCalled(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCalledEventArgs) Handles Me.BusinessCalled
        Select Case e.EntityName
            ' For contracts, the replaced worker's name, situation and category labels are copied
            ' only when a value is returned, so empty replies keep the current labels.
            Case ndContratos.EntityName
                If Not IsNothing(e.Data) Then
                    If CType(e.Data, Dictionary(Of String, Object)).ContainsKey("DatosSituacionSustituido") Then
                        If Length(e.Data("DescOperarioSustituido")) > 0 Then ulDescOperarioSustituye.Text = e.Data("DescOperarioSustituido")
                        If Length(e.Data("DatosSituacionSustituido")) > 0 Then ulDatosSituacion.Text = e.Data("DatosSituacionSustituido")
                        If Length(e.Data("CategoriaSustituido")) > 0 Then ulDescCategoriaLaboral.Text = e.Data("CategoriaSustituido")
                    End If

                    If CType(e.Data, Dictionary(Of String, Object)).ContainsKey("DescContratoSS") AndAlso Length(e.Data("DescContratoSS")) > 0 Then ulDescContratoSS.Text = e.Data("DescContratoSS") & String.Empty

                    If CType(e.Data, Dictionary(Of String, Object)).ContainsKey("ErrorContratoSS") AndAlso Length(e.Data("ErrorContratoSS")) > 0 Then
                        ' The error text is translated before it is shown as a warning.
                        ExpertisApp.GenerateMessage(ExpertisApp.Traslate(e.Data("ErrorContratoSS")), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ' A contract code rejected by the business layer is put back to the
                        ' value the contract row held when loaded, or cleared on a new row, so
                        ' the wrong code is not kept for saving.
                        If ndContratos.Row.HasVersion(DataRowVersion.Original) Then
                            advIDContratoSS.Text = ndContratos.Row("IDContratoSS", DataRowVersion.Original)
                        Else
                            advIDContratoSS.Text = String.Empty
                        End If
                    End If

                    ' The situation is copied only when one is returned; an empty value leaves
                    ' the control unchanged.
                    If CType(e.Data, Dictionary(Of String, Object)).ContainsKey("IDSituacion") AndAlso Length(e.Data("IDSituacion")) > 0 Then
                        advIdSituacion2.Text = e.Data("IDSituacion")
                    End If

                    ' Same rule as IDSituacion: an empty value leaves the detail control
                    ' unchanged.
                    If CType(e.Data, Dictionary(Of String, Object)).ContainsKey("IDSituacionDetalle") AndAlso Length(e.Data("IDSituacionDetalle")) > 0 Then
                        advIdSituacionDetalle2.Text = e.Data("IDSituacionDetalle")
                    End If
                    ' InfoIT is translated and shown whenever the key is present, even when its
                    ' value is empty.
                    If CType(e.Data, Dictionary(Of String, Object)).ContainsKey("InfoIT") Then
                        lblInfoITAbierta.Text = ExpertisApp.Traslate(e.Data("InfoIT"))
                    End If
                End If
            ' For the worker entity, a returned DNICorrecto replaces the typed DNI.
            Case Me.EntityName
                If Not IsNothing(e.Data) AndAlso CType(e.Data, Dictionary(Of String, Object)).ContainsKey("DNICorrecto") Then
                    txtDNI.Text = e.Data("DNICorrecto")
                End If

        End Select
    End Sub


    ''' <summary>
    ''' Layout is recalculated by ConfigResize on every resize.
    ''' </summary>
    Protected Overridable Sub MntoFichaTrabajador_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ConfigResize()
    End Sub

End Class
