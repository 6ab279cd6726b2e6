' Business rules for project centre control lines, stored in tbObraCentroControl. A new row gets
' an auto-numbered key, and the base validation checks the project. Field-change rules cascade: a
' project change clears the job and centre line, a job change can fill in the project, and a
' centre change loads its rate. Start and end times give the hours, and hours times rate give the
' amount. Deletion refuses grouped lines, deletes the row, then sends the deletion to the project
' header. Option Compare Text makes string comparisons in this file case-insensitive, including
' the ColumnName checks that route shared rules.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General

Public Class ObraCentroControl
    Inherits BusinessHelper
    ''' <summary>
    ''' Entity name handed to the base class by the constructor.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraCentroControl"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Public Overrides ReadOnly Property UpdateDelegatedOn() As BusinessHelper
        Get
            ' The project header business object is returned as the object to which updates of
            ' these lines are delegated.
            Return CreateBusinessObject("ObraCabecera")
        End Get
    End Property

#Region " Addnew "
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        ' Registered after the base addnew tasks, so defaults are filled once the base class has
        ' prepared the row.
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The key is assigned when the row is created, before any validation or business rule
        ' runs.
        data("IDLineaCentroControl") = AdminData.GetAutoNumeric
    End Sub

#End Region

#Region " Validate "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
    End Sub

#End Region

