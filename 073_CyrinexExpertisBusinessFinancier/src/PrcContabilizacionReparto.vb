Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' The distributed (reparto) entry the journal's "Asiento de reparto" action simulates: the lines
''' of a predefined entry, posted once on each date from FechaInicio to FechaFin every Periodicidad
''' units (days, weeks, months or years).
''' </summary>
<Serializable()> Public Class DataSimulacionContableInfoReparto
    Inherits DataSimulacionContableInfo

    Public IDAsientoPredefinido As String
    Public FechaInicio As Date
    Public FechaFin As Date
    Public UnidadPeriodicidad As enumUnidadPerioricidadReparto
    Public Periodicidad As Integer

    Public Sub New(ByVal IDAsientoPredefinido As String, ByVal FechaInicio As Date, ByVal FechaFin As Date, ByVal UnidadPeriodicidad As enumUnidadPerioricidadReparto, ByVal Periodicidad As Integer)
        MyBase.New(enumTipoContabilizacion.tcReparto)
        Me.IDAsientoPredefinido = IDAsientoPredefinido
        Me.FechaInicio = FechaInicio
        Me.FechaFin = FechaFin
        Me.UnidadPeriodicidad = UnidadPeriodicidad
        Me.Periodicidad = Periodicidad
        Me.FechaApunte = FechaInicio
    End Sub
End Class

<Serializable()> Public Class DataPrcContabilizacionReparto
    Inherits DataPrcContabilizacion

    Public IDAsientoPredefinido As String
    Public FechaInicio As Date
    Public FechaFin As Date
    Public UnidadPeriodicidad As enumUnidadPerioricidadReparto
    Public Periodicidad As Integer

    Public Sub New(ByVal data As DataSimulacionContableInfo)
        MyBase.New(data)
        Dim r As DataSimulacionContableInfoReparto = CType(data, DataSimulacionContableInfoReparto)
        Me.IDAsientoPredefinido = r.IDAsientoPredefinido
        Me.FechaInicio = r.FechaInicio
        Me.FechaFin = r.FechaFin
        Me.UnidadPeriodicidad = r.UnidadPeriodicidad
        Me.Periodicidad = r.Periodicidad
    End Sub
End Class

Public Class PrcContabilizacionReparto
    Inherits Process(Of DataPrcContabilizacionReparto, ResultContabilizacion)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacionReparto, AsientoCab())(AddressOf PrepararDatosContabilizar)
        Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)
        Me.AddForEachTask(Of PrcCrearAsientoReparto)()
        Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub

    ''' <summary>
    ''' One entry per date of the range; a date that falls in no fiscal year gets no entry.
    ''' </summary>
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionReparto, ByVal services As ServiceProvider) As AsientoCab()
        Dim lineas As DataTable = LineasPredefinido(data.IDAsientoPredefinido)
        Dim asientos As New List(Of AsientoCab)
        If data.Periodicidad <= 0 OrElse lineas.Rows.Count = 0 Then Return asientos.ToArray
        Dim n As Integer = 0
        Dim fecha As Date = data.FechaInicio
        While fecha <= data.FechaFin
            Dim ejercicio As String = EjercicioDeFecha(fecha)
            If Length(ejercicio) > 0 Then
                Dim cab As New AsientoCabReparto(ejercicio, fecha, enumDiarioTipoApunte.Manual, lineas)
                cab.IDProcess = data.IDProcess
                cab.DescApunte = data.DescApunte
                asientos.Add(cab)
            End If
            n += 1
            Select Case data.UnidadPeriodicidad
                Case enumUnidadPerioricidadReparto.Dia : fecha = data.FechaInicio.AddDays(n * data.Periodicidad)
                Case enumUnidadPerioricidadReparto.Semana : fecha = data.FechaInicio.AddDays(7 * n * data.Periodicidad)
                Case enumUnidadPerioricidadReparto.Mes : fecha = data.FechaInicio.AddMonths(n * data.Periodicidad)
                Case Else : fecha = data.FechaInicio.AddYears(n * data.Periodicidad)
            End Select
        End While
        Return asientos.ToArray
    End Function

    ''' <summary>The lines of the predefined entry (tbMaestroAsientoPredeterLinea) in their order.</summary>
    Friend Shared Function LineasPredefinido(ByVal IDAsientoPredefinido As String) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDTipoAsiento", IDAsientoPredefinido))
        Return New DataEngine().Filter("tbMaestroAsientoPredeterLinea", f, , "IDLinea")
    End Function

    ''' <summary>The fiscal year whose dates hold the date, or Nothing.</summary>
    Friend Shared Function EjercicioDeFecha(ByVal fecha As Date) As String
        Dim f As New Filter
        f.Add(New DateFilterItem("FechaDesde", FilterOperator.LessThanOrEqual, fecha))
        f.Add(New DateFilterItem("FechaHasta", FilterOperator.GreaterThanOrEqual, fecha))
        Dim dt As DataTable = New EjercicioContable().Filter(f)
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)("IDEjercicio")
    End Function
End Class

''' <summary>
''' A predefined entry posted on its date through the simulation (with multiple accounting): one
''' entry with the predefined lines, in the fiscal year the date falls in.
''' </summary>
Public Class PrcContabilizacionAsientoPredefinido
    Inherits Process(Of DataPrcContabilizacionAsientoPredefinido, ResultContabilizacion)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacionAsientoPredefinido, AsientoCab())(AddressOf PrepararDatosContabilizar)
        Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)
        Me.AddForEachTask(Of PrcCrearAsientoReparto)()
        Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub

    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionAsientoPredefinido, ByVal services As ServiceProvider) As AsientoCab()
        Dim lineas As DataTable = PrcContabilizacionReparto.LineasPredefinido(data.IDAsientoPredefinido)
        Dim ejercicio As String = data.IDEjercicio
        If Length(ejercicio) = 0 Then ejercicio = PrcContabilizacionReparto.EjercicioDeFecha(data.FechaApunte)
        If lineas.Rows.Count = 0 OrElse Length(ejercicio) = 0 Then Return New AsientoCab() {}
        Dim cab As New AsientoCabReparto(ejercicio, data.FechaApunte, data.IDTipoApunte, lineas)
        cab.IDProcess = data.IDProcess
        cab.DescApunte = data.DescApunte
        Return New AsientoCab() {cab}
    End Function
End Class
