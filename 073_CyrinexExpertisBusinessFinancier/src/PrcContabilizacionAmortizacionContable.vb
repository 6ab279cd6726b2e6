' Entry point for amortization accounting that picks either the partial write-off process or the
' ordinary amortization process from data.BajaParcial. RegisterTasks first registers a
' ProcessInfoContaAmortizacion service that carries the process ID, write-off values and invoice
' number. It then adds two if-then tasks whose conditions are exact opposites, so one of the two
' sub-processes runs, and it ends with GetResultado.
Option Compare Text
Public Class PrcContabilizacionAmortizacionContable
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process(Of DataPrcContabilizacionAmortizacionContable, ResultContabilizacion)
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacionAmortizacionContable)(AddressOf PrepararDatosContabilizar)
        Me.AddIfThenTask(Of PrcContabilizacionBajaParcial, DataPrcContabilizacionAmortizacionContable)(AddressOf EsBajaParcial)
        Me.AddIfThenTask(Of PrcContabilizacionAmortizacion, DataPrcContabilizacionAmortizacionContable)(AddressOf NoEsBajaParcial)
        Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.TaskAttribute()> _
    Public Shared Sub PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionAmortizacionContable, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        ' The service is registered before the branch tasks, so it is already in the provider when
        ' either sub-process runs.
        services.RegisterService(New ProcessInfoContaAmortizacion(data.IDProcess, data.VCRBaja, data.VABaja, data.BajaParcial, data.NFactura))
    End Sub
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.TaskAttribute()> _
    Public Shared Function EsBajaParcial(ByVal data As DataPrcContabilizacionAmortizacionContable, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As Boolean
        Return data.BajaParcial
    End Function
    ''' <summary>
    ''' This is the negation of EsBajaParcial, and because both tests read the same flag, neither
    ''' both nor no branch can run.
    ''' </summary>
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.TaskAttribute()> _
    Public Shared Function NoEsBajaParcial(ByVal data As DataPrcContabilizacionAmortizacionContable, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As Boolean
        Return Not data.BajaParcial
    End Function
End Class
