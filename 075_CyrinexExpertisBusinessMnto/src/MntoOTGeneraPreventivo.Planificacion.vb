Partial Public Class MntoOTGeneraPreventivo

    ''' <summary>
    ''' Launches the planning of the preventive orders due between the dates, for the plans the
    ''' filter leaves (all when none): the rows of the previous planning give way to those found now
    ''' (FPlanificacion), which the generation screen then lists.
    ''' </summary>
    <Task()> Public Shared Sub LanzarPlanificacion(ByVal data As DatosFPlanificacion, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DatosFPlanificacion, DataTable)(AddressOf FPlanificacion, data, services)
    End Sub

End Class
