' The first step of the processes that add the journal lines of treasury documents: the options
' of the run become services of the process (read by the step that updates the documents once
' their entries are saved) and the transaction in which the entries are saved is opened; that
' step commits it entry by entry.

Partial Public Class PrcAddApuntesEfectos
  <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntesSituacionConBanco, ByVal services As ServiceProvider)
    services.RegisterService(New ProcessInfoContabilizacion(data.BancoPropio, CInt(Nz(data.NuevaSituacion, -1))))
    AdminData.BeginTx()
  End Sub
End Class

Partial Public Class PrcAddApuntesPago
  <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntesSituacionConBanco, ByVal services As ServiceProvider)
    services.RegisterService(New ProcessInfoContabilizacion(data.BancoPropio, CInt(Nz(data.NuevaSituacion, -1))))
    AdminData.BeginTx()
  End Sub
End Class

Partial Public Class PrcAddApuntesCobroAuto
  ''' <summary>The settlement of a remittance also gives whether it is an advance and its cancellation (ProcessInfoRemesa).</summary>
  <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntesSituacionLiquidacion, ByVal services As ServiceProvider)
    services.RegisterService(New ProcessInfoContabilizacion(CInt(Nz(data.NuevaSituacion, -1))))
    Dim infoRemesa As New ProcessInfoRemesa
    infoRemesa.Anticipo = data.Anticipo
    If data.FechaCancelacion.HasValue Then infoRemesa.FechaCancelacion = data.FechaCancelacion.Value
    infoRemesa.ReferenciaCancelacion = data.ReferenciaCancelacion
    services.RegisterService(infoRemesa)
    AdminData.BeginTx()
  End Sub
End Class
