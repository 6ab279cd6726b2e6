Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General


Public Class BdgSilicieHistoricoCarga
  Inherits BusinessHelper

#Region " Código generado por CodeSmith "

  Const cnEntidad As String = "tbBdgSilicieHistoricoCarga"


Public Sub New()
	MyBase.New(cnEntidad)
End Sub

#End Region


#Region " Métodos Generador "

  Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
    MyBase.RegisterAddnewTasks(addnewProcess)
    addnewProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
  End Sub

  ''' <summary>
  ''' A key is assigned only when the field is empty, so a key already present on update is kept.
  ''' </summary>
  <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
    If Length(data("IDHistoricoCarga")) = 0 Then data("IDHistoricoCarga") = AdminData.GetAutoNumeric
  End Sub

Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
  MyBase.RegisterUpdateTasks(updateProcess)
  ' Same key task as on addnew, covering rows that reach update without a key.
  updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
End Sub

  ''' <summary>
  ''' Registered in this order so the declared-entry check and the detaching of cancelled entries
  ''' run before the bulk delete. Detached entries no longer match the delete filter and are kept.
  ''' </summary>
  Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
    MyBase.RegisterDeleteTasks(deleteProcess)
    deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarAsientosDeclarados)
    deleteProcess.AddTask(Of DataRow)(AddressOf EliminarAsientos)
  End Sub

  ''' <summary>
  ''' Lists the load's entries with their send status. If any has status Enviado, it raises an
  ''' error. Entries with status EnviadoAnulado or EnviadoAnulacion get IDHistoricoCarga cleared,
  ''' so the later delete leaves them in place.
  ''' </summary>
  <Task()> Public Shared Sub ComprobarAsientosDeclarados(ByVal data As DataRow, ByVal services As ServiceProvider)
    Dim dtAux As DataTable

    ' Montamos select
    Dim SqlQuery As String = "SELECT IDAsiento, IDHistoricoCarga, "
    Dim EsquemaBD As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Business.General.Comunes.GetEsquemaBD, Nothing, services)
    ' Filtramos por el histórico de carga
    Dim fil As New Filter
    fil.Add(New NumberFilterItem("IDHistoricoCarga", FilterOperator.Equal, data("IDHistoricoCarga")))

    ' The status function is qualified with the database schema name obtained above.
    SqlQuery &= EsquemaBD & ".fSilicieEstadoEnvioAsiento(IDAsiento) AS EstadoEnvio " & _
                "FROM tbBdgSilicieAsiento "

    Dim daEnvios As New DataEngine
    dtAux = daEnvios.Filter(SqlQuery, fil, Nothing, Nothing, False, False)

    ' Tenemos que recorrer los asientos para comprobar si hay alguno en estado "Declarado" (DE).
    ' En caso de haber alguno declarado, no se permitirá eliminar la carga.
    If Not dtAux Is Nothing AndAlso dtAux.Rows.Count > 0 Then
      Dim strPeriodo As String
      Dim dtDeclarados As List(Of DataRow) = (From c In dtAux _
                              Where Not c.IsNull("EstadoEnvio") AndAlso c("EstadoEnvio") = SilicieEstadoEnvioMvto.Enviado _
                              Select c).ToList
      If Not dtDeclarados Is Nothing AndAlso dtDeclarados.Count > 0 Then
        ' Both dates use the short date format of the current culture and are quoted. They fill
        ' the first "|" of the message, and the count of sent entries fills the second, e.g. 3.
        strPeriodo = Quoted(CDate(data("FechaDesde")).ToString("d")) & " -" & Quoted(CDate(data("FechaHasta")).ToString("d"))
        ApplicationService.GenerateError("El periodo | tiene | Asientos Declarados, no se puede eliminar.", strPeriodo, dtDeclarados.Count)
      End If

      'Tenemos que recorrer los asientos para comprobar si hay alguno anulado o anulado y enviado.
      ' En caso de haber que ponga a blanco el IDHistoricoCarga para ese asiento
      Dim dtAnulados As List(Of Guid)

      'Sobre la variable dtAux filtramos para obtener los asientos que estén en estado anulado o anulación enviada.
      dtAnulados = (From c In dtAux _
                          Where Not c.IsNull("EstadoEnvio") AndAlso (c("EstadoEnvio") = SilicieEstadoEnvioMvto.EnviadoAnulado Or c("EstadoEnvio") = SilicieEstadoEnvioMvto.EnviadoAnulacion) _
                          Select CType(c("IDAsiento"), System.Guid)).ToList

      If Not dtAnulados Is Nothing AndAlso dtAnulados.Count > 0 Then
        Dim objAsiento As New BdgSilicieAsiento
        Dim fAsientos As New Filter
        Dim dtDetalle As DataTable
        For Each row As Guid In dtAnulados
          ' The filter object is reused, so it is cleared each pass to hold only the current
          ' IDAsiento.
          fAsientos.Clear()
          fAsientos.Add("IDAsiento", FilterOperator.Equal, row)
          dtDetalle = objAsiento.Filter(fAsientos, Nothing, Nothing)
          If dtDetalle.Rows.Count > 0 Then
            ' Only the first returned row is detached.
            dtDetalle.Rows(0)("IDHistoricoCarga") = DBNull.Value
            objAsiento.Update(dtDetalle)
          End If
        Next
      End If
    End If

  End Sub

  <Task()> Public Shared Sub EliminarAsientos(ByVal data As DataRow, ByVal services As ServiceProvider)
    Dim fil As New Filter
    ' Filtramos por el histórico de carga
    fil.Add(New NumberFilterItem("IDHistoricoCarga", FilterOperator.Equal, data("IDHistoricoCarga")))

    Dim sqlDelete As String = String.Empty

    ' Eliminamos los asientos de la carga
    sqlDelete &= "DELETE FROM tbBdgSilicieAsiento WHERE " & (AdminData.ComposeFilter(fil)) & ";"

    ' Removes every entry still linked to this load in one statement.
    AdminData.Execute(sqlDelete, DAL.ExecuteCommand.Execute, False)

  End Sub

#End Region

End Class
