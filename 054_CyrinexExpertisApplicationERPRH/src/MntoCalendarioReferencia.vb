' Maintains reference calendars. On load it registers two data sources, the calendar's day-detail
' rows and the shift types, and adds toolbar actions. Before navigation, the detail source gets a
' month filter from the Calendar control; after navigation, both sources are bound into that
' control. Changing the displayed month reloads the details for that month. Edits in the control
' mark the record as modified; on save, the changed day rows are written through
' CalendarioReferenciaDetalle, then all details are reloaded and the control is redrawn.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.IO
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.RH.CalendarioReferencia
Imports Cyrinex.Expertis.Business.RH
Public Class MntoCalendarioReferencia
    Inherits SimpleMnto
    ''' <summary>
    ''' The day-detail source of the current calendar. The navigation, month-change and save
    ''' handlers all filter or replace its Data, so it must be created here before any of them runs.
    ''' </summary>
    Private ndCalendar As NeededData
    Private ndTipoTurnos As NeededData

#Region "Inicialización"

    Private Sub MntoCalendarioReferencia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Skipped in the designer, so data sources and toolbar actions are created only at run
        ' time.
        If Not DesignMode Then
            InicializarNeededData()
            LoadToolbarActions()
        End If
    End Sub
#End Region

#Region " NeededData "

    Private Sub InicializarNeededData()
        Dim NavFields() As String = {"IDCalendario"}
        'Cargamos los días del mes de los calendarios
        ndCalendar = New NeededData("tbMaestroCalendarioReferenciaDetalle", RelationMode.Parent, NavFields, NavFields)
        ndCalendar.EntityName = "CalendarioReferenciaDetalle"

        AddDataItem(ndCalendar)

        'Cargamos los TipoTurnos
        ndTipoTurnos = New NeededData("tbTipoTurno")
        ndTipoTurnos.EntityName = "TipoTurno"
        AddDataItem(ndTipoTurnos)
    End Sub
#End Region