#Region " Update "

    ''' <summary>
    ''' Two pairs of columns share one handler each, and the handler tells them apart by
    ''' data.ColumnName: HoraInicio and HoraFin both use CambioHora, and TasaRealCentroA and
    ''' HorasRealCentro both use CalcularImporte.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        GetBusinessRules = New BusinessRules
        GetBusinessRules.Add("IDObra", AddressOf CambioIDObra)
        GetBusinessRules.Add("IDTrabajo", AddressOf CambioIDTrabajo)
        GetBusinessRules.Add("IDCentro", AddressOf CambioCentro)
        GetBusinessRules.Add("FechaInicio", AddressOf ValidarFecha)
        GetBusinessRules.Add("HoraInicio", AddressOf CambioHora)
        GetBusinessRules.Add("HoraFin", AddressOf CambioHora)
        GetBusinessRules.Add("TasaRealCentroA", AddressOf CalcularImporte)
        GetBusinessRules.Add("HorasRealCentro", AddressOf CalcularImporte)

    End Function

    <Task()> Public Shared Sub CambioIDObra(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' The new value is written first so that the lookup below reads the project just chosen.
        data.Current(data.ColumnName) = data.Value

        'Borramos el IDTrabajo para que no hayan incongruencias
        data.Current("IDTrabajo") = DBNull.Value
        data.Current("CodTrabajo") = DBNull.Value
        data.Current("IDLineaCentro") = DBNull.Value

        ' An emptied project only clears the dependent fields; the header lookup runs only when a
        ' project is set.
        If Length(data.Current("IDObra")) Then
            Dim dtObra As DataTable
            dtObra = BusinessHelper.CreateBusinessObject("ObraCabecera").SelOnPrimaryKey(data.Current("IDObra"))
            If dtObra Is Nothing OrElse dtObra.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Proyecto | no existe.", Quoted(CStr(data.Value)))
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioIDTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        data.Current("IDLineaCentro") = DBNull.Value

        If Length(data.Current(data.ColumnName)) > 0 Then
            Dim dtTrabajo As DataTable
            dtTrabajo = AdminData.GetData("tbObraTrabajo", New NumberFilterItem("IDTrabajo", data.Current(data.ColumnName)))

            If dtTrabajo Is Nothing OrElse dtTrabajo.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Trabajo '|' no existe.", data.Value)
            Else
                Dim dtObra As DataTable
                ' GeneralObras.ComprobarTTerminado takes the job row and returns a table whose
                ' first row supplies the job's IDObra and NObra.
                dtObra = ProcessServer.ExecuteTask(Of DataRow, DataTable)(AddressOf GeneralObras.ComprobarTTerminado, dtTrabajo.Rows(0), services)

                If Not dtObra Is Nothing AndAlso dtObra.Rows.Count > 0 Then
                    ' The project is taken from the job when none is set or when it differs from
                    ' the job's project.
                    If Length(data.Current("IDObra")) = 0 OrElse data.Current("IDObra") <> dtObra.Rows(0)("IDObra") Then
                        data.Current("IDObra") = dtObra.Rows(0)("IDObra")
                        data.Current("NObra") = dtObra.Rows(0)("NObra")
                    End If
                    ' Runs after the project is aligned, because IDLineaCentro was cleared above
                    ' and may now be refilled from the job.
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf ComprobarLineasCentro, data.Current, services)
                End If
            End If
        End If
    End Sub


    <Task()> Public Shared Sub ComprobarLineasCentro(ByVal current As IPropertyAccessor, ByVal services As ServiceProvider)
        ' Fills the line only when a job is set and no line is chosen yet, so an IDLineaCentro
        ' that is already set is never overwritten here.
        If Length(current("IDTrabajo")) > 0 And Length(current("IDLineaCentro")) = 0 Then
            Dim dts As DataTable
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDTrabajo", current("IDTrabajo")))
            If Length(current("IDCentro")) > 0 Then
                ' Without a centre the search is by job alone, so a job with several centres gives
                ' several rows.
                f.Add(New StringFilterItem("IDCentro", current("IDCentro")))
            End If
            dts = New ObraCentro().Filter(f)
            If Not dts Is Nothing AndAlso dts.Rows.Count > 0 Then
                ' A line is chosen only when the match is unique; zero or several matches leave
                ' IDLineaCentro empty for the user to pick.
                If dts.Rows.Count = 1 Then
                    current("IDLineaCentro") = dts.Rows(0)("IDLineaCentro")
                End If
            End If

        End If

    End Sub


    <Task()> Public Shared Sub CambioCentro(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            Dim dtCentro As DataTable
            dtCentro = New Business.Negocio.Centro().SelOnPrimaryKey(data.Value)

            If IsNothing(dtCentro) OrElse dtCentro.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Centro | no existe.", data.Value)
            Else
                data.Current("DescCentro") = dtCentro.Rows(0)("DescCentro")
                ' The centre's TasaEjecucionA becomes the line's rate, replacing any rate entered
                ' before.
                data.Current("TasaRealCentroA") = dtCentro.Rows(0)("TasaEjecucionA")
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf ComprobarLineasCentro, data.Current, services)
            End If
        Else
            ' Clearing the centre also clears the centre line, since that line belongs to a
            ' centre.
            data.Current("DescCentro") = DBNull.Value
            data.Current("IDLineaCentro") = DBNull.Value
        End If

    End Sub

    <Task()> Public Shared Sub ValidarFecha(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            ' An empty date passes; only a non-empty value that IsDate rejects raises an error.
            If Not IsDate(data.Value) Then
                ApplicationService.GenerateError("El valor de la fecha no es válido.")
            End If
        End If
    End Sub


    <Task()> Public Shared Sub CambioHora(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim HoraFin As Date
        Dim HoraInicio As Date
        Dim TSpan As TimeSpan
        If data.ColumnName = "HoraInicio" Then

            If Length(data.Value) > 0 And Length(data.Current("HoraFin")) > 0 Then

                ' Both times are reduced to hours and minutes, so seconds and the date part do not
                ' affect the span.
                HoraInicio = Format(data.Value, "HH:mm")
                HoraFin = Format(data.Current("HoraFin"), "HH:mm")
                TSpan = HoraFin.Subtract(HoraInicio)
                ' Example: start 08:30 and end 10:15 give a span of 1:45, stored as 1 + 45 / 60 =
                ' 1.75 hours.
                data.Current("HorasRealCentro") = TSpan.Hours + (TSpan.Minutes / 60)

            End If

        Else

            If Length(data.Value) > 0 And Length(data.Current("HoraInicio")) > 0 Then

                HoraInicio = Format(data.Current("HoraInicio"), "HH:mm")
                HoraFin = Format(data.Value, "HH:mm")
                TSpan = HoraFin.Subtract(HoraInicio)
                data.Current("HorasRealCentro") = TSpan.Hours + (TSpan.Minutes / 60)

            End If

        End If

        ' Reapplying the HorasRealCentro rule runs CalcularImporte with the current hours, so the
        ' amount is recomputed after either time changes. The returned accessor is assigned back
        ' to data.Current.
        data.Current = New ObraCentroControl().ApplyBusinessRule("HorasRealCentro", data.Current("HorasRealCentro") _
                                                                 , data.Current, data.Context)

    End Sub


    <Task()> Public Shared Sub CalcularImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then

            ' An empty value skips the calculation, and a non-numeric one raises an error.
            If IsNumeric(data.Value) Then

                If data.ColumnName = "TasaRealCentroA" Then
                    ' Example: 1.75 hours at a rate of 40 gives an amount of 70 before
                    ' GeneralObras.RedondeoImportesA runs.
                    data.Current("ImpRealCentroA") = data.Current("HorasRealCentro") * data.Value
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
                Else
                    data.Current("ImpRealCentroA") = data.Value * data.Current("TasaRealCentroA")
                    ' Rounding runs here after hours change, as it does when the rate changes.
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
                End If

            Else

                ApplicationService.GenerateError("Campo no numérico.")

            End If
        End If
    End Sub


#End Region

#Region " Delete "
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)

        ' Registered ahead of the deletion tasks, so a line that is part of a grouped report
        ' raises its error before DeleteEntityRow runs.
        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarParteAgrupadoCentro)
        deleteProcess.AddTask(Of DataRow)(AddressOf Comunes.DeleteEntityRow)
        deleteProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoEliminado)

        ' Runs last, after the row has been deleted and marked.
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarCabecera)
    End Sub
    <Task()> Public Shared Sub ValidarParteAgrupadoCentro(ByVal data As DataRow, ByVal services As ServiceProvider)
        'No borraremos las lineas en las que esté definido el IdParteAgrupadoCentro porque significa que forma parte de otro parte

        If data.Table.Columns.Contains("IDParteAgrupadoCentro") Then

            ' The check applies only when the table carries the IDParteAgrupadoCentro column;
            ' otherwise the line is not checked.
            If Length(data("IDParteAgrupadoCentro")) > 0 Then
                ApplicationService.GenerateError("No se puede borrar la línea. Forma parte de un Parte Agrupado.")
            End If

        End If

    End Sub

    <Task()> Public Shared Sub ActualizarCabecera(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim dtObraCabecera As DataTable
        Dim ocb As ObraCabecera

        ocb = New ObraCabecera
        ' The header is loaded by the deleted row's project, so the row must still expose IdObra
        ' at this point.
        dtObraCabecera = ocb.SelOnPrimaryKey(data("IdObra"))

        Dim oPack As New Engine.BE.UpdatePackage(dtObraCabecera)
        ' The deleted line's whole table is attached to the header package under the
        ' ObraCentroControl key, and BusinessHelper.UpdatePackage then processes the header and
        ' the deletion together.
        oPack.DeletedData("ObraCentroControl") = data.Table
        BusinessHelper.UpdatePackage(oPack)
    End Sub
#End Region

End Class
