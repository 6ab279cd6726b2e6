' Shows one month of the company calendar in an XCalendar control and lets the user edit the shift
' type of each day, then save it. Two data items feed the control: g holds the calendar rows,
' restricted to the shown month, and g2 holds the shift types used as attributes. On navigation,
' g's filter is set first and the loaded data is then bound. A save sends only the changed rows to
' the business class and then reloads the month. Two form actions export the calendar to a
' filtered set of centres or operators through a progress form. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.XCalendar
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.Global

Public Class frmCalendarioEmpresa
    ''' <summary>
    ''' g is the data item for the CalendarioEmpresa rows; its Filter and Data are replaced each
    ''' time the month changes or a save completes, while g2 keeps the TipoTurno rows.
    ''' </summary>
    Private g As NeededData
    Private g2 As NeededData
    ''' <summary>
    ''' Both delegates match the FrmExportar... signatures, so FrmProgresoProceso.Start can invoke
    ''' them with a one-element argument array.
    ''' </summary>
    Private Delegate Sub ExpCentro(ByVal StExport As Cyrinex.Expertis.Business.General.CalendarioEmpresa.DatosExportCalen)
    Private Delegate Sub ExpOperario(ByVal StExport As Cyrinex.Expertis.Business.General.CalendarioEmpresa.DatosExportCalen)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Me.InicializarNeededData()

    End Sub
    ''' <summary>
    ''' Each data item is registered through AddDataItem, and later handlers read the result from
    ''' g.Data and g2.Data.
    ''' </summary>
    Private Sub InicializarNeededData()
        g = New Engine.UI.NeededData("tbCalendarioEmpresa")
        g.EntityName = "CalendarioEmpresa"
        Me.AddDataItem(g)
        g2 = New Engine.UI.NeededData("tbTipoTurno")
        g2.EntityName = "TipoTurno"
        Me.AddDataItem(g2)
    End Sub

    ''' <summary>
    ''' The control is hidden while its data sources are swapped and shown again afterwards.
    ''' dsAttributes is only filled the first time here, so later navigations keep the existing
    ''' shift types until CargarCalendario resets them.
    ''' </summary>
    Private Sub frmCalendarioEmpresa_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated

        Me.Calendar.Visible = False
        Me.Calendar.Activate = True
        If Me.Calendar.dsAttributes Is Nothing Then
            Me.Calendar.dsAttributes = Me.g2.Data
        End If
        Me.Calendar.dsCalendar = Me.g.Data
        Me.Calendar.Visible = True

    End Sub
    ''' <summary>
    ''' Runs before the load, so g fetches only the rows of the month the control is showing.
    ''' </summary>
    Private Sub frmCalendarioEmpresa_Navigating(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatingEventArgs) Handles MyBase.Navigating

        Dim newFilter As Engine.Filter
        newFilter = Me.Calendar.CreateMonthFilter()
        Me.g.Filter = newFilter

    End Sub
    ''' <summary>
    ''' Only the rows the control reports as modified are saved, and a Nothing or empty table skips
    ''' the update. The table is renamed to the entity name before Update. Any exception cancels the
    ''' save through e.Cancel and shows its message.
    ''' </summary>
    Private Sub frmCalendarioEmpresa_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordUpdating

        Dim record As DataTable

        Try
            Dim businessCalendar As New Cyrinex.Expertis.Business.General.CalendarioEmpresa
            record = Me.Calendar.ModifiedCalendar
            If Not record Is Nothing AndAlso record.Rows.Count > 0 Then
                record.TableName = "CalendarioEmpresa"
                businessCalendar.Update(record)
            End If
        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Sub
    ''' <summary>
    ''' CreateMonthFilter(True) differs from the plain call used when navigating. The month is
    ''' fetched again through the business class rather than the data item, and the refresh passes
    ''' True, as CargarCalendario also does.
    ''' </summary>
    Private Sub frmCalendarioEmpresa_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordUpdated

        'Después de guardar datos actualizar el calendario con los datos de try y catch
        'despues de actualizar datos seleccionar y refrescar
        Dim flt As Engine.Filter
        flt = Me.Calendar.CreateMonthFilter(True)
        Dim businessCalendar As New Cyrinex.Expertis.Business.General.CalendarioEmpresa
        Me.g.Data = businessCalendar.Filter(flt)
        Me.Calendar.RefreshCalendar(Me.g.Data, True)

    End Sub
    Private Sub frmCalendarioEmpresa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadFormActions()
    End Sub
    ''' <summary>
    ''' The caption strings are what the user sees in the form's action list, and each one is bound
    ''' to its export routine.
    ''' </summary>
    Private Sub LoadFormActions()
        Me.FormActions.Add("Exportar Calendario a Centros", AddressOf ExportarCentro)
        Me.FormActions.Add("Exportar Calendario a Operarios", AddressOf ExportarOperario)
    End Sub
    ''' <summary>
    ''' The dialog receives the control's MonthYear value, and the centre range and section chosen
    ''' in it become a Filter over centres.
    ''' </summary>
    Private Sub ExportarCentro()

        Using FrmExportC As New frmExportarACentros
        FrmExportC.AñoCalendario = Calendar.MonthYear
        If FrmExportC.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim CentroDesde As String
            Dim CentroHasta As String
            Dim Seccion As String
            CentroDesde = FrmExportC.CentroDesde
            CentroHasta = FrmExportC.CentroHasta
            Seccion = FrmExportC.Seccion
            Dim flt As New Filter
            ' Appending String.Empty turns Nothing into "", so a missing value counts as empty. If
            ' Desde is "C1" and Hasta is empty, only IDCentro >= "C1" is added. If both are empty,
            ' no centre condition is added and every centre, subject to the section, is selected.
            If Length(CentroDesde & String.Empty) > 0 Then
                flt.Add("IDCentro", FilterOperator.GreaterThanOrEqual, CentroDesde)
                If Length(CentroHasta & String.Empty) > 0 Then
                    flt.Add("IDCentro", FilterOperator.LessThanOrEqual, CentroHasta)
                End If
            Else
                If Length(CentroHasta & String.Empty) > 0 Then
                    flt.Add("IDCentro", FilterOperator.LessThanOrEqual, CentroHasta)
                End If
            End If
            If Length(Seccion & String.Empty) > 0 Then
                flt.Add("IDSeccion", Seccion)
            End If
            Dim BusinessCentro As New Cyrinex.Expertis.Business.Negocio.Centro
            Dim dtCen As DataTable = BusinessCentro.Filter(flt)
            ' With no matching centres, no export runs and only a message is shown.
            If (Not dtCen Is Nothing AndAlso dtCen.Rows.Count > 0) Then
                Dim StExport As New Cyrinex.Expertis.Business.General.CalendarioEmpresa.DatosExportCalen
                StExport.Año = Calendar.MonthYear
                StExport.DtDatos = dtCen

                StExport.IDClave = String.Empty

                Dim FPP As New Cyrinex.Expertis.Application.ERP.CommonClasses.FrmProgresoProceso
                Dim ProcesoCentros As ExpCentro
                ProcesoCentros = New ExpCentro(AddressOf FrmExportarCentro)
                ' Start invokes FrmExportarCentro with StExport while showing the progress texts.
                ' The completion message follows once Start returns.
                FPP.Start(ProcesoCentros, New Object() {StExport}, "La exportación se está ejecutando, el proceso tardará unos minutos...", "Exportando Calendario a Centros")
                ExpertisApp.GenerateMessage("Proceso Finalizado Correctamente")
            Else
                ExpertisApp.GenerateMessage("No existen datos suficientes. No se puede ejecutar el Proceso")
            End If
        Else
            ExpertisApp.GenerateMessage("Proceso Cancelado")
        End If
        End Using
    End Sub
    ''' <summary>
    ''' Runs the shared business export through ExpertisApp.ExecuteTask, passing the prepared
    ''' structure.
    ''' </summary>
    Private Sub FrmExportarCentro(ByVal StExport As Cyrinex.Expertis.Business.General.CalendarioEmpresa.DatosExportCalen)
        ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.General.CalendarioEmpresa.DatosExportCalen)(AddressOf Cyrinex.Expertis.Business.General.CalendarioEmpresa.ExportarCalendarioACentro, StExport)
    End Sub

    ''' <summary>
    ''' This follows the same flow as ExportarCentro, with an IDOperario range plus optional
    ''' equality conditions on category and trade.
    ''' </summary>
    Private Sub ExportarOperario()

        Using FrmExportO As New frmExportarAOperarios
        FrmExportO.AñoCalendario = Calendar.MonthYear
        If FrmExportO.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim OperarioDesde As String
            Dim OperarioHasta As String
            Dim Categoria As String
            Dim Oficio As String
            OperarioDesde = FrmExportO.OperarioDesde
            OperarioHasta = FrmExportO.OperarioHasta
            Categoria = FrmExportO.Categoria
            Oficio = FrmExportO.Oficio
            Dim flt As New Filter
            ' If Desde is "O5" and Hasta is "O9", both bounds are added, giving "O5" <= IDOperario
            ' <= "O9". If only Hasta is filled in, only the upper bound is added.
            If Length(OperarioDesde & String.Empty) > 0 Then
                flt.Add("IDOperario", FilterOperator.GreaterThanOrEqual, OperarioDesde)
                If Length(OperarioHasta & String.Empty) > 0 Then
                    flt.Add("IDOperario", FilterOperator.LessThanOrEqual, OperarioHasta)
                End If
            Else
                If Length(OperarioHasta & String.Empty) > 0 Then
                    flt.Add("IDOperario", FilterOperator.LessThanOrEqual, OperarioHasta)
                End If
            End If
            If Length(Categoria & String.Empty) > 0 Then
                flt.Add("IDCategoria", Categoria)
            End If
            If Length(Oficio & String.Empty) > 0 Then
                flt.Add("IDOficio", Oficio)
            End If
            Dim BusinessOperario As New Cyrinex.Expertis.Business.General.Operario
            Dim dtOper As DataTable = BusinessOperario.Filter(flt)
            ' With no matching operators, no export runs and only a message is shown.
            If (Not dtOper Is Nothing AndAlso dtOper.Rows.Count > 0) Then
                Dim StExport As New Cyrinex.Expertis.Business.General.CalendarioEmpresa.DatosExportCalen
                StExport.Año = Calendar.MonthYear
                StExport.DtDatos = dtOper

                StExport.IDClave = String.Empty

                Dim FPP As New Cyrinex.Expertis.Application.ERP.CommonClasses.FrmProgresoProceso
                Dim ProcesoOperarios As ExpOperario
                ProcesoOperarios = New ExpOperario(AddressOf FrmExportarOperario)
                ' The same progress form pattern as for centres is used, with ExpOperario pointing
                ' to FrmExportarOperario.
                FPP.Start(ProcesoOperarios, New Object() {StExport}, "La exportación se está ejecutando, el proceso tardará unos minutos...", "Exportando Calendario a Operarios")
                ExpertisApp.GenerateMessage("Proceso finalizado Correctamente")
            Else
                ExpertisApp.GenerateMessage("No existen datos suficientes. No se puede ejecutar el proceso")
            End If
        Else
            ExpertisApp.GenerateMessage("Proceso cancelado.")
        End If
        End Using

    End Sub
    ''' <summary>
    ''' Calls the business operator export through ExpertisApp.ExecuteTask with the prepared
    ''' structure.
    ''' </summary>
    Private Sub FrmExportarOperario(ByVal StExport As Cyrinex.Expertis.Business.General.CalendarioEmpresa.DatosExportCalen)
        ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.General.CalendarioEmpresa.DatosExportCalen)(AddressOf Cyrinex.Expertis.Business.General.CalendarioEmpresa.ExportarCalendarioAOperario, StExport)
    End Sub
    ''' <summary>
    ''' On Cancel and Requery, the attributes are reassigned from g2 and the control is redrawn from
    ''' the data g already holds, without fetching it again.
    ''' </summary>
    Private Sub CargarCalendario(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Cancel.Click, Requery.Click

        ' Se recarga el calendario porque ha realizado un Propago y hemos perdido datos del elemento calendar
        Calendar.dsAttributes = Me.g2.Data
        Calendar.RefreshCalendar(g.Data, True)

    End Sub
    ''' <summary>
    ''' Arrow navigation inside the control does not pass through the form's Navigating handler. The
    ''' new month is therefore fetched here and the control refreshed, without the True flag used
    ''' after a save.
    ''' </summary>
    Private Sub Calendary_CalendaryNavigated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar.CalendarNavigated

        ' Si han usado las flechas laterales de XCalendar, tenemos que recoger 
        ' los datos para el mes nuevo y hacer el refresco del mismo
        Dim flt As Engine.Filter
        flt = Me.Calendar.CreateMonthFilter(True)
        Dim businessCalendar As New Cyrinex.Expertis.Business.General.CalendarioEmpresa
        Me.g.Data = businessCalendar.Filter(flt)
        Me.Calendar.RefreshCalendar(Me.g.Data)

    End Sub
    ''' <summary>
    ''' Marking the form as Modified lets the base form treat the shift changes as pending, so a
    ''' save reaches RecordUpdating.
    ''' </summary>
    Private Sub Calendar_CalendarChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar.CalendarChanged
        ' Si El usuario elige un nuevo tipo de turno para un día específico
        Me.RecordsState = Engine.UI.RecordsState.Modified
    End Sub
End Class
