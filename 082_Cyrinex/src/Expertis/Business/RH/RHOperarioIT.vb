' Manages temporary incapacity (IT) records for each IDOperario in tbRHOperarioIT and keeps their
' detail lines (partes) in RHOperarioITDetalle in step with them. Validation tasks run first and
' enforce the required fields and a single open record per operario. The update tasks then assign
' the key, persist the row and add, delete or redate detail lines by comparing the current and
' Original versions of the row. Field business rules keep Abierta, AltaIT, Incidente and
' IDTipoParte consistent while editing, and the save tasks depend on those flags, chiefly Abierta.
' Shared statistics functions count each row's IT days within a given month.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Namespace Expertis.Business.RH
''' <summary>
''' Business entity bound to tbRHOperarioIT. Its shared tasks receive the row being processed and
''' the ServiceProvider of the running process.
''' </summary>
Public Class RHOperarioIT
#Region "Declaraciones"
    Inherits Engine.BE.BusinessHelper
    ''' <summary>
    ''' Entity name handed to the base helper, which uses it for reads, filters and saves.
    ''' </summary>
    Private Const cnEntidad As String = "tbRHOperarioIT"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region
    ''' <summary>
    ''' Required fields are checked before the open-record check, so that check can rely on
    ''' IdOperario being present.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ComprobarITsAbiertas)
    End Sub

    ''' <summary>
    ''' Comprobar datos obligatorios antes de insertar/modificar
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' A value whose Length is zero counts as absent here and in the rest of the class.
        If (Length(data("IdOperario")) = 0) Then ApplicationService.GenerateError("El operario es un dato obligatorio.")
        If (Length(data("IdTipoIT")) = 0) Then ApplicationService.GenerateError("El Motivo Baja es un dato obligatorio.")
        If (Length(data("FechaInicioIT")) = 0) Then ApplicationService.GenerateError("La Fecha Inicio es un dato obligatorio.")

        ' Records whose RHTipoIT row has Incidente set are exempt from the end-date and Motivo
        ' Alta requirements below.
        If Not New RHTipoIT().GetItemRow(data("IdTipoIT"))("Incidente") Then

            ' A record marked closed must carry FechaFinIT. Once an end date exists, an
            ' IDTipoParte (the alta reason) must exist as well.
            If Not Nz(data("Abierta"), Nothing) And Length(data("FechaFinIT")) = 0 Then ApplicationService.GenerateError("La Fecha Fin es un dato obligatorio.")
            If Length(data("FechaFinIT")) > 0 And Length(data("IDTipoParte")) = 0 Then ApplicationService.GenerateError("El Motivo Alta es un dato obligatorio.")

        End If
    End Sub

    ''' <summary>
    ''' Solo puede haber una IT abierta
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    <Task()> Public Shared Sub ComprobarITsAbiertas(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Number of open stored records tolerated before failing. Because it is zero, a single
        ' match is enough to raise the error.
        Dim nAbiertas As Integer = 0
        Dim blnBuscarITsAbiertas As Boolean = False

        ' A new row is checked only if it is being inserted as open, which
        ' AsignarValoresPredeterminados makes the default.
        If data.RowState = DataRowState.Added Then
            blnBuscarITsAbiertas = data("Abierta")

        ElseIf data.RowState = DataRowState.Modified Then
            ' A modified row is checked only when Abierta has just turned True. Its stored copy is
            ' still closed, so any other open record is an error.
            blnBuscarITsAbiertas = data("Abierta") AndAlso data("Abierta") <> Nz(data("Abierta", DataRowVersion.Original), Nothing)
            nAbiertas = 0
        End If
        ' The query reads stored rows for the same IDOperario with Abierta True. A new row is not
        ' stored yet, so any hit is a different record.
        If blnBuscarITsAbiertas Then
            Dim dt As DataTable
            Dim fIT As Filter = New Filter()
            fIT.Add(New StringFilterItem("IDOperario", data("IDOperario")))
            fIT.Add(New BooleanFilterItem("Abierta", True))

            dt = New RHOperarioIT().Filter(fIT)
            If Not dt Is Nothing AndAlso dt.Rows.Count > nAbiertas Then
                ApplicationService.GenerateError("El Operario ya tiene una IT abierta.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Order matters: the key is assigned before UpdateEntityRow persists the row, and the
    ''' detail-line tasks run afterwards so they can refer to its IDOperarioIT.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios) 'Valores Vacios
        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.UpdateEntityRow)
        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoActualizado)
        updateProcess.AddTask(Of DataRow)(AddressOf GenerarParteBaja)
        updateProcess.AddTask(Of DataRow)(AddressOf GenerarParteAlta)
        updateProcess.AddTask(Of DataRow)(AddressOf BorrarParteAlta)
        updateProcess.AddTask(Of DataRow)(AddressOf ModificarParte)
    End Sub

    ''' <summary>
    ''' Only new rows with no IDOperarioIT get one from AdminData.GetAutoNumeric. Existing keys are
    ''' never replaced.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            'Id Tabla Maestro
            If Length(data("IDOperarioIT")) = 0 Then
                data("IDOperarioIT") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub


    ''' <summary>
    ''' On insert of a non-Incidente record, adds the BAJA detail line dated FechaInicioIT.
    ''' </summary>
    <Task()> Public Shared Sub GenerarParteBaja(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Then
            If Not New RHTipoIT().GetItemRow(data("IDTipoIT"))("Incidente") Then
                Dim dInfo As New RHOperarioITDetalle.infoDetalleParte(data("IDOperarioIT"), data("FechaInicioIT"), enumRHTipoParte.BAJA)
                ProcessServer.ExecuteTask(Of RHOperarioITDetalle.infoDetalleParte)(AddressOf RHOperarioITDetalle.ADDLineaDetalle, dInfo, services)
            End If
        End If

    End Sub

    <Task()> Public Shared Sub GenerarParteAlta(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' An alta line is needed only when an end date exists and either the row is new or Abierta
        ' changed during this edit. Example: an open record receives FechaFinIT, CambioFechaFinIT
        ' sets Abierta False, the Original value was True, and one ALTA line is added.
        If Length(data("FechaFinIT")) > 0 Then 'Fecha Fin
            If data.RowState = DataRowState.Added OrElse (data.RowState = DataRowState.Modified AndAlso data("Abierta") <> Nz(data("Abierta", DataRowVersion. _
                                                                                            Original), Nothing)) Then
                If Not New RHTipoIT().GetItemRow(data("IDTipoIT"))("Incidente") Then
                    Dim dInfo As New RHOperarioITDetalle.infoDetalleParte(data("IDOperarioIT"), data("FechaFinIT"), enumRHTipoParte.ALTA)
                    ' NumParte is the number of detail lines the filter finds for this
                    ' IDOperarioIT. When only the baja line exists, the value is 1.
                    Dim dtParte As DataTable = New RHOperarioITDetalle().Filter(New NumberFilterItem("IDOperarioIT", data("IDOperarioIT")))
                    If Not dtParte Is Nothing Then dInfo.NumParte = dtParte.Rows.Count
                    ' Concatenating with String.Empty yields a string even when the column holds
                    ' DBNull.
                    dInfo.IDTipoParte = data("IdTipoParte") & String.Empty

                    ProcessServer.ExecuteTask(Of RHOperarioITDetalle.infoDetalleParte)(AddressOf RHOperarioITDetalle.ADDLineaDetalle, dInfo, services)
                End If
            End If
        End If

    End Sub

    <Task()> Public Shared Sub BorrarParteAlta(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Fires when an existing record loses its end date. CambioFechaFinIT clears IDTipoParte at
        ' that moment, so the line to delete is found through the Original IDTipoParte.
        If data.RowState = DataRowState.Modified AndAlso Length(data("FechaFinIT")) = 0 AndAlso Length(data("FechaFinIT", DataRowVersion.Original)) > 0 Then
            Dim dInfo As New RHOperarioITDetalle.infoLineaDetalle(data("IDOperarioIT"), data("IDTipoParte", DataRowVersion.Original) & String.Empty)
            ProcessServer.ExecuteTask(Of RHOperarioITDetalle.infoLineaDetalle)(AddressOf RHOperarioITDetalle.BorrarLineaDetalle, dInfo, services)
        End If
    End Sub

    ''' <summary>
    ''' Three independent checks. Each acts only when the Original and current values are both
    ''' present and differ. Setting or clearing a field is left to GenerarParteAlta and
    ''' BorrarParteAlta.
    ''' </summary>
    <Task()> Public Shared Sub ModificarParte(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Modified Then
            If Length(data("FechaInicioIT")) > 0 AndAlso Length(data("FechaInicioIT", DataRowVersion.Original)) > 0 AndAlso _
                                                        data("FechaInicioIT") <> data("FechaInicioIT", DataRowVersion.Original) Then
                ' The baja line is located by the part-type id that RHTipoParte.GetTipoParte
                ' returns for BAJA, and then moved from the old start date to the new one.
                Dim sIDTipoParte As String = ProcessServer.ExecuteTask(Of enumRHTipoParte, String)(AddressOf RHTipoParte.GetTipoParte, enumRHTipoParte.BAJA, services)
                Dim dInfo As New RHOperarioITDetalle.infoLineaDetalle(data("IDOperarioIT"), sIDTipoParte, data("FechaInicioIT"))
                dInfo.FechaParteAnterior = data("FechaInicioIT", DataRowVersion.Original)
                ProcessServer.ExecuteTask(Of RHOperarioITDetalle.infoLineaDetalle)(AddressOf RHOperarioITDetalle.UpdateFechaParte, dInfo, services)
            End If

            If Length(data("FechaFinIT")) > 0 AndAlso Length(data("FechaFinIT", DataRowVersion.Original)) > 0 AndAlso _
                                                        data("FechaFinIT") <> data("FechaFinIT", DataRowVersion.Original) Then
                ' If IDTipoParte changed in the same edit, the stored line still carries the
                ' Original type, so it is located by that type. The third block then applies the
                ' type change.
                Dim sIDTipoParte As String = data("IDTipoParte") & String.Empty
                If Length(data("IDTipoParte", DataRowVersion.Original)) > 0 AndAlso data("IDTipoParte") <> data("IDTipoParte", DataRowVersion.Original) Then
                    sIDTipoParte = data("IDTipoParte", DataRowVersion.Original)
                End If
                Dim dInfo As New RHOperarioITDetalle.infoLineaDetalle(data("IDOperarioIT"), sIDTipoParte, data("FechaFinIT"))
                dInfo.FechaParteAnterior = data("FechaFinIT", DataRowVersion.Original)
                ProcessServer.ExecuteTask(Of RHOperarioITDetalle.infoLineaDetalle)(AddressOf RHOperarioITDetalle.UpdateFechaParte, dInfo, services)
            End If

            ' Under Option Compare Text, string comparisons ignore case, so ids that differ only
            ' in letter case count as unchanged.
            If Length(data("IDTipoParte")) > 0 AndAlso Length(data("IDTipoParte", DataRowVersion.Original)) > 0 AndAlso _
                                                        data("IDTipoParte") <> data("IDTipoParte", DataRowVersion.Original) Then
                Dim dInfo As New RHOperarioITDetalle.infoLineaDetalle(data("IDOperarioIT"), data("IDTipoParte"))
                dInfo.IDTipoParteAnterior = data("IDTipoParte", DataRowVersion.Original)
                ProcessServer.ExecuteTask(Of RHOperarioITDetalle.infoLineaDetalle)(AddressOf RHOperarioITDetalle.UpdateTipoParte, dInfo, services)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Each entry binds a column to the rule that runs when that column's value is changed.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules
        Dim brTmp As New BusinessRules

        brTmp.Add("IDTipoParte", AddressOf CambioIDTipoParte)
        brTmp.Add("IDTipoIT", AddressOf CambioIDTipoIT)
        brTmp.Add("FechaInicioIT", AddressOf CambioFechaInicioIT)
        brTmp.Add("FechaFinIT", AddressOf CambioFechaFinIT)
        brTmp.Add("IDOperario", AddressOf CambioIDOperario)
        brTmp.Add("IDOperarioSustituto", AddressOf CambioIDOperarioSustituto)

        Return brTmp
    End Function
    ''' <summary>
    ''' AltaIT is reset first, then set only when the chosen RHTipoParte has Tipo ALTA. An alta
    ''' reason also closes the record.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDTipoParte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current("AltaIT") = False
        If Length(data.Value) > 0 Then
            Dim dr As DataRow = New RHTipoParte().GetItemRow(data.Value)

            If dr("Tipo") = enumRHTipoParte.ALTA Then
                data.Current("Abierta") = False
                data.Current("AltaIT") = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies Incidente from the chosen type. Incidente records are forced closed, and clearing the
    ''' type clears Incidente.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDTipoIT(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            Dim dr As DataRow = New RHTipoIT().GetItemRow(data.Value)
            data.Current("Incidente") = dr("Incidente")
            If dr("Incidente") Then
                data.Current("Abierta") = False
            End If
        Else
            data.Current("Incidente") = False
        End If
    End Sub
    <Task()> Public Shared Sub CambioFechaInicioIT(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Entering a start date on a record without an end date reopens it, unless it is an
        ' Incidente. Both conditions are evaluated because And does not short-circuit.
        If Length(data.Value) > 0 And Length(data.Current("FechaFinIT")) = 0 Then
            If Not Nz(data.Current("Incidente"), False) Then
                data.Current("Abierta") = True
            End If
        End If
    End Sub
    <Task()> Public Shared Sub CambioFechaFinIT(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' For non-Incidente records, Abierta mirrors an empty end date. Setting FechaFinIT closes
        ' the record, and clearing it reopens the record.
        If Not Nz(data.Current("Incidente"), False) Then
            data.Current("Abierta") = (Length(data.Value) = 0)
        End If
        ' Clearing the end date also drops the alta reason. This is why BorrarParteAlta reads
        ' IDTipoParte from the Original version.
        If Length(data.Value) = 0 Then
            data.Current("IDTipoParte") = DBNull.Value
            data.Current("AltaIT") = False
        End If
    End Sub

    ''' <summary>
    ''' Obtiene información del contrato para setear la empresa, la seccion y los días laborables
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    <Task()> Public Shared Sub CambioIDOperario(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The contract lookup rejects operarios on excedencia, those with an open IT, those in
        ' rhOpBaja state and those without a contract id. It then copies the company and section
        ' into the row.
        If Length(data.Value) > 0 Then
            Dim dr As ContratoInfo
            dr = ProcessServer.ExecuteTask(Of String, ContratoInfo)(AddressOf RHOperarioContrato.GetContratoOperarioInfo, data.Value, services)
            If Not dr Is Nothing Then

                If dr.Excedencia Then ApplicationService.GenerateError("El Operario está de Excedencia, no puede generarse una IT.")
                If dr.ITAbierta <> 0 Then ApplicationService.GenerateError("El Operario ya tiene una IT abierta.")
                If dr.Estado = enumRHEstadoOperario.rhOpBaja Then ApplicationService.GenerateError("El Operario no tiene Contrato, está de baja.")
                If dr.IdOpContrato = 0 Then ApplicationService.GenerateError("El Operario no tiene Contrato, está de baja.")

                data.Current("IDEmpresa") = dr.IDEmpresa
                data.Current("IDSeccion") = dr.IDSeccion
                data.Current("DescSeccion") = dr.DescSeccion
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asigna a EsSustituto true si el Operario sustituto tiene una IT abierta para sustituir al actual
    ''' </summary>
    ''' <param name="data">data.Current("IDOperarioSustituto")</param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub CambioIDOperarioSustituto(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' Reset first, so an empty value or a missing IDEmpresa always leaves EsSustituto False.
        data.Current("EsSustituto") = False

        ' Requires IDEmpresa, which CambioIDOperario normally fills. It looks for open records in
        ' the same company where the chosen operario is recorded as IDOperarioSustituto.
        If Length(data.Value) > 0 AndAlso Length(data.Current("IDEmpresa")) > 0 Then

            Dim dtIT As DataTable
            Dim fIT As Filter
            fIT = New Filter
            fIT.Add(New StringFilterItem("IDEmpresa", data.Current("IDEmpresa")))
            fIT.Add(New StringFilterItem("IDOperarioSustituto", data.Value))
            fIT.Add(New BooleanFilterItem("Abierta", True))
            dtIT = New RHOperarioIT().Filter(fIT)
            If Not dtIT Is Nothing AndAlso dtIT.Rows.Count > 0 Then
                data.Current("EsSustituto") = True
            End If
        End If

    End Sub

#Region " AddNew "

    ''' <summary>
    ''' New rows get their default values from FillDefaultValues after the base AddNew tasks.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    End Sub

    ''' <summary>
    ''' New records start open. Validation and the rules then treat them as ongoing until an end
    ''' date closes them.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)

        data("Abierta") = True

    End Sub

#End Region

#Region "Estadísticas ITs"

    ''' <summary>
    ''' Serializable parameter for the statistics tasks: the target month and year, plus the filter
    ''' applied to the view.
    ''' </summary>
    <Serializable()> _
    Public Class datainfoITs
        Public Mes As Integer
        Public Año As Integer
        Public f As Filter
        Public Sub New(ByVal Mes As Integer, ByVal Año As Integer, ByVal filtro As Filter)
            Me.Mes = Mes
            Me.Año = Año
            Me.f = filtro
        End Sub
    End Class

    ''' <summary>
    ''' Reads view vCIRHITMensual and adds NumDiasMes. The column is filled only when both Mes and
    ''' Año are positive, and otherwise stays empty.
    ''' </summary>
    <Task()> Public Shared Function GetITsMensuales(ByVal data As datainfoITs, ByVal services As ServiceProvider) As DataTable
        'Abiertas
        Dim dtITs As DataTable
        dtITs = General.FilterConProfiler("RHOperarioIT", "vCIRHITMensual", data.f)
        dtITs.Columns.Add("NumDiasMes", GetType(Integer))

        If data.Mes > 0 And data.Año > 0 Then
            'Calculamos los dias de IT de cada linea
            Dim c As New dataCalculoDiasMesITs
            c.info = data
            c.dtITs = dtITs
            dtITs = ProcessServer.ExecuteTask(Of dataCalculoDiasMesITs, DataTable)(AddressOf CalcularDiasMes, c, services)
        End If

        Return dtITs
    End Function

    ''' <summary>
    ''' Same flow as GetITsMensuales, but over view vCIRHMntoPartes, so each parte row receives its
    ''' day count.
    ''' </summary>
    <Task()> Public Shared Function GetPartesITs(ByVal data As datainfoITs, ByVal services As ServiceProvider) As DataTable
        Dim dtPartes As DataTable
        dtPartes = General.FilterConProfiler("RHOperarioIT", "vCIRHMntoPartes", data.f)
        dtPartes.Columns.Add("NumDiasMes", GetType(Integer))
        If data.Mes > 0 And data.Año > 0 Then
            'Calculamos los dias de Partes IT de cada linea
            Dim c As New dataCalculoDiasMesITs
            c.info = data
            c.dtITs = dtPartes
            dtPartes = ProcessServer.ExecuteTask(Of dataCalculoDiasMesITs, DataTable)(AddressOf CalcularDiasMes, c, services)
        End If

        Return dtPartes
    End Function

    ''' <summary>
    ''' Bundles the period and the table so CalcularDiasMes can run as a single-argument task.
    ''' </summary>
    <Serializable()> _
    Public Class dataCalculoDiasMesITs
        Public info As datainfoITs
        Public dtITs As DataTable
    End Class

    ''' <summary>
    ''' Para una IT o un parte de Baja calcula los dias de Incapacidad Temporal de sus operarios y lo añade al DataTable
    ''' </summary>
    ''' <param name="data">Información del Operario y DaTatable con las IT o los Partes de Baja</param>
    ''' <param name="services">ServiceProvider</param>
    ''' <returns></returns>
    <Task()> Public Shared Function CalcularDiasMes(ByVal data As dataCalculoDiasMesITs, ByVal services As ServiceProvider) As DataTable
        ' The count runs from FechaBaja if it falls in the month, otherwise from the first day. It
        ' ends at FechaAlta if that falls in the month, otherwise at today for the current month,
        ' otherwise at the month's last day. Example: in a past 30-day month, with baja on day 10
        ' and no alta, the count is 30 - 10 + 1 = 21.
        Dim dr As DataRow
        For Each dr In data.dtITs.Rows
            ' Incidente rows contribute no IT days and get 0.
            If Not dr("Incidente") Then
                Dim iFechaA As Date
                Dim iFechaB As Date
                Dim dFechaIni As Date = dr("FechaBaja")
                If (dFechaIni.Year = data.info.Año) And (dFechaIni.Month = data.info.Mes) Then
                    iFechaA = dFechaIni
                Else
                    iFechaA = New Date(data.info.Año, data.info.Mes, 1)
                End If
                If Length(dr("FechaAlta")) > 0 Then
                    Dim dFechaFin As Date = dr("FechaAlta")
                    If (dFechaFin.Year = data.info.Año) And (dFechaFin.Month = data.info.Mes) Then
                        iFechaB = dFechaFin
                    Else
                        If (data.info.Año = Date.Today.Year) And (data.info.Mes = Date.Today.Month) Then
                            iFechaB = Date.Today
                        Else
                            iFechaB = New Date(data.info.Año, data.info.Mes, Date.DaysInMonth(data.info.Año, data.info.Mes))
                        End If
                    End If
                Else
                    If (data.info.Año = Date.Today.Year) And (data.info.Mes = Date.Today.Month) Then
                        iFechaB = Date.Today
                    Else
                        iFechaB = New Date(data.info.Año, data.info.Mes, Date.DaysInMonth(data.info.Año, data.info.Mes))
                    End If

                End If
                ' Adding one makes both ends inclusive, so a baja and an alta on the same day
                ' count as 1 day.
                dr("NumDiasMes") = DateDiff(DateInterval.Day, iFechaA, iFechaB) + 1

            Else
                dr("NumDiasMes") = 0
            End If
        Next
        ' Returns the same table it was given, with NumDiasMes filled in place.
        Return data.dtITs
    End Function

#End Region

End Class
End Namespace
