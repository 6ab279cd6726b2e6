' Maintains the risk evaluations of the record keyed by the company, section and trade text boxes.
' A revisions grid drives a detail grid: each revision selection re-queries the detail rows for
' that IdEvaluacionRev. Each revision's Estado decides whether the detail can be edited. The
' toolbar actions create an evaluation, create a revision or delete the evaluation, and each
' reloads the record afterwards so both grids show the new state. Option Compare Text makes every
' string comparison here case-insensitive, which affects the changed-text checks before values are
' written back.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.ComponentModel

Public Class MntoEvaluacionRiesgosOficio

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        ' Links the detail grid to the revisions grid through IdEvaluacionRev, so detail rows
        ' follow the current revision; the grids exist only after InitializeComponent, so this
        ' must come after it.
        Me.GridEvalOficioDetalle.ParentData = Me.GridEvalOficioRevision
        Me.GridEvalOficioDetalle.LinkFields = New String() {"IdEvaluacionRev"}
        Me.GridEvalOficioDetalle.ParentLinkFields = New String() {"IdEvaluacionRev"}

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region " Código generado por el Diseñador de Windows Forms "


    Private Sub MntoEvaluacionRiesgosOficio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs only at runtime, so the designer does not execute enum loading, action registration
        ' or format creation.
        If Not Me.DesignMode Then
            Me.LoadEnums()
            Me.LoadGridActions()
            Me.LoadFormatos()
            Me.ConfigResize()
        End If
    End Sub

    Private Sub MntoEvaluacionRiesgosOficio_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.ConfigResize()
    End Sub

    Private Sub ConfigResize()
        ' Gives the revision panel a fifth of the height left below the top panel, e.g. form 803
        ' and top 300 give 503 / 5 = 100.6, which the implicit conversion to Integer rounds to
        ' 101.
        Me.pnlRevision.Height = ((Me.Height - Me.pnlTop.Height) / 5)
    End Sub

#End Region

#Region " Carga de Enums "

    Private Sub LoadEnums()
        ' Fills the Estado and TipoRevision column value lists from the named enums, so the cells
        ' show enum names rather than raw numbers.
        EnumData.PopulateValueList("enumModificable", Me.GridEvalOficioRevision.Columns("Estado"))
        EnumData.PopulateValueList("enumTipoRevision", Me.GridEvalOficioDetalle.Columns("TipoRevision"))
    End Sub

#End Region

