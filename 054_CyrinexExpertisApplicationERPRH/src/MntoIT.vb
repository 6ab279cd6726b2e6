' Maintains IT records for one operario and their detail partes, which are shown both in a grid
' and in a day calendar. On load, optional Params with key ADDIT start a new record for a given
' IDOperario. Before each navigation the calendar is emptied, and after it the calendar is
' reloaded from vMntoRHCalendarioPartes and the default NumParte is reset. New detail lines are
' blocked while the header record is new and allowed again after a save or cancel. Business
' responses set mblnAltaIT, which UpdateData reads to build a substitute-operario message before
' saving and show it afterwards. Option Compare Text makes string comparisons with = and Select
' Case in this file case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Application.ERP.XCalendar
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class MntoIT
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' Deshabilito opciones del Calendario
        Me.CldPartes.PnlOptions.Visible = False
        'habilito pasar ratón por encima del día para obtener info
        Me.CldPartes.UseSpecialToolTip = True
        ' The special popup goes with the tooltip above, so hovering or clicking a day shows its
        ' information.
        Me.CldPartes.ShowPopUpSpecial = True
        ' Days are painted by attribute, using the dsAttributes table that LoadCalendario loads
        ' from RHTipoParte.
        Me.CldPartes.PaintDayAsAttribute = True

    End Sub

    ''' <summary>
    ''' Set in MntoIT_BusinessCalled only when a response carries the AltaIT key, so it keeps its
    ''' last value between responses; UpdateData reads it.
    ''' </summary>
    Private mblnAltaIT As Boolean

    Private Sub MntoIT_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If Not Me.DesignMode Then
            ' A form opened with Params and no records state is moved to NoCurrentRow, so it does
            ' not sit in the None state.
            If Not IsNothing(Me.Params) And Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.None Then
                Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.NoCurrentRow
            End If
            ' The options panel is closed again on every activation, not only on load.
            Me.CldPartes.PnlOptions.Closed = True
            ' A pending Requery state is resolved here by simulating a click on the Requery
            ' control.
            If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Requery Then
                Me.Requery.InvokeOnClick()
            End If
        End If
    End Sub

    Private Sub MntoIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            ' LoadParams runs last, so any new record it starts is created after the grid formats
            ' and form actions already exist.
            Cyrinex.Expertis.Application.ERP.CommonClasses.GridFormatStyle.CrearFormatos(Me.GridITDetalle, Cyrinex.Expertis.Application.ERP.CommonClasses.GridFormatStyle.TipoFormato.SinGrupos, True)
            Me.LoadFormActions()
            Me.CldPartes.PnlOptions.Closed = True
            Me.LoadParams()
        End If
    End Sub

    Private Sub LoadFormActions()
        ' Registers the single form action; its handler needs a current row with IDOperario and
        ' IDOperarioIT.
        Me.FormActions.Add("Ver Calendario Operario Partes", AddressOf Me.AccionAbrirCalendarios, ExpertisApp.GetIcon("calendar.ico"))
    End Sub

    Private Sub LoadParams()
        Dim ht As Hashtable = Me.Params
        If Not IsNothing(ht) Then
            ' CBool of a Nothing value gives False, so a missing or null ADDIT value opens the
            ' form normally.
            If ht.ContainsKey("ADDIT") AndAlso _
               CBool(Nz(ht.Item("ADDIT"), Nothing)) Then
                Me.AddNew()
                ' Detail lines cannot be added until the new header is saved; RecordCanceled and
                ' UpdateData switch this back to True.
                Me.GridITDetalle.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                '
                Me.advIdOperario.Text = CStr(ht("IDOperario"))
                ' The value is written both to the search box and to the bound row, so the display
                ' and the record agree before the save.
                Me.CurrentRow("IDOperario") = ht("IDOperario")
                Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.POSTNew
            End If
        End If
    End Sub

    Private Sub AccionAbrirCalendarios()
        Dim f As New frmCalendarioPartes
        f.IDOperario = CStr(CurrentRow("IDOperario"))
        f.DescOperario = Me.ulDescOperario.Text
        f.IDOperarioIT = CInt(CurrentRow("IDOperarioIT"))
        ' The dialog is modal and is disposed on return; the requery then picks up any partes
        ' changed inside it.
        f.ShowDialog()
        f.Dispose()
        Me.Requery.InvokeOnClick()
    End Sub

    Private Sub MntoIT_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        Me.LoadCalendario()
        Me.NumParteSiguiente()

        ' Or evaluates both sides, and a null Incidente counts as False. Example: an empty end
        ' date with Incidente False enables the Abierta check.
        If Length(Me.cbxFechaFin.Value) > 0 Or Nz(Me.CurrentRow("Incidente"), False) Then
            Me.chkAbierta.Enabled = False
        Else
            Me.chkAbierta.Enabled = True
        End If

    End Sub

    Private Sub MntoIT_Navigating(ByVal sender As Object, ByVal e As NavigatingEventArgs) Handles MyBase.Navigating
        ' Before leaving a record, a loaded calendar gets an empty table with the same four
        ' columns, so the previous operario's days are no longer shown.
        If Not CldPartes.dsCalendar Is Nothing Then
            Dim dsCalendarData As New DataTable
            dsCalendarData.Columns.Add("IDOperario", GetType(String))
            dsCalendarData.Columns.Add("FechaInicioIT", GetType(Date))
            dsCalendarData.Columns.Add("IDTipoIT", GetType(String))
            dsCalendarData.Columns.Add("IDTipoDia", GetType(Integer))
            CldPartes.RefreshCalendar(dsCalendarData, False)
        End If
    End Sub

    Private Sub MntoIT_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordAdding
        Me.GridITDetalle.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
    End Sub

    Private Sub MntoIT_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordCanceled
        Me.GridITDetalle.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
    End Sub

    ''' <summary>
    ''' The message is built before the base save, so its lookup sees the data as it was before this
    ''' save, and it is shown only after the save returns. If the base save throws, the message is
    ''' not shown and the grid stays locked.
    ''' </summary>
    Public Overrides Sub UpdateData(Optional ByVal EndCurrentEdit As Boolean = True)
        Dim msg As String = String.Empty
        If Me.mblnAltaIT And Length(Me.advIDOperarioSustituto.Text) > 0 Then
            msg = GeneraMensajeOperariosSustitutos()
        End If

        MyBase.UpdateData(EndCurrentEdit)

        ' Pasado al realizar la grabación del IT
        If Length(msg) > 0 Then
            ExpertisApp.GenerateMessage(msg, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Re-enables detail lines that were blocked while the header was new, and then requeries
        ' the form.
        Me.GridITDetalle.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Requery.InvokeOnClick()
    End Sub

    ''' <summary>
    ''' Returns an empty string when the view has no row for the operario, which makes UpdateData
    ''' skip the message. Otherwise it names either the single substitute or the substitute followed
    ''' by that substitute's own substitutes, one per line.
    ''' </summary>
    Private Function GeneraMensajeOperariosSustitutos() As String
        Dim msg As String = String.Empty
        Dim Data As DataTable
        Dim filter As New Cyrinex.Expertis.Engine.Filter
        filter.Add(New StringFilterItem("IDOperario", advIdOperario.Text))

        Data = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vRHGetOperariosSustitutosDelSustitutoIT", filter)

        If Not Data Is Nothing AndAlso Data.Rows.Count > 0 Then
            Dim Operario As String = advIdOperario.Text & " - " & Me.ulDescOperario.Text
            Dim strOpSustituto As String = advIDOperarioSustituto.Text & " - " & Me.ulDescOperarioSustituto.Text

            Dim MsgSustitutosSustituto As String = String.Empty
            msg = "Al cerrar la IT del Operario '" & Operario & " ' se deberán dar de baja "
            If Length(Data.Rows(0)("SustitutosDelSustituto")) > 0 Then
                ' The ID list is split on commas and used exactly as split. The message lists IDs
                ' in this list order, not in the order of the RHOperario result.
                Dim arrIDOperarios() As String = Split(CStr(Data.Rows(0)("SustitutosDelSustituto")), ",")
                Dim dt As DataTable = New Cyrinex.Expertis.Business.RH.RHOperario().Filter(New InListFilterItem("IDOperario", arrIDOperarios, FilterType.String))
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    ' Every line is indented by 20 spaces. Example: with IDs "12,15", the lines
                    ' are the substitute, then "12 - desc" and "15 - desc".
                    MsgSustitutosSustituto = Space(20) & strOpSustituto
                    For Each strIdOp As String In arrIDOperarios
                        MsgSustitutosSustituto = MsgSustitutosSustituto & vbCrLf & Space(20)
                        ' Narrows the default view to one ID so that its first row supplies that
                        ' operario's description.
                        dt.DefaultView.RowFilter = "IDOperario = '" & strIdOp & "'"
                        MsgSustitutosSustituto = MsgSustitutosSustituto & strIdOp & " - " & dt.DefaultView(0)("DescOperario")
                    Next strIdOp
                End If
                msg = msg + " los Contratos de los Operarios sustitutos siguientes: " & vbCrLf & MsgSustitutosSustituto
            Else
                msg = msg & " el Contrato del Operario sustituto ' " & strOpSustituto & "'."
            End If
        End If
        Return msg
    End Function

    ''' <summary>
    ''' The section search is filtered by company, so a section picked under the previous company is
    ''' cleared.
    ''' </summary>
    Private Sub advIDEmpresa_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles advIDEmpresa.Validated
        Me.advIDSeccion.Text = String.Empty
        Me.ulDescSeccion.Text = String.Empty

    End Sub

    Private Sub advIDSeccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDSeccion.SetPredefinedFilter
        If Length(Me.advIDEmpresa.Value) > 0 Then
            e.Filter.Add(New StringFilterItem("IdEmpresa", Me.advIDEmpresa.Value))
        End If
    End Sub

    Private Sub advIDOperarioSustituto_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDOperarioSustituto.SetPredefinedFilter
        ' Substitute operarios are limited to the chosen company, the same way sections are; with
        ' no company, the search is not restricted.
        If Length(Me.advIDEmpresa.Value) > 0 Then
            e.Filter.Add(New StringFilterItem("IdEmpresa", Me.advIDEmpresa.Value))
        End If

    End Sub

    ''' <summary>
    ''' Sets the default NumParte to the current row count, or 0 when the grid is empty. Example: 3
    ''' detail rows give a default of 3.
    ''' </summary>
    Private Sub NumParteSiguiente()
        ' asociar el siguiente al actual
        If Me.GridITDetalle.RowCount > 0 Then
            Me.GridITDetalle.Columns("NumParte").DefaultValue = GridITDetalle.RowCount
        Else
            Me.GridITDetalle.Columns("NumParte").DefaultValue = 0
        End If

    End Sub

    ''' <summary>
    ''' Runs again after every grid add, delete or update, so the default NumParte keeps up with the
    ''' row count.
    ''' </summary>
    Private Sub Added_Updated_Deleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridITDetalle.RecordAdded, GridITDetalle.RecordsDeleted, GridITDetalle.RecordUpdated
        NumParteSiguiente()

    End Sub

    Private Sub GridITDetalle_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridITDetalle.FormattingRow
        If Length(e.Row.Cells("IDTipoParte").Value) > 0 Then
            ' Looks up a format style named FMT plus the type value; for example, a value X
            ' selects the style FMTX.
            e.Row.Cells("IDTipoParte").FormatStyle = GridITDetalle.FormatStyles().Item("FMT" & e.Row.Cells("IDTipoParte").Value)
        End If
    End Sub

    Private Sub GridITDetalle_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridITDetalle.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDTipoParte"
                ' The first parte of an IT must be of Tipo 0, and every later parte must be of a
                ' different Tipo.
                If GridITDetalle.RowCount = 0 Then
                    e.Filter.Add(New NumberFilterItem("Tipo", 0))
                Else
                    e.Filter.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, 0))
                End If
        End Select
    End Sub

    Private Sub GridITDetalle_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridITDetalle.AddingRecord, GridITDetalle.UpdatingRecord

        ' A Baja detail line closes the header. Its FechaParte becomes the IT end date, Abierta is
        ' unchecked, and the header parte type is copied from the line.
        If Length(Me.GridITDetalle.Value("Tipo")) > 0 AndAlso Me.GridITDetalle.Value("Tipo") = enumRHTipoParte.Baja Then

            If Length(Me.GridITDetalle.Value("FechaParte")) > 0 Then
                Me.cbxFechaFin.Value = Me.GridITDetalle.Value("FechaParte")
            End If
            Me.chkAbierta.Checked = False
            Me.cmbIdTipoParte.Value = Me.GridITDetalle.Value("IDTipoParte")

        End If
    End Sub


    Private Sub cbxFechaFin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFechaFin.LostFocus
        If Not Nz(Me.CurrentRow("Incidente"), False) Then
            ' The Abierta check is on exactly when there is no end date, and it is enabled only
            ' while on. Example: typing a date unchecks and disables it; clearing the date checks
            ' and enables it.
            Me.chkAbierta.Checked = (Length(Me.cbxFechaFin.Value) = 0)
            Me.chkAbierta.Enabled = Me.chkAbierta.Checked
        End If
    End Sub


    Private Sub cbxFechaInicio_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxFechaInicio.Validating, cbxFechaFin.Validating
        If Nz(Me.CurrentRow("Incidente"), False) Then
            Me.ulTotalDiasBaja.Text = 0
        Else
            ' Counts days inclusively, using today when there is no end date. Example: a start of
            ' 1 March and an end of 3 March gives 2 + 1 = 3 days.
            Me.ulTotalDiasBaja.Text = DateDiff(DateInterval.Day, CDate(Me.cbxFechaInicio.Value), CDate(Nz(Me.cbxFechaFin.Value, Date.Today))) + 1
        End If

    End Sub

    Protected Sub cmbIdTipoIT_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbIdTipoIT.Validating
        Dim dv As DataView = CType(Me.cmbIdTipoIT.DataSource, DataView)
        ' The combo's DataView is filtered for a moment to read the chosen type's Incidente flag,
        ' and the filter is reset below so the list shows every type again.
        dv.RowFilter = New StringFilterItem("IDTipoIT", Me.cmbIdTipoIT.Value).Compose(New AdoFilterComposer)
        ' When no type matches, Abierta and the day total are left unchanged.
        If dv.Count > 0 Then
            If CBool(dv.Item(0).Row("Incidente")) Then
                Me.chkAbierta.Enabled = False
                Me.ulTotalDiasBaja.Text = 0
            Else
                Me.chkAbierta.Enabled = True
            End If
        End If
        dv.RowFilter = String.Empty
    End Sub

    Private Sub LoadCalendario()
        ' Nothing is loaded when the current row has no operario, so the calendar keeps whatever
        ' it last showed.
        If Length(Me.CurrentRow("IDOperario")) > 0 Then
            Dim dtMia As DataTable
            Dim htDisponible As New Cyrinex.Expertis.Engine.Filter
            ' Filtro de IDOperario
            htDisponible.Add(New StringFilterItem("IDOperario", Me.CurrentRow("IDOperario")))
            If Length(Me.cbxFechaInicio.Value) > 0 Then
                htDisponible.Add(New DateFilterItem("FechaInicioIT", Me.cbxFechaInicio.Value))
            Else
                ' An empty date becomes an IS NULL condition on that column, not an omitted one,
                ' so only rows with a null FechaInicioIT match.
                htDisponible.Add(New IsNullFilterItem("FechaInicioIT", True))
            End If
            If Length(Me.cbxFechaFin.Value) > 0 Then
                htDisponible.Add(New DateFilterItem("FechaFinIT", Me.cbxFechaFin.Value))
            Else
                htDisponible.Add(New IsNullFilterItem("FechaFinIT", True))
            End If

            'Cargamos el resultado en el dtMia.
            dtMia = New DataEngine().Filter("vMntoRHCalendarioPartes", htDisponible)
            If Not dtMia Is Nothing AndAlso dtMia.Rows.Count > 0 Then
                ' The first returned FechaParte decides which month and year the calendar opens
                ' on.
                Me.CldPartes.FirstMonth = CDate(dtMia.Rows(0)("FechaParte")).Month
                Me.CldPartes.MonthYear = CDate(dtMia.Rows(0)("FechaParte")).Year
            End If
            Me.CldPartes.PnlOptions.Visible = False
            ' The calendar is kept hidden while its attributes and data are assigned, and it is
            ' shown again afterwards.
            Me.CldPartes.Visible = False
            Me.CldPartes.Activate = True

            If CldPartes.dsAttributes Is Nothing Then
                ' Attributes are loaded only once for each form instance and reused on later
                ' navigations.
                CldPartes.dsAttributes = New Cyrinex.Expertis.Business.RH.RHTipoParte().Filter()
            End If

            CldPartes.dsCalendar = dtMia

            Me.CldPartes.Visible = True

        End If
    End Sub

    Private Sub CldPartes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CldPartes.MouseDown

        ' Fires for any mouse button, and only when a date is selected.
        If Length(Me.CldPartes.SelectedDate) > 0 Then
            Dim f As New frmNuevoParte
            Dim dp As New frmNuevoParte.StDatosParteOper
            dp.IDOperario = CurrentRow("IDOperario")
            dp.DescOperario = Me.ulDescOperario.Text
            dp.IDOperarioIT = CurrentRow("IDOperarioIT")
            dp.DateParte = Me.CldPartes.SelectedDate
            ' The suggested number is one past the row count. Example: 2 rows give 3, and an empty
            ' grid gives 1.
            dp.NumParte = IIf(Me.GridITDetalle.RowCount > 0, Me.GridITDetalle.RowCount + 1, 1)
            f.DatosParteOper = dp
            If f.ShowDialog() = DialogResult.OK Then
                ' After an accepted dialog, the calendar is reloaded filtered only by operario,
                ' without the date conditions that LoadCalendario adds.
                CldPartes.dsCalendar = New DataEngine().Filter("vMntoRHCalendarioPartes", New FilterItem("IDOperario", FilterOperator.Equal, CurrentRow("IDOperario"), FilterType.String))
                Me.Requery.InvokeOnClick()
            End If
            f.Dispose()
        End If

    End Sub

    Private Sub MntoIT_BusinessCalled(ByVal sender As Object, ByVal e As BusinessCalledEventArgs) Handles MyBase.BusinessCalled
        Dim strEntidad As String
        If Not IsNothing(e.Data) Then
            ' mblnAltaIT changes only when the response carries this key.
            If e.Data.ContainsKey("AltaIT") Then
                Me.mblnAltaIT = CBool(e.Data("AltaIT"))
            End If
            strEntidad = e.EntityName
            Select Case strEntidad
                Case Me.EntityName
                    If e.Data.ContainsKey("EsSustituto") AndAlso _
                       CBool(e.Data("EsSustituto")) Then

                        ' The company text is passed as an extra argument together with the '|' in
                        ' the message text.
                        ExpertisApp.GenerateMessage("El Sustituto ya sustituye a otra persona en la empresa '|'", MessageBoxButtons.OK, MessageBoxIcon.Information, Me.advIDEmpresa.Text)

                    End If
            End Select
        End If

    End Sub
End Class
