' Records production-order accounting entries and then, for each entry that was posted, adds the
' accounted quantities to the matching route rows. The quantity dictionary from the input is
' registered as a service first, so the later tasks and the nested PrcAddApuntes process share it.
' Each posted entry is traced back through its apunte row to a route id. The route is updated, the
' entry is handed to ProcesoAddApuntes.EliminarAsientosGenerados, and the transaction is committed
' before the result is returned.
Option Compare Text

Imports System

Imports System.Collections.Generic
Imports System.Xml.Serialization

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class PrcAddApuntesOFControl

#Region " Ejecución vía Procesos "
  Inherits Engine.BE.BusinessProcesses.Process(Of DataPrcAddApuntesOFControl, DataResultadoAddApuntes)

  ''' <summary>
  ''' The order matters because the dictionary must be registered and the transaction opened before
  ''' the nested process and the route update run.
  ''' </summary>
  Public Overrides Sub RegisterTasks()
    Me.AddTask(Of DataPrcAddApuntesOFControl)(AddressOf PrepararInformacion)
    Me.AddTask(Of DataPrcAddApuntesOFControl)(AddressOf Comunes.BeginTransaction)
    Me.AddProcess(Of PrcAddApuntes)()
    Me.AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
    Me.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
  End Sub

  <Task()> Public Shared Sub PrepararInformacion(ByVal data As DataPrcAddApuntesOFControl, ByVal services As ServiceProvider)
    services.RegisterService(data.lstProduccionCantidad)
  End Sub

  <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
    ' The states come from the result held in the service provider, while the apunte rows are read
    ' from the task's own data argument.
    Dim result As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()

    If Not result.Estados Is Nothing Then
      For Each e As DataAsientoEstado In result.Estados.Items.Values
        ' Only states equal to -1 are handled; any other state leaves its route untouched.
        If e.Estado = -1 Then
          'Ha ido bien
          Dim f As New Filter
          f.Add(New StringFilterItem("IDEjercicio", e.IDEjercicio))
          f.Add(New NumberFilterItem("NAsiento", e.NAsiento))
          Dim strFilter As String = f.Compose(New AdoFilterComposer)
          ' Finds this entry's apunte rows by fiscal year and entry number; only the first match
          ' is used, and an entry with no rows is skipped without a commit.
          Dim fila As DataRow() = data.Asientos.Apuntes.Select(strFilter)

          If fila.Length > 0 Then
            ' The apunte's IDDocumento is used as the IDOrdenRuta to update.
            Dim dr As Integer = CType(fila(0)("IDDocumento"), Integer)

            ' Actualizar OrdenRuta
            Dim oActualizarOrdenRuta As New DataActualizarOrdenRuta(e.IDEjercicio, dr)
            ProcessServer.ExecuteTask(Of DataActualizarOrdenRuta)(AddressOf ActualizarOrdenRuta, oActualizarOrdenRuta, services)

            Dim DataEliminarAsientosGenerados As New ProcesoAddApuntes.DataEliminarAsientosGenerados(CType(fila(0)("IDEjercicio"), String), e.NAsiento, result.Asientos)
            ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, DataEliminarAsientosGenerados, services)

            ' Commits inside the loop, once per matched entry.
            AdminData.CommitTx(True)
          End If
        End If
      Next
    End If
  End Sub

  <Serializable()> _
  Public Class DataActualizarOrdenRuta
    Public IDOrdenRuta As Integer
    Public IDEjercicio As String
    Public Sub New(ByVal IDEjercicio As String, ByVal IDOrdenRuta As Integer)
      Me.IDEjercicio = IDEjercicio
      Me.IDOrdenRuta = IDOrdenRuta
    End Sub
  End Class
  <Task()> Public Shared Sub ActualizarOrdenRuta(ByVal data As DataActualizarOrdenRuta, ByVal services As ServiceProvider)
    Dim dtOrden As DataTable
    ' The route id is the key into the dictionary registered by PrepararInformacion.
    Dim lstProduccionCantidad As Dictionary(Of Integer, DataProduccionCantidad) = services.GetService(Of Dictionary(Of Integer, DataProduccionCantidad))()

    'Buscamos la fila de OrdenRuta para actualizar posteriormente la cantidad
    Dim filOrdenRuta As Filter = New Filter
    filOrdenRuta.Add(New NumberFilterItem("IDOrdenRuta", data.IDOrdenRuta))
    dtOrden = AdminData.GetData("tbOrdenRuta", filOrdenRuta)
    dtOrden.TableName = "OrdenRuta"

    If dtOrden.Rows.Count > 0 Then
      Dim odbEjercicioContable As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
      Dim ejercicio As EjercicioContableInfo = odbEjercicioContable.GetEntity(data.IDEjercicio)

      Dim oProduccionCantidad As DataProduccionCantidad
      For Each OrdenRutaRow As DataRow In dtOrden.Rows

        ' A route missing from the dictionary gets zero quantities, so its stored total is written
        ' back unchanged.
        oProduccionCantidad = New DataProduccionCantidad(0, 0)
        If lstProduccionCantidad.ContainsKey(data.IDOrdenRuta) Then
          oProduccionCantidad = lstProduccionCantidad.Item(data.IDOrdenRuta)
        End If

        ' Only the column for the year's kind grows: a tributario year with QContabilizadaTrib
        ' null and a dictionary value of 5 stores 0 + 5 = 5.
        If ejercicio.EjercicioTributario Then
          OrdenRutaRow("QContabilizadaTrib") = Nz(OrdenRutaRow("QContabilizadaTrib"), 0) + oProduccionCantidad.QContabilizadaTrib
        Else
          OrdenRutaRow("QContabilizadaNIIF") = Nz(OrdenRutaRow("QContabilizadaNIIF"), 0) + oProduccionCantidad.QContabilizadaNIIF
        End If
      Next

      BusinessHelper.UpdateTable(dtOrden)
    End If
  End Sub


#End Region

End Class
