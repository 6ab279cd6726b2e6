' A maintenance screen for risk templates that chains three grids: template headers (Grid), each
' template's revisions, and each revision's detail lines. Selecting a header row re-queries the
' revisions filtered by IdPlantilla. Selecting a revision re-queries the details filtered by
' IDPlantillaRev and makes that id the default for new detail rows. Detail editing is switched on
' only while the revision grid has rows, and this is recomputed after each selection change and
' deletion. Option Compare Text makes the string comparisons below case-insensitive, so the mixed
' "IDPlantilla" and "IdPlantilla" keys in Select Case still match.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class MntoPlantillasRiesgo
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    ''' <summary>
    ''' Builds the master/detail chain: header, then revision, then detail. Each child grid names
    ''' its own link field and the matching field in its parent.
    ''' </summary>
    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent()
        GridPlantillaRevision.ParentData = Grid
        ' Revision rows are linked to the header row through IdPlantilla on both sides.
        GridPlantillaRevision.LinkFields = New String() {"IdPlantilla"}
        GridPlantillaRevision.ParentLinkFields = New String() {"IdPlantilla"}

        ' The chain continues one level down, so details hang from the selected revision, not
        ' directly from the header.
        GridPlantillaDetalle.ParentData = GridPlantillaRevision
        GridPlantillaDetalle.LinkFields = New String() {"IdPlantillaRev"}
        GridPlantillaDetalle.ParentLinkFields = New String() {"IdPlantillaRev"}

    End Sub

    'Manejador del OnLoad
    Private Sub MntoPlantillasRiesgo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer, where there is no data or toolbar to configure; at runtime
        ' every setup step runs once, in this order.
        If Not Me.DesignMode Then
            LoadGridActions()
            LoadFormatos()
            LoadDefaultValues()
            LoadConfigToolbar()
            ConfigResize()
        End If
    End Sub