#Region "Acciones de Toolbar"
    Private Sub LoadToolbarActions()
        FormActions.Add("Histórico de Calendarios de Referencia por Año", AddressOf AccionHistoricoHoras, ExpertisApp.GetIcon("date-time.ico", Nothing))
        AddSeparator()
        FormActions.Add("Importar Calendario", AddressOf AccionImportarCalendario, ExpertisApp.GetIcon("calendar_down.ico", Nothing))
        FormActions.Add("Exportar Calendario ", AddressOf CopiarCalendarioOperario, ExpertisApp.GetIcon("calendar_up.ico", Nothing))

    End Sub

    Private Sub AccionHistoricoHoras()
        General.AbrirHistoricoCalendario(CType(CurrentRow.Item("IDCalendario"), String), CType(CurrentRow.Item("DescCalendario"), String))
    End Sub

    Private Sub AccionImportarCalendario()
        Dim dlg As New frmImportarCalendario
        dlg.IDCalendario = CType(CurrentRow.Item("IDCalendario"), String)
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The import runs only when the dialog returns OK, using the dialog's ConfigCopia.
            ' Clicking Requery afterwards also fires CargarCalendario, which redraws the control
            ' with the imported days.
            ExpertisApp.ExecuteTask(Of dataCopiarCalendarioReferencia)(AddressOf Business.RH.CalendarioReferencia.ImportarCalendarioReferencia, dlg.ConfigCopia)
            Me.Requery.InvokeOnClick()
        Else
            ExpertisApp.GenerateMessage("Importación de Calendario cancelada.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub

    Private Sub CopiarCalendarioOperario()
        Dim dlg As New frmCopiaCalendarioReferencia
        ' The dialog and the copy task both use the month/year the control is currently showing,
        ' not a year typed by the user.
        dlg.AñoCalendario = Me.Calendar.MonthYear
        dlg.CalendarioRef = CType(CurrentRow.Item("IDCalendario"), String)
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Bundles the current calendar with the operator range and the Oficio, Categoria,
            ' Empresa and Seccion filters chosen in the dialog.
            Dim CopiaCalOper As New Cyrinex.Expertis.Business.RH.CalendarioReferencia.dataCopiaCalendarioDeOperarios(CType(CurrentRow.Item("IDCalendario"), String), Me.Calendar.MonthYear, dlg.OperarioDesde, dlg.OperarioHasta, dlg.Oficio, dlg.Categoria, dlg.Empresa, dlg.Seccion)
            ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.RH.CalendarioReferencia.dataCopiaCalendarioDeOperarios)(AddressOf Business.RH.CalendarioReferencia.ImportarCalendarioDeOperarios, CopiaCalOper)
            ExpertisApp.GenerateMessage("Se ha copiado el Calendario de Referencia en sus destinos.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            ' Only repaints the form; unlike the import action, no requery is triggered.
            Me.Refresh()
        End If
    End Sub



#End Region

#Region "Funciones privadas"
    ''' <summary>
    ''' Handles both Cancel and Requery, so discarding edits and reloading both rebind the shift
    ''' types and redraw from ndCalendar.Data.
    ''' </summary>
    Private Sub CargarCalendario(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Cancel.Click, Requery.Click
        Me.Calendar.dsAttributes = ndTipoTurnos.Data
        Me.Calendar.RefreshCalendar(ndCalendar.Data, True)
    End Sub

#End Region

#Region "Eventos de Frame"

    Private Sub MntoCalendarioReferencia_Navigating(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatingEventArgs) Handles Me.Navigating
        ' The month filter is set only after the detail source has loaded data, so the first
        ' navigation keeps the parent-relation load unfiltered.
        If Not ndCalendar Is Nothing AndAlso Not ndCalendar.Data Is Nothing Then
            'Cargar Los datos del calendario
            Dim Filtro As Engine.Filter = CType(Calendar.CreateMonthFilter(False), Engine.Filter)
            ndCalendar.Filter = Filtro
        End If
    End Sub

    Private Sub MntoCalendarioReferencia_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        If Not ndCalendar Is Nothing And Not ndTipoTurnos Is Nothing Then

            ' The control stays hidden while its data sources are swapped and is shown again once
            ' dsCalendar is bound.
            Me.Calendar.Visible = False
            Me.Calendar.Activate = True
            ' Shift types are bound only once; later navigations keep the attributes already
            ' assigned.
            If Calendar.dsAttributes Is Nothing Then
                Calendar.dsAttributes = ndTipoTurnos.Data
            End If


            Calendar.dsCalendar = ndCalendar.Data
            Me.Calendar.Visible = True

        End If

    End Sub

    Private Sub Calendar_CalendaryNavigated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar.CalendarNavigated
        ' 1- Crear un Filtro
        Dim Filtro As Engine.Filter = CType(Calendar.CreateMonthFilter(True), Engine.Filter)
        ' 2- Filtrar el origen de datos
        ndCalendar.Data = New Business.RH.CalendarioReferenciaDetalle().Filter(Filtro, Nothing, Nothing)
        ' 3- Actualizar los eventos de los días del dsCalendar
        Calendar.RefreshCalendar(ndCalendar.Data, False)


    End Sub

    Private Sub Calendar_CalendarChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar.CalendarChanged
        ' Flags the form as having pending changes, so that a save goes through RecordUpdating.
        RecordsState = RecordsState.ModifiedData
    End Sub
#End Region

#Region "FrameEvents Modificar"

    Private Sub MntoCalendarioReferencia_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        Dim dtModified As DataTable
        ' Obtenemos todos los cambios
        Try

            ' Only the rows the control reports as changed are saved. Nothing or an empty table
            ' skips the update.
            dtModified = Calendar.ModifiedCalendar()
            If dtModified IsNot Nothing AndAlso dtModified.Rows.Count > 0 Then
                Dim bCalendarioDetalle As New Business.RH.CalendarioReferenciaDetalle
                bCalendarioDetalle.Update(dtModified)
            End If

        Catch ex As Exception
            ' Cancelling the event stops the save, and the exception text is shown to the user.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        Finally
        End Try

    End Sub


    Private Sub MntoCalendarioReferencia_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        'Cargar Los datos de días del Calendario
        ndCalendar.Data = New Business.RH.CalendarioReferenciaDetalle().Filter(New StringFilterItem("IDCalendario", CurrentRow("IDCalendario")), Nothing, Nothing)

        ' Para regenerar los datos.
        Calendar.RefreshCalendar(ndCalendar.Data, True)
    End Sub
#End Region

End Class
