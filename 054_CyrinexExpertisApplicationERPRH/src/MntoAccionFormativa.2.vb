' Drives a maintenance form for training actions. On load it fills the year combo, registers
' toolbar and grid actions, binds list sources, creates the grouping search and, last, applies any
' incoming parameters so that an add request starts a new record with its group and year fixed.
' Changes to the participant grid keep a participant total in step, and that total feeds the real
' participant count while the record is new and marked as done. Toolbar actions hand work to
' business tasks, then navigate to or requery the results. UpdateData blocks saves with
' inconsistent real dates.
Option Compare Text

Imports System.Data.SqlTypes
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoAccionFormativa
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' Created in LoadAdvancedSearchSettings and opened by the cmbSearchAgrupacionTripartita
    ''' button. WithEvents lets its SetPredefinedFilter and SelectionChanged handlers below run.
    ''' </summary>
    Private WithEvents AdvAgrupacionTripartita As Cyrinex.Expertis.Engine.UI.AdvancedSearch

    ''' <summary>
    ''' Runs on every activation, but acts only while the state is still None. Once the state is set
    ''' to Modified it does not repeat. The Params check limits it to forms opened with parameters.
    ''' </summary>
    Private Sub MntoAccionFormativa_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        If Not IsNothing(Params) And RecordsState = RecordsState.None Then
            RecordsState = RecordsState.Modified
            cttCodAccion.Enabled = True
        End If
    End Sub

    Private Sub MntoAccionFormativa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' LoadParams runs last because it assigns a year to cboAño, which must already be filled
        ' by RellenarComboAños.
        If Not DesignMode Then

            CommonMembers.RellenarComboAños(cboAño)
            LoadToolBarActions()
            LoadGridActions()
            LoadEnums()
            LoadAdvancedSearchSettings()
            LoadDatosDropDown()
            LoadParams()
        End If
    End Sub

    ''' <summary>
    ''' Params is expected to be a Hashtable. Only a true "ADD" entry has any effect. It creates a
    ''' record, copies "IdGrupoFormacion" and "Año" into it, and disables those controls so the
    ''' caller's group and year cannot be changed.
    ''' </summary>
    Private Sub LoadParams()

        If Not IsNothing(Params) Then
            Dim ht As Hashtable = CType(Params, Hashtable)

            If ht.ContainsKey("ADD") AndAlso CBool(ht("ADD")) Then
                AddNew()
                CurrentRow.Item("IdGrupoFormacion") = ht.Item("IdGrupoFormacion")
                advIdGrupoFormacion.Value = ht.Item("IdGrupoFormacion")
                advIdGrupoFormacion.Enabled = False
                cboAño.Value = ht.Item("Año")
                cboAño.Enabled = False
                cttCodAccion.Enabled = True
                RecordsState = RecordsState.Modified
            End If
        End If
    End Sub

    Private Sub LoadToolBarActions()
        ' Actions are added in this order, with a separator between copying and survey generation.
        FormActions.Add("Copia Acción Formativa", AddressOf AccionCopiaAccionFormativa, ExpertisApp.GetIcon("copy.ico"))

        AddSeparator()
        FormActions.Add("Generar Encuestas", AddressOf AccionADDEncuestas, ExpertisApp.GetIcon("book_blue_add.ico"))
    End Sub

    Private Sub LoadGridActions()

        GridParticipantes.Actions.Add("Abrir Ficha Trabajador", AddressOf AccionAbrirFichaTrabajador, ExpertisApp.GetIcon("businessman.ico"))

    End Sub

    Private Sub LoadEnums()
        cmbTipoOrigen.DataSource = New EnumData("enumRHTipoFormacion")
    End Sub

    Private Sub LoadAdvancedSearchSettings()
        AdvAgrupacionTripartita = New AdvancedSearch()
        AdvAgrupacionTripartita.EntityName = "RHAgrupacionTripartita"
    End Sub

    ''' <summary>
    ''' Binds the table returned by the survey-result entity's Filter call as the lookup list of the
    ''' IDResultado column in the survey grid.
    ''' </summary>
    Private Sub LoadDatosDropDown()
        Dim DT As DataTable
        Dim oDataPrev As New RHEncuestaResultado
        DT = oDataPrev.Filter
        Dim LComboRes As Janus.Windows.GridEX.GridEXDropDown
        LComboRes = Me.GridEncuestas.Columns("IDResultado").DropDown
        LComboRes.SetDataBinding(DT, String.Empty)

    End Sub


    ''' <summary>
    ''' Seeds the copy dialog with the current counter, group and year. On OK it runs the copy task
    ''' for the current IDAccion with the dialog's choices. The returned log is turned into a new
    ''' action id, and only a positive id moves the form to that record.
    ''' </summary>
    Private Sub AccionCopiaAccionFormativa()
        Dim frm As New frmCopiaAccionFormativa
        frm.advIdContador.Value = CurrentRow("IDContador")
        frm.IdGrupoFormacion = advIdGrupoFormacion.Text
        frm.Año = cboAño.Value
        If frm.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Dim data As New RHAccionFormacion.dataCopiaAccionesFormativas(CInt(CurrentRow("IDAccion")), frm.IdGrupoFormacion, frm.Año, frm.IdContador, True, frm.NAccion)
            Dim oLog As LogProcess = ExpertisApp.ExecuteTask(Of RHAccionFormacion.dataCopiaAccionesFormativas, LogProcess)(AddressOf RHAccionFormacion.CopiaAccionesFormativas, data)
            Me.Cursor = Cursors.Default

            Dim NewAccion As Integer = General.TratarResultadoCopiaAccionFormativa(oLog)

            If NewAccion > 0 Then
                GotoRecord(DataProviderActions.Filter, New NumberFilterItem("IdAccion", NewAccion))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tells the dialog the current action and how many surveys to expect, which is one per
    ''' participant row. On OK it passes every participant's IDOperario as a recipient, then
    ''' requeries so the new surveys appear. Cancelling only shows a message.
    ''' </summary>
    Private Sub AccionADDEncuestas()
        Dim frm As New frmGeneraEncuesta
        frm.AccionFormativa = CurrentRow("IDAccion")
        frm.EncuestasAGenerar = GridParticipantes.RowCount
        If frm.ShowDialog = DialogResult.OK Then
            ' A bound of -1 gives a zero-length array, so UBound starts at -1. The first ReDim
            ' makes index 0; for example, three participant rows end with UBound 2 and three
            ' recipients.
            Dim Destinatarios(-1) As String
            For Each dr As DataRow In CType(GridParticipantes.DataSource, DataTable).Rows
                ReDim Preserve Destinatarios(UBound(Destinatarios) + 1)
                Destinatarios(UBound(Destinatarios)) = dr.Item("IDOperario")
            Next
            ' Nz sends 0 when no action is chosen in the dialog. The participant count sent is the
            ' grid's RowCount, matching the recipient array length.
            Dim Datos As New RHEncuesta.infoEncuesta(frm.AdvIDTipoEncuesta.Value, _
                                           frm.cbxFecha.Value, _
                                           frm.txtObjetivo.Text, _
                                           frm.AdvIDEmpresa.Text, _
                                           frm.AdvIDSeccion.Text, _
                                           Nz(frm.AdvIDAccion.Value, 0), _
                                           GridParticipantes.RowCount, _
                                           frm.chkAnonima.Checked, _
                                           RHEncuesta.infoEncuesta.enumOrigenEncuesta.AccionFormativa, _
                                           Destinatarios)
            ExpertisApp.ExecuteTask(Of RHEncuesta.infoEncuesta)(AddressOf RHEncuesta.GenerarEncuestas, Datos)
            ExpertisApp.GenerateMessage("Encuestas generadas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Requery.InvokeOnClick()
        Else
            ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub AccionAbrirFichaTrabajador()
        ' Opens the worker form filtered to the IDOperario of the participant row currently
        ' selected in the grid.
        ExpertisApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", GridParticipantes.Value("IDOperario")))

    End Sub

    ''' <summary>
    ''' Recomputes the participant total for the record just shown, since the grid add, update and
    ''' delete events do not fire on navigation.
    ''' </summary>
    Private Sub MntoAccionFormativa_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        GridParticipantes_RecordAddedUpdatedDeleted(Me.GridParticipantes, Nothing)
    End Sub

    ''' <summary>
    ''' Checks that a typed modality exists by temporarily filtering the combo's own DataView. An
    ''' empty value is skipped. When no row matches, e.Cancel keeps focus on the combo. The filter
    ''' is cleared in both cases, so the dropdown again lists every row.
    ''' </summary>
    Private Sub cmbIDModalidad_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbIDModalidad.Validating
        If Length(cmbIDModalidad.Value) > 0 Then
            Dim dv As DataView = CType(cmbIDModalidad.DataSource, DataView)
            dv.RowFilter = New Engine.StringFilterItem("IDModalidad", FilterOperator.Equal, cmbIDModalidad.Value).Compose(New Engine.AdoFilterComposer)
            If dv.Count = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("La Modalidad no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            dv.RowFilter = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Same existence check as for modality, applied to the level combo's DataView on IDNivel.
    ''' </summary>
    Private Sub cmbIDNivel_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbIDNivel.Validating
        If Length(cmbIDNivel.Value) > 0 Then
            Dim dv As DataView = CType(cmbIDNivel.DataSource, DataView)
            dv.RowFilter = New Engine.StringFilterItem("IDNivel", FilterOperator.Equal, cmbIDNivel.Value).Compose(New Engine.AdoFilterComposer)
            If dv.Count = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Nivel no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            dv.RowFilter = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Appending "" ensures a string is passed and compared. The text is written back only when the
    ''' editor returns something different.
    ''' </summary>
    Private Sub btnObjetivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnObjetivo.Click

        Dim strDes As String = General.AbrirObservaciones(Me.txtObjetivo.Text + "", Me.lblObjetivo.Text, False)
        If Me.txtObjetivo.Text + "" <> strDes Then
            Me.txtObjetivo.Text = strDes
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the box differs from the stored row value, so a value matching the row is
    ''' ignored. Unchecking asks first. Yes clears the planned fields. No re-checks the box, which
    ''' raises this event again; it now equals the row value and does nothing, so there is no loop.
    ''' </summary>
    Private Sub chbPrevisto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbPrevisto.CheckedChanged
        If Me.chbPrevisto.Checked <> CurrentRow("Previsto") Then

            If Not Me.chbPrevisto.Checked Then
                Dim Response As DialogResult = ExpertisApp.GenerateMessage("¿Está seguro que desea eliminar los valores previstos?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If (Response = DialogResult.Yes) Then
                    Me.txtPeriodoPrev.Text = String.Empty
                    Me.ntbHorasDuracionPrev.Value = 0
                    Me.ntbCostePrev.Value = 0
                    Me.ntbNumParticipantesPrev.Value = 0
                    Me.chbPrevisto.Checked = False
                Else
                    Me.chbPrevisto.Checked = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checking refreshes the total and copies it into the real participant count. Unchecking asks
    ''' before clearing every real field, including dates, costs, satisfaction and effectiveness.
    ''' Answering No restores the check, following the same re-entry pattern as chbPrevisto.
    ''' </summary>
    Private Sub chbRealizado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbRealizado.CheckedChanged
        If Me.chbRealizado.Checked <> CurrentRow("Realizado") Then
            If Me.chbRealizado.Checked Then
                GridParticipantes_RecordAddedUpdatedDeleted(Me.GridParticipantes, Nothing)
                Me.ntbNumParticipantesReal.Value = ntbTotalParticipantes.Value
            ElseIf Not Me.chbRealizado.Checked Then
                Dim Response As DialogResult = ExpertisApp.GenerateMessage("¿Está seguro que desea eliminar los valores reales?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If (Response = DialogResult.Yes) Then
                    Me.txtFormador.Text = String.Empty
                    Me.clbFechaInicioReal.Value = DBNull.Value
                    Me.clbFechaFinReal.Value = DBNull.Value
                    Me.ntbHorasDuracionReal.Value = 0
                    Me.txtLugar.Text = String.Empty
                    Me.txtHorario.Text = String.Empty
                    Me.ntbNumParticipantesReal.Value = 0
                    Me.ntbCosteDocumentacion.Value = 0
                    Me.ntbCosteFormador.Value = 0
                    Me.ntbCosteFuncionamiento.Value = 0
                    Me.ntbCosteMateriales.Value = 0
                    Me.ntbCosteOtros.Value = 0
                    Me.ntbCosteParticipantes.Value = 0
                    Me.ntbCosteTotal.Value = 0
                    Me.ntbSatisfaccion.Value = 0
                    Me.txtEficacia.Text = String.Empty
                    Me.chbRealizado.Checked = False
                Else
                    Me.chbRealizado.Checked = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' An end date requires a start date, and the end may not precede the start. For example, start
    ''' on the 10th and end on the 5th gives a message and no save. Only a passing record is saved
    ''' and then requeried.
    ''' </summary>
    Public Overrides Sub UpdateData(Optional ByVal EndCurrentEdit As Boolean = True)
        Dim Cancel As Boolean
        If Length(clbFechaFinReal.Value) > 0 Then
            If Length(clbFechaInicioReal.Value) = 0 Then
                ExpertisApp.GenerateMessage("Si hay una fecha de fin debe existir otra de inicio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Cancel = True
            ElseIf clbFechaFinReal.Value < clbFechaInicioReal.Value Then
                ExpertisApp.GenerateMessage("La fecha de inicio tiene que ser anterior a la fecha de fin.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Cancel = True
            End If
        End If
        If Not Cancel Then
            MyBase.UpdateData(EndCurrentEdit)
            Me.Requery.InvokeOnClick()
        End If
    End Sub

    Private Sub GridParticipantes_AdvSearchSetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridParticipantes.AdvSearchSetPredefinedFilter
        With Me.GridParticipantes
            Select Case e.Key
                ' Option Compare Text makes these Select Case string matches case-insensitive, so
                ' "IdOperario" also matches a key of "IDOperario". The worker search then excludes
                ' candidates.
                Case "IdOperario"
                    e.Filter.Add(New BooleanFilterItem("Candidato", False))
                ' A section search needs the row's company. Without one, NoRowsFilterItem makes
                ' the search return nothing. Categories, by contrast, stay unrestricted when no
                ' company is set.
                Case "IDSeccion"
                    If Length(.Value("IDEmpresa")) > 0 Then
                        e.Filter.Add(New StringFilterItem("IDEmpresa", .Value("IDEmpresa")))
                    Else
                        e.Filter.Add(New NoRowsFilterItem)
                    End If
                Case "IDCategoria"
                    If Length(.Value("IDEmpresa")) > 0 Then
                        e.Filter.Add(New StringFilterItem("IDEmpresa", .Value("IDEmpresa")))
                    End If
            End Select
        End With
    End Sub

    Private Sub GridParticipantes_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles GridParticipantes.AdvSearchSelectionChanged
        With Me.GridParticipantes
            Select Case e.Key
                ' Section depends on company, so choosing a different company clears the section
                ' and its description.
                Case "IDEmpresa"
                    .Value("IDSeccion") = DBNull.Value
                    .Value("DescSeccion") = DBNull.Value
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Handles grid add, update and delete, and is also called from navigation and the Realizado
    ''' box. An empty grid yields 0 either way. The real count follows the total only for new
    ''' records marked done, so saved records keep their stored real count.
    ''' </summary>
    Private Sub GridParticipantes_RecordAddedUpdatedDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridParticipantes.RecordAdded, GridParticipantes.RecordUpdated, GridParticipantes.RecordsDeleted
        If Me.GridParticipantes.RowCount > 0 Then
            Me.ntbTotalParticipantes.Value = Me.GridParticipantes.RowCount
        Else
            Me.ntbTotalParticipantes.Value = 0
        End If
        If Me.chbRealizado.Checked AndAlso Me.RecordsState = RecordsState.Added Then
            Me.ntbNumParticipantesReal.Value = Me.ntbTotalParticipantes.Value
        End If
    End Sub

    ''' <summary>
    ''' Unchecking clears the chosen grouping. The search button is enabled only while the box is
    ''' checked.
    ''' </summary>
    Private Sub chbSubvencionadaTripartita_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSubvencionadaTripartita.CheckedChanged
        If Not Me.chbSubvencionadaTripartita.Checked Then
            Me.advIdAgrupacionTripartita.Value = DBNull.Value
        End If
        Me.cmbSearchAgrupacionTripartita.Enabled = Me.chbSubvencionadaTripartita.Checked
    End Sub

    Private Sub cmbSearchAgrupacionTripartita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSearchAgrupacionTripartita.Click
        Me.AdvAgrupacionTripartita.Open()
    End Sub

    ''' <summary>
    ''' Restricts the grouping search to the selected year when one is chosen; otherwise the search
    ''' spans all years.
    ''' </summary>
    Private Sub AdvAgrupacionTripartita_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvAgrupacionTripartita.SetPredefinedFilter
        If Length(Me.cboAño.Value) > 0 Then
            e.Filter.Add(New NumberFilterItem("Año", Me.cboAño.Value))
        End If
    End Sub

    ''' <summary>
    ''' Takes the id from the first selected row and ignores an empty or missing selection.
    ''' </summary>
    Private Sub AdvAgrupacionTripartita_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvAgrupacionTripartita.SelectionChanged
        If Not IsNothing(e.Selected) AndAlso e.Selected.Rows.Count > 0 Then
            Me.advIdAgrupacionTripartita.Value = e.Selected.Rows(0)("IdAgrupacionTripartita")
        End If
    End Sub

    ''' <summary>
    ''' HitTest limits handling to clicks on cells or records, so headers are ignored. Clicking the
    ''' AbrirTexto column opens the editor on that row's Texto and writes it back only when the text
    ''' changed.
    ''' </summary>
    Private Sub GridEncuestas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEncuestas.Click
        With GridEncuestas

            Select Case .HitTest()
                Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.Record
                    Dim oColumn As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint

                    If Not IsNothing(oColumn) Then

                        Select Case oColumn.Key

                            Case "AbrirTexto"
                                Dim strDes As String = General.AbrirObservaciones(.Value("Texto") & String.Empty, .Columns("Texto").Caption, False)
                                If .Value("Texto") & String.Empty <> strDes Then
                                    .SetValue("Texto", strDes)

                                End If

                        End Select
                    End If
            End Select
        End With
    End Sub

End Class