#Region "Carga Grid"

    Private Sub LoadGridActions()
        ' Both header actions work on whichever header row is current when they are invoked.
        Grid.Actions.Add("Duplicar Plantilla", AddressOf AccionCopiarPlantilla, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("copy.ico"))
        Grid.Actions.Add("Nueva Revisión", AddressOf AccionNuevaRevision, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("document_exchange.ico"))
        ' The detail action passes the current detail line's id to another form.
        GridPlantillaDetalle.Actions.Add("Abrir Propuestas para Evaluación", AddressOf AccionAbrirPropuestasEvaluacion, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xEstadistica.ico"))
    End Sub

    Private Sub LoadFormatos()
        GridFormatStyle.CrearFormatos(GridPlantillaDetalle, GridFormatStyle.TipoFormato.VisualizarObservaciones, True)
    End Sub

    Private Sub LoadDefaultValues()
        ' Today is read once at load, so a form left open past midnight keeps stamping the load
        ' date on new headers.
        Grid.Columns("FechaCreacion").DefaultValue = Today
    End Sub

    Private Sub LoadConfigToolbar()
        ' The generic execute-actions toolbar command is hidden.
        Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.[False]
    End Sub

    Private Sub ConfigResize()
        ' The panel heights are derived from the form height. For example, with a form height of
        ' 800 and a Grid height of 300, the revision panel gets (800-300)/5 = 100 and the bottom
        ' panel gets 400; the Double result is rounded into the Integer Height.
        pnlRevision.Height = (Me.Height - Grid.Height) / 5
        pnlBottom.Height = (Me.Height / 2)
    End Sub

#End Region

#Region "Actions"

    Private Sub AccionAbrirPropuestasEvaluacion()
        Dim hs As New Hashtable
        ' The selected detail id goes to the opened form under the key IdPlantDetDeLosRiesgos.
        hs("IdPlantDetDeLosRiesgos") = GridPlantillaDetalle.Value("IdPlantillaDetalle")
        ExpertisApp.OpenForm("CIPROPUESTASEVALUACIONES", , hs)
    End Sub

    Private Sub AccionNuevaRevision()
        If Grid.RowCount > 0 Then
            ' The '|' in the prompt is replaced by the selected IDPlantilla; nothing happens
            ' unless the user answers Yes.
            If ExpertisApp.GenerateMessage("Se generará una nueva revisión de la Plantilla '|'. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, Grid.Value("IDPlantilla")) = Windows.Forms.DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                ' The business process receives only the template id as a string and builds the
                ' new revision itself.
                ExpertisApp.ExecuteTask(AddressOf Business.RH.ProcesosPlantillaRiesgos.CrearNuevaRevision, CStr(Grid.Value("IDPlantilla")))
                Me.Cursor = Cursors.Default
                ExpertisApp.GenerateMessage("Los registros de la nueva revisión se han generado correctamente", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Requery reloads the header grid and loses the selection, so the row index is
                ' saved and restored afterwards. Because the restore is by index rather than by
                ' key, a reordered result can land on a different template.
                Dim Posicion As Integer = Grid.Row
                Me.Requery.InvokeOnClick()
                Grid.Row = Posicion
            End If
        End If
    End Sub

    Private Sub AccionCopiarPlantilla()
        ' Using disposes the dialog on every path; if the user does not confirm with OK, nothing
        ' is copied.
        Using fCopia As New frmCopiaPlantilla
        If fCopia.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim data As Business.RH.ProcesosPlantillaRiesgos.dataCopiarPlantilla
            Me.Cursor = Cursors.WaitCursor
            ' The new id and description come from the dialog; the source is the currently
            ' selected header row.
            data = New Business.RH.ProcesosPlantillaRiesgos.dataCopiarPlantilla(fCopia.IdPlantilla, fCopia.DescPlantilla, CStr(Grid.Value("IdPlantilla")))
            ExpertisApp.ExecuteTask(AddressOf Business.RH.ProcesosPlantillaRiesgos.CopiarPlantilla, data)
            Me.Cursor = Cursors.Default
            ExpertisApp.GenerateMessage("La nueva plantilla se ha generado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dim Posicion As Integer = Grid.Row
            Me.Requery.InvokeOnClick()
            Grid.Row = Posicion
        End If
        End Using
    End Sub

#End Region

#Region "Grid Cabecera"

    Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged
        ' Revisions load only when a header row is current and it has an id, which rules out an
        ' unsaved new row.
        If Grid.Row <> -1 And Engine.Length(Grid.Value("IDPlantilla")) > 0 Then
            'Si hay elemento seleccionado, el nuevo maestro está visible
            GridPlantillaRevision.CancelData()
            Dim Filtro As New Engine.Filter
            Filtro.Add(New Engine.StringFilterItem("IdPlantilla", CType(Me.Grid, Janus.Windows.GridEX.GridEX).GetValue("IdPlantilla")))
            GridPlantillaRevision.ReQuery(Filtro)
            ' When the template has no revisions, the details are cleared here so lines from the
            ' previously selected revision do not stay visible.
            If CType(Me.GridPlantillaRevision, Janus.Windows.GridEX.GridEX).RowCount = 0 Then
                Me.GridPlantillaDetalle.DataSource = Nothing
            End If
        Else
            'Si no hay elemento seleccionado, anulamos datos del Grid nuevo maestro
            GridPlantillaRevision.DataSource = Nothing
            GridPlantillaDetalle.DataSource = Nothing
        End If
        ' Recomputed after every branch, because the revision row count may have changed.
        BloquearPlantillaDetalle()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                Case "IDPlantilla"
                    ' The key stays editable only while empty, that is, on a new row. Once the row
                    ' has an IDPlantilla, editing that cell is cancelled.
                    e.Cancel = .Row <> -1 And Engine.Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        With Me.Grid
            Dim area As Janus.Windows.GridEX.GridArea = .HitTest
            ' Only clicks on a cell or row header are handled; clicks on headers, the group-by box
            ' and other areas are ignored.
            If area = Janus.Windows.GridEX.GridArea.Cell Or area = Janus.Windows.GridEX.GridArea.RowHeader Then
                Dim column As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint
                If Not IsNothing(column) Then
                    Select Case column.Key
                        Case "Texto"
                            ' Appending String.Empty turns a null cell into "" before the
                            ' observations editor opens. The cell is written only if the text
                            ' changed, and under Option Compare Text a change that only alters
                            ' letter case compares equal and is not written.
                            Dim value As String = AbrirObservaciones(.Value(column.Key) & String.Empty, "", False)
                            If Not .Value(column.Key) & String.Empty = value Then .SetValue(column.Key, value)
                    End Select
                End If
            End If

        End With
    End Sub

    Private Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDEmpresa"
                ' In advanced search, the company lookup is limited to companies with Prevencion
                ' set to True.
                e.Filter.Add(New Engine.BooleanFilterItem("Prevencion", True))
        End Select
    End Sub

#End Region

#Region "Grid Revision"

    Private Sub GridPlantillaRevision_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPlantillaRevision.SelectionChanged
        ' AndAlso reads IDPlantillaRev only when the grid has rows; a revision without an id (not
        ' yet saved) clears the details instead of filtering.
        If CType(Me.GridPlantillaRevision, Janus.Windows.GridEX.GridEX).RowCount > 0 AndAlso Engine.Length(CType(Me.GridPlantillaRevision, Janus.Windows.GridEX.GridEX).GetValue("IDPlantillaRev")) > 0 Then
            Dim Filtro As New Engine.Filter
            Filtro.Add(New Engine.StringFilterItem("IDPlantillaRev", CType(Me.GridPlantillaRevision, Janus.Windows.GridEX.GridEX).GetValue("IDPlantillaRev")))
            GridPlantillaDetalle.ReQuery(Filtro)
            ' New detail lines default to the selected revision id, so added rows belong to it
            ' without the user typing it.
            Me.GridPlantillaDetalle.Columns("IDPlantillaRev").DefaultValue = CType(Me.GridPlantillaRevision, Janus.Windows.GridEX.GridEX).GetValue("IDPlantillaRev")
        Else
            Me.GridPlantillaDetalle.DataSource = Nothing
        End If
        ' The caption shows the NumRev of the current revision.
        Me.lblDetalle.Text = "Detalle Revisión Nº " & CType(Me.GridPlantillaRevision, Janus.Windows.GridEX.GridEX).GetValue("NumRev")
        BloquearPlantillaDetalle()
    End Sub

    Private Sub GridPlantillaRevision_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridPlantillaRevision.EditingCell
        With Me.GridPlantillaRevision
            Select Case e.Column.Key
                Case "IDPlantillaRev"
                    ' As with the header key, IDPlantillaRev can be typed only on a row where it
                    ' is still empty.
                    e.Cancel = .Row <> -1 And Engine.Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub

#End Region

#Region "Grid plantilla detalle"

    Private Sub GridPlantillaDetalle_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridPlantillaDetalle.EditingCell
        With Me.GridPlantillaDetalle
            Select Case e.Column.Key
                Case "IDPlantillaDetalle"
                    ' The detail key follows the same rule: editable only while empty.
                    e.Cancel = .Row <> -1 And Engine.Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub

    Private Sub GridPlantillaDetalle_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridPlantillaDetalle.ColumnButtonClick
        With Me.GridPlantillaDetalle
            Select Case e.Column.Key
                Case "Descripcion", "DescAccion"
                    ' The column caption is passed to the observations editor along with the
                    ' current text; the result is written back only when it differs.
                    Dim Valor As String = AbrirObservaciones(.Value(e.Column.Key) & String.Empty, e.Column.Caption, False)
                    If Not .Value(e.Column.Key) & String.Empty = Valor Then
                        .SetValue(e.Column.Key, Valor)
                    End If
            End Select
        End With
    End Sub
    Private Sub GridPlantillaDetalle_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridPlantillaDetalle.FormattingRow
        ' Each evaluation id selects a style named "FMT" plus that id, for example "FMT3" for
        ' IDEvaluacion 3. The same style is applied to both the id and level cells, and it relies
        ' on the styles prepared in LoadFormatos.
        If Engine.Length(e.Row.Cells("IDEvaluacion").Value) > 0 Then
            e.Row.Cells("IDEvaluacion").FormatStyle = Me.GridPlantillaDetalle.FormatStyles.Item("FMT" & e.Row.Cells("IDEvaluacion").Value)
            e.Row.Cells("NivelEvaluacion").FormatStyle = Me.GridPlantillaDetalle.FormatStyles.Item("FMT" & e.Row.Cells("IDEvaluacion").Value)
        End If
    End Sub

    Private Sub GridPlantillaDetalle_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridPlantillaDetalle.DeletingRecords
        ' The lock state is recomputed when records are about to be deleted.
        BloquearPlantillaDetalle()
    End Sub

#End Region

#Region "Report"

    Private Sub MntoPlantillasRiesgo_SetReportDataSource(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles MyBase.SetReportDataSource
        ' With no header rows there is nothing to print, so the report is cancelled.
        If CType(Me.Grid, Janus.Windows.GridEX.GridEX).RowCount > 0 Then
            Dim be As New Engine.BE.DataEngine
            ' The report data covers only the selected template.
            Dim dt As DataTable = be.Filter("vRHrptPlantillas", New Engine.StringFilterItem("IDPlantilla", Grid.Value("IdPlantilla")))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' The R, G and B columns arrive read-only from the view and are unlocked so the
                ' loop can fill them.
                dt.Columns("R").ReadOnly = False
                dt.Columns("G").ReadOnly = False
                dt.Columns("B").ReadOnly = False
                Dim dr As DataRow
                For Each dr In dt.Rows
                    ' Rows with an empty Color keep whatever R, G and B values the view returned.
                    Dim colorFila As Color = Nothing
                    If Engine.Length(dr.Item("Color")) > 0 Then
                        ' FromWin32 reads the integer as 0x00BBGGRR. For example, 255 gives R=255,
                        ' G=0, B=0, and 65280 gives G=255.
                        colorFila = ColorTranslator.FromWin32(CInt(dr.Item("Color")))
                        dr.Item("R") = colorFila.R
                        dr.Item("G") = colorFila.G
                        dr.Item("B") = colorFila.B
                    End If
                Next
                ' If the query returns no rows, DataSource is left unset and the report is not
                ' cancelled.
                e.DataSource = dt
            End If
        Else
            e.Cancel = True
        End If
    End Sub

#End Region

#Region "Bloquear grid plantilla detalle"

    ''' <summary>
    ''' Details can be added, edited or deleted, and their lookup columns show ellipsis buttons,
    ''' only while at least one revision is loaded; otherwise all of these are turned off.
    ''' </summary>
    Private Sub BloquearPlantillaDetalle()
        Dim value As Janus.Windows.GridEX.InheritableBoolean = Janus.Windows.GridEX.InheritableBoolean.[False]
        If Not GridPlantillaRevision Is Nothing AndAlso GridPlantillaRevision.RowCount > 0 Then
            value = Janus.Windows.GridEX.InheritableBoolean.[True]
        End If
        With GridPlantillaDetalle
            .AllowAddNew = value
            .AllowEdit = value
            .AllowDelete = value
            If value = Janus.Windows.GridEX.InheritableBoolean.[True] Then
                .Columns("IDRiesgo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                .Columns("IDProbabilidad").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                .Columns("IDConsecuencia").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                .Columns("IDAccion").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
            Else
                .Columns("IDRiesgo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                .Columns("IDProbabilidad").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                .Columns("IDConsecuencia").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                .Columns("IDAccion").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            End If
        End With
    End Sub

#End Region

#Region "Cancel / Updatedata"

    Private Sub MntoPlantillasRiesgo_RecordCanceling(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordCanceling
        ' The order matters: the parent is restored first, so the selection handler re-queries its
        ' children against the restored row.
        GridPlantillaRevision.CancelData()
        Me.Grid_SelectionChanged(Me.Grid, New EventArgs)
        Me.GridPlantillaDetalle.CancelData()
        ' After the detail edits are discarded, the revision handler re-queries the details and
        ' recomputes the lock.
        GridPlantillaRevision_SelectionChanged(Me.GridPlantillaRevision, New EventArgs)
    End Sub

    Public Overrides Sub UpdateData(Optional ByVal EndCurrentEdit As Boolean = True)
        ' The base save can move the header selection, so the row index is saved and restored
        ' around it.
        Dim Posicion As Integer = CType(Me.Grid, Janus.Windows.GridEX.GridEX).Row
        MyBase.UpdateData(EndCurrentEdit)
        CType(Me.Grid, Janus.Windows.GridEX.GridEX).Row = Posicion
        ' Pending detail edits are dropped and the details are re-queried from the current
        ' revision, so the grid reflects what was saved.
        Me.GridPlantillaDetalle.CancelData()
        GridPlantillaRevision_SelectionChanged(Me.GridPlantillaRevision, New EventArgs)
    End Sub

#End Region

End Class