#Region " Crear Actions "

    Private Sub LoadGridActions()
        ' Registers the three form actions; the separator places Delete apart from the two
        ' creation actions.
        Me.FormActions.Add("Nueva Evaluación", New ActionProcedure(AddressOf Me.AccionNuevaEvaluacion), _
                            ExpertisApp.GetIcon("note_add.ico"))
        Me.FormActions.Add("Nueva Revisión", New ActionProcedure(AddressOf Me.AccionNuevaRevision), _
                            ExpertisApp.GetIcon("note.ico"))

        Me.AddSeparator()

        Me.FormActions.Add("Borrar Evaluación", New ActionProcedure(AddressOf Me.AccionBorrarEvaluacion), _
                            ExpertisApp.GetIcon("note_delete.ico"))
    End Sub

    Private Sub LoadFormatos()
        GridFormatStyle.CrearFormatos(Me.GridEvalOficioDetalle, GridFormatStyle.TipoFormato.Evaluacion, True)
    End Sub


    ''' <summary>
    ''' Asks for a revision date, then for confirmation, then runs NuevaRevision for the current
    ''' company, section and trade and reloads the record. Cancelling the date dialog shows a
    ''' cancellation notice; answering No to the confirmation does nothing.
    ''' </summary>
    Private Sub AccionNuevaRevision()
        Dim fNuevaRevision As New frmNuevaRevisionOficio
        If fNuevaRevision.ShowDialog() = DialogResult.OK Then
            If ExpertisApp.GenerateMessage("Se generará una nueva revisión de la Sección '|' y Oficio '|'. ¿Desea continuar?", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, Me.txtIdSeccion.Text, Me.txtIdOficio.Text) = DialogResult.Yes Then

                Me.Cursor = Cursors.WaitCursor
                ' An empty date picker value is replaced by DateTime.MinValue before it is passed
                ' to the task.
                Dim oData As New dataAddRevisionEvaluacion(Me.txtIdEmpresa.Text, Me.txtIdSeccion.Text, Me.txtIdOficio.Text, CDate(Nz(fNuevaRevision.cbxFechaRevision.Value, CDate(System.DateTime.MinValue))))
                ExpertisApp.ExecuteTask(Of dataAddRevisionEvaluacion, DataTable)(AddressOf ProcesosEvaluacionRiesgos.NuevaRevision, oData)
                Me.Cursor = Cursors.Default
                ExpertisApp.GenerateMessage("Los registros de la nueva revisión se han generado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Dim oFilter As New Filter
                oFilter.Add("IdEmpresa", Me.txtIdEmpresa.Text)
                oFilter.Add("IdSeccion", Me.txtIdSeccion.Text)
                oFilter.Add("IdOficio", Me.txtIdOficio.Text)
                ' Re-reads the same record so the revisions grid includes the newly generated
                ' revision.
                Me.GotoRecord(DataProviderActions.RetrieveData, oFilter, Nothing)
            End If
        Else
            ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Prepares the new-evaluation dialog with the record keys, the template when the header row
    ''' has one, and the next revision number.
    ''' </summary>
    Private Sub AccionNuevaEvaluacion()
        If ExpertisApp.GenerateMessage("Se generará una nueva Evaluación. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim fNuevaEvaluacion As New frmNuevaEvaluacionOficio
            fNuevaEvaluacion.IDEmpresa = Me.txtIdEmpresa.Text
            fNuevaEvaluacion.IDSeccion = Me.txtIdSeccion.Text
            fNuevaEvaluacion.IDOficio = Me.txtIdOficio.Text

            If Length(Me.CurrentRow("IDPlantilla")) > 0 Then
                fNuevaEvaluacion.IDPlantilla = Me.CurrentRow("IDPlantilla")
            End If

            ' The number is taken from the selected revision row, e.g. selected NumRev 3 gives 4;
            ' with no revisions it starts at 1.
            If Me.GridEvalOficioRevision.RowCount > 0 Then
                fNuevaEvaluacion.IDEvaluacionRev = Me.GridEvalOficioRevision.Value("IDEvaluacionRev")
                fNuevaEvaluacion.NumRev = Me.GridEvalOficioRevision.Value("NumRev") + 1
            Else
                fNuevaEvaluacion.NumRev = 1
            End If

            ' Any result other than Cancel counts as done: pending revision edits are discarded
            ' and the record is retrieved again.
            If fNuevaEvaluacion.ShowDialog() <> DialogResult.Cancel Then
                Me.GridEvalOficioRevision.CancelData()
                Dim oFilter As New Filter
                oFilter.Add("IdEmpresa", Me.txtIdEmpresa.Text)
                oFilter.Add("IdSeccion", Me.txtIdSeccion.Text)
                oFilter.Add("IdOficio", Me.txtIdOficio.Text)
                Me.RetrieveData(DataProviderActions.RetrieveData, oFilter, Nothing)
            End If
        End If
    End Sub

    Private Sub AccionBorrarEvaluacion()
        If ExpertisApp.GenerateMessage("Se borrará la Evaluación. ¿Desesa continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            ' Deletes by the keys of the current header row, then reloads with equality filters on
            ' those same keys.
            Dim oDataBorrar As New dataBorrarEvaluacion(Me.CurrentRow("IDEmpresa"), Me.CurrentRow("IDSeccion"), Me.CurrentRow("IDOficio"))
            ExpertisApp.ExecuteTask(Of dataBorrarEvaluacion)(AddressOf ProcesosEvaluacionRiesgos.BorrarEvaluacion, oDataBorrar)
            ExpertisApp.GenerateMessage("Evaluación borrada correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Dim oFilter As New Filter
            oFilter.Add("IDEmpresa", FilterOperator.Equal, Me.CurrentRow("IDEmpresa"))
            oFilter.Add("IDSeccion", FilterOperator.Equal, Me.CurrentRow("IDSeccion"))
            oFilter.Add("IDOficio", FilterOperator.Equal, Me.CurrentRow("IDOficio"))
            Me.RetrieveData(DataProviderActions.RetrieveData, oFilter, Nothing)
            ' Calls the selection handler directly so the detail grid, its label and its lock
            ' state match the reloaded revisions.
            GridEvalOficioRevision_SelectionChanged(Me.GridEvalOficioRevision, New EventArgs)
        End If
    End Sub

#End Region


    Private Sub MntoEvaluacionRiesgosOficio_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles MyBase.SetPredefinedFilter
        ' Restricts the form's predefined search to records whose EvalRiesgo flag is true.
        e.Filter.Add(New BooleanFilterItem("EvalRiesgo", True))
    End Sub


#Region " Eventos Asociados Controles "


    Private Sub MntoEvaluacionRiesgosOficio_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles MyBase.Navigated
        ' After moving to another record, refreshes the detail grid and lock state for that
        ' record's current revision.
        GridEvalOficioRevision_SelectionChanged(Me.GridEvalOficioRevision, New EventArgs)
    End Sub

    Private Sub GridEvalOficioRevision_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEvalOficioRevision.SelectionChanged
        ' Loads detail rows only when a revision is selected and has an id; otherwise the detail
        ' grid is cleared. Pending detail edits are discarded before the new query.
        If Me.GridEvalOficioRevision.RowCount > 0 AndAlso Length(Me.GridEvalOficioRevision.Value("IdEvaluacionRev")) > 0 Then
            Me.GridEvalOficioDetalle.CancelData()
            Dim oFilter As New Filter
            oFilter.Add(New NumberFilterItem("IdEvaluacionRev", Me.GridEvalOficioRevision.GetValue("IdEvaluacionRev")))
            Me.GridEvalOficioDetalle.ReQuery(oFilter)
        Else
            Me.GridEvalOficioDetalle.DataSource = Nothing
        End If

        Me.lblDetalleRevision.Text = "Detalle Revisión Nº " & Me.GridEvalOficioRevision.GetValue("NumRev")
        Me.BloquearOficioDetalle()
    End Sub

    ''' <summary>
    ''' Editing the approval date sets the revision state. Any non-empty value gives Modificado and
    ''' an empty value gives Borrador. The detail lock is re-applied at once, so entering a date
    ''' locks the detail right away.
    ''' </summary>
    Private Sub GridEvalOficioRevision_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridEvalOficioRevision.UpdatingCell
        With Me.GridEvalOficioRevision
            Select Case e.Column.Key
                Case "FechaAprobacion"
                    If Length(e.Value) > 0 Then
                        .Value("Estado") = enumModificable.Modificado
                    Else
                        .Value("Estado") = enumModificable.Borrador
                    End If
                    Me.BloquearOficioDetalle()
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Editing is allowed only while the selected revision is in Borrador. In that case the
    ''' revision can be deleted, and detail rows can be added, edited and deleted. The five lookup
    ''' columns also show ellipsis buttons. With no revisions or any other state, all of these are
    ''' switched off.
    ''' </summary>
    Private Sub BloquearOficioDetalle()
        Dim InheritableBoolAction As Janus.Windows.GridEX.InheritableBoolean = Janus.Windows.GridEX.InheritableBoolean.False

        If Not Me.GridEvalOficioRevision Is Nothing AndAlso Me.GridEvalOficioRevision.RowCount > 0 Then
            If Me.GridEvalOficioRevision.Value("Estado") = enumModificable.Borrador Then
                InheritableBoolAction = Janus.Windows.GridEX.InheritableBoolean.True
            End If
        End If

        Me.GridEvalOficioRevision.AllowDelete = InheritableBoolAction

        With Me.GridEvalOficioDetalle
            .AllowAddNew = InheritableBoolAction
            .AllowEdit = InheritableBoolAction
            .AllowDelete = InheritableBoolAction

            If InheritableBoolAction = Janus.Windows.GridEX.InheritableBoolean.True Then
                .Columns("IDRiesgo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                .Columns("IDProbabilidad").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                .Columns("IDConsecuencia").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                .Columns("IDAccion").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                .Columns("IDResponsable").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
            Else
                .Columns("IDRiesgo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                .Columns("IDProbabilidad").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                .Columns("IDConsecuencia").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                .Columns("IDAccion").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                .Columns("IDResponsable").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            End If
        End With
    End Sub

    Private Sub GridEvalOficioDetalle_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridEvalOficioDetalle.FormattingRow
        If Length(e.Row.Cells("IdEvaluacion").Value) > 0 Then
            ' Picks the style named FMT plus the evaluation id, e.g. IdEvaluacion 3 uses "FMT3".
            ' The same style is applied to both the id cell and the level cell.
            e.Row.Cells("IdEvaluacion").FormatStyle = Me.GridEvalOficioDetalle.FormatStyles.Item("FMT" & e.Row.Cells("IdEvaluacion").Value)
            e.Row.Cells("NivelEvaluacion").FormatStyle = Me.GridEvalOficioDetalle.FormatStyles.Item("FMT" & e.Row.Cells("IdEvaluacion").Value)
        End If
    End Sub

    Private Sub GridEvalOficioDetalle_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridEvalOficioDetalle.ColumnButtonClick
        With Me.GridEvalOficioDetalle
            Select Case e.Column.Key
                Case "Descripcion", "DescAccion"
                    ' The text editor is read-only unless the selected revision is still a draft.
                    Dim bModificable As Boolean = Me.GridEvalOficioRevision.Value("Estado") = enumModificable.Borrador
                    Dim sObservaciones As String = AbrirObservaciones(.Value(e.Column.Key) & String.Empty, e.Column.Caption, bModificable)
                    ' The value is written back only when it differs; under Option Compare Text a
                    ' change in letter case alone counts as equal and is not written.
                    If .Value(e.Column.Key) & String.Empty <> sObservaciones Then
                        .SetValue(e.Column.Key, sObservaciones)
                    End If
            End Select
        End With
    End Sub

#End Region

    ''' <summary>
    ''' Builds the report source only when the form holds data; otherwise the report is cancelled.
    ''' Only non-empty key boxes become filters. If the view returns no rows, no data source is
    ''' assigned.
    ''' </summary>
    Private Sub MntoEvaluacionRiesgosOficio_SetReportDataSource(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles MyBase.SetReportDataSource
        If Not Me.CurrentData Is Nothing AndAlso Me.CurrentData.Rows.Count > 0 Then

            Dim oFilter As New Filter
            If Len(Me.txtIdEmpresa.Text) > 0 Then oFilter.Add(New StringFilterItem("IDEmpresa", Me.txtIdEmpresa.Text))
            If Len(Me.txtIdSeccion.Text) > 0 Then oFilter.Add(New StringFilterItem("IDSeccion", Me.txtIdSeccion.Text))
            If Len(Me.txtIdOficio.Text) > 0 Then oFilter.Add(New StringFilterItem("IDOficio", Me.txtIdOficio.Text))
            Dim oDataTable As DataTable = New BE.DataEngine().Filter("vRHrptMntoEvaluacionRiesgoOficio", oFilter)

            If Not oDataTable Is Nothing AndAlso oDataTable.Rows.Count > 0 Then
                ' The R, G and B columns are made writable so the loop can overwrite them with the
                ' colour components.
                oDataTable.Columns("R").ReadOnly = False
                oDataTable.Columns("G").ReadOnly = False
                oDataTable.Columns("B").ReadOnly = False

                Dim oRow As DataRow
                For Each oRow In oDataTable.Rows
                    If Length(oRow("ColorEvaluacion")) > 0 Then
                        Dim oColor As System.Drawing.Color = New System.Drawing.Color
                        ' ColorEvaluacion is read as a Win32 COLORREF whose low byte is red, e.g.
                        ' 255 gives R=255, G=0, B=0.
                        oColor = System.Drawing.ColorTranslator.FromWin32(oRow("ColorEvaluacion"))
                        oRow("R") = oColor.R
                        oRow("G") = oColor.G
                        oRow("B") = oColor.B
                    End If
                Next

                e.DataSource = oDataTable
            End If
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub btnObservaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnObservaciones.Click
        ' Observations open read-only, unlike the materials and machinery texts, which pass True
        ' and can be edited.
        Dim sObservaciones As String = AbrirObservaciones(Me.txtTexto.Text & String.Empty, Me.lblObservaciones.Text, False)
        If Me.txtTexto.Text & String.Empty <> sObservaciones Then Me.txtTexto.Text = sObservaciones
    End Sub

    Private Sub btnMateriales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMateriales.Click
        Dim sMateriales As String = AbrirObservaciones(Me.txtMateriales.Text & String.Empty, Me.lblMateriales.Text, True)
        If Me.txtMateriales.Text & String.Empty <> sMateriales Then Me.txtMateriales.Text = sMateriales
    End Sub

    Private Sub btnMaquinaria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaquinaria.Click
        Dim sMaquinaria As String = AbrirObservaciones(Me.txtMaquinaria.Text & String.Empty, Me.lblMaquinaria.Text, True)
        If Me.txtMaquinaria.Text & String.Empty <> sMaquinaria Then Me.txtMaquinaria.Text = sMaquinaria
    End Sub

    ''' <summary>
    ''' Saves through the base class while keeping the user's revision selection. The row index is
    ''' restored after the save, and the detail grid and lock state are refreshed for it.
    ''' </summary>
    Public Overrides Sub UpdateData(Optional ByVal EndCurrentEdit As Boolean = True)
        Dim iRow As Integer = Me.GridEvalOficioRevision.Row
        MyBase.UpdateData(EndCurrentEdit)
        Me.GridEvalOficioRevision.Row = iRow
        Me.GridEvalOficioRevision_SelectionChanged(Me.GridEvalOficioRevision, New EventArgs)
    End Sub
End Class
