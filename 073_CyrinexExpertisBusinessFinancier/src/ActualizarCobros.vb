Partial Public Class PrcAddApuntesCobro

  ''' <summary>
  ''' The collections of an entry just saved: their posting state (read back from the journal),
  ''' the exercise and date of the posting, the collection date (the entry's) with the dates that
  ''' follow from it, the bank and the new situation of the run. Saved together.
  ''' </summary>
  <Task()> Public Shared Sub ActualizarCobros(ByVal data As DataActualizarCobros, ByVal services As ServiceProvider)
    ActualizacionCobros.Actualizar(data.IDCobros, data.IDEjercicio, data.FechaApunte, "Contabilizado", enumDiarioTipoApunte.Cobro, services)
  End Sub

End Class

Partial Public Class PrcAddApuntesCobroEfectoRdo

  ''' <summary>
  ''' The collections whose bills were received, once their entry is saved: whether the bill's
  ''' entry exists (RecibidoEfecto, read back from the journal), the exercise and date of the
  ''' posting, the collection date (the entry's) with the dates that follow from it, the bank and
  ''' the new situation of the run. Saved together.
  ''' </summary>
  <Task()> Public Shared Sub ActualizarCobros(ByVal data As DataActualizarCobros, ByVal services As ServiceProvider)
    ActualizacionCobros.Actualizar(data.IDCobros, data.IDEjercicio, data.FechaApunte, "RecibidoEfecto", enumDiarioTipoApunte.tarpCobro, services)
  End Sub

End Class

''' <summary>What a posted entry changes in its collections (see PrcAddApuntesCobro.ActualizarCobros).</summary>
Friend Class ActualizacionCobros

  Friend Shared Sub Actualizar(ByVal IDs() As Integer, ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal CampoEstado As String, ByVal TipoApunte As enumDiarioTipoApunte, ByVal services As ServiceProvider)
    If IDs Is Nothing OrElse IDs.Length = 0 Then Exit Sub
    Dim lista(IDs.Length - 1) As Object
    IDs.CopyTo(lista, 0)
    Dim dtCobros As DataTable = New Cobro().Filter(New InListFilterItem("IDCobro", lista, FilterType.Numeric))
    If dtCobros.Rows.Count = 0 Then Exit Sub

    Dim info As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()
    Dim ejercicios As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
    Dim ejercicio As EjercicioContableInfo = ejercicios.GetEntity(IDEjercicio)
    Dim IDEjercicioCobro As String = IDEjercicio
    If ejercicio.EjercicioTributario Then
      ' A collection posted in a tax exercise keeps the general exercise linked to it.
      Dim dtGeneral As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", IDEjercicio), , "TOP 1 IDEjercicio")
      If dtGeneral.Rows.Count > 0 Then IDEjercicioCobro = dtGeneral.Rows(0)("IDEjercicio") & String.Empty
    End If

    For Each rwCobro As DataRow In dtCobros.Rows
      Dim estado As New Comunes.DataValidarEstado(rwCobro("IDCobro"), TipoApunte)
      rwCobro(CampoEstado) = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, estado, services)
      rwCobro("IDEjercicio") = IDEjercicioCobro
      rwCobro("FechaContabilizacion") = Today
      If Not info Is Nothing Then
        If info.NuevaSituacion.HasValue AndAlso info.NuevaSituacion >= 0 Then rwCobro("Situacion") = info.NuevaSituacion
        If Length(info.BancoPropio) > 0 Then rwCobro("IDBancoPropio") = info.BancoPropio
      End If
      rwCobro("FechaCobro") = FechaApunte
      ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(rwCobro), services)
      ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaPagoDesdeCobro, New DataRowPropertyAccessor(rwCobro), services)
    Next
    BusinessHelper.UpdateTable(dtCobros)
  End Sub

End Class
