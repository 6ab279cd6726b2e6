' Posts remittance payments. The PrcAddApuntes sub-process creates the entries first; then, for
' each entry whose status is success, the payments are updated, EliminarAsientosGenerados is
' called and the transaction is committed, and finally the result is collected. The statuses come
' from the DataResultadoAddApuntes held by the service provider. They are matched to lines in the
' task argument's Apuntes table by year and entry number. ActualizarPagosRemesa then reloads those
' payments and writes their posting state, situation, bank and dates back in one update.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio

''' <summary>
''' Proceso que contabiliza los efectos
''' </summary>
Partial Public Class PrcAddApuntesEfectos
  Inherits Process(Of DataPrcAddApuntesSituacionConBanco, DataResultadoAddApuntes)

  ''' <summary>
  ''' Tasks run in registration order, so the payment handling sees the statuses only after
  ''' PrcAddApuntes has produced them.
  ''' </summary>
  Public Overrides Sub RegisterTasks()
    Me.AddTask(Of DataPrcAddApuntesSituacionConBanco)(AddressOf PrepararInformacionProceso)
    Me.AddProcess(Of PrcAddApuntes)()
    Me.AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
    Me.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
  End Sub

  <TaskAttribute()> _
  Public Shared Sub TratarElementosContabilizadosCorrectamente( _
      ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)

    Dim dataResultado As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()

    If Not dataResultado.Estados Is Nothing Then
      For Each estado As DataAsientoEstado In dataResultado.Estados.Items.Values
        If estado.Estado = enumEstadoElemento.eeeEXITO Then
          Dim filterObj As Filter = New Filter
          filterObj.Add(New StringFilterItem("IDEjercicio", estado.IDEjercicio))
          filterObj.Add(New NumberFilterItem("NAsiento", estado.NAsiento))
          Dim strFiltro As String = filterObj.Compose(New AdoFilterComposer)
          ' An entry with no matching lines is skipped entirely: no payment update, no deletion
          ' call and no commit.
          Dim filas() As System.Data.DataRow = data.Asientos.Apuntes.Select(strFiltro)
          If filas.Length > 0 Then
            ' The array starts empty and grows by one for each line that has a document id. For
            ' example, lines with IDDocumento 10, empty and 12 yield {10, 12}. The year and
            ' posting date come from the first matching line.
            Dim IDPagos(-1) As Integer
            For Each fila As System.Data.DataRow In filas
              If Length(fila("IDDocumento")) > 0 Then
                ReDim Preserve IDPagos(IDPagos.Length)
                IDPagos(IDPagos.Length - 1) = fila("IDDocumento")
              End If
            Next
            'Actualizar la situación y el agrupador de los pagos contabilizados
            Dim dataActualizar As New DataActualizarPagosRemesa(IDPagos, filas(0)("IDEjercicio"), filas(0)("FechaApunte"))
            ProcessServer.ExecuteTask(Of DataActualizarPagosRemesa)(AddressOf ActualizarPagosRemesa, dataActualizar, services)
            ' This runs after the payment update and before the commit, once for each successful
            ' entry.
            Dim dataEliminar As New ProcesoAddApuntes.DataEliminarAsientosGenerados(filas(0)("IDEjercicio"), estado.NAsiento, dataResultado.Asientos)
            ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, _
                dataEliminar, services)
            'Confirmar las transacciones del proceso de contabilización
            ProcessServer.ExecuteTask(Of Boolean)(AddressOf General.Comunes.CommitTransaction, True, services)
          End If
        End If
      Next
    End If
  End Sub

  <TaskAttribute()> _
  Public Shared Sub ActualizarPagosRemesa(ByVal data As DataActualizarPagosRemesa, ByVal services As ServiceProvider)
    ' The Integer ids are copied into an Object array for the numeric InListFilterItem.
    Dim IDPagos(data.IDPagos.Length - 1) As Object
    data.IDPagos.CopyTo(IDPagos, 0)
    Dim ProcInfo As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()
    Dim EstadosPago As EntityInfoCache(Of EstadoPagoInfo) = services.GetService(Of EntityInfoCache(Of EstadoPagoInfo))()
    Dim filterPagos As New Filter
    filterPagos.Add(New InListFilterItem("IDPago", IDPagos, FilterType.Numeric))
    Dim dtPagos As DataTable = New Pago().Filter(filterPagos, Nothing, Nothing)
    For Each drPago As DataRow In dtPagos.Rows
      Dim dataValidar As New General.Comunes.DataValidarEstado(drPago("IDPago"), enumDiarioTipoApunte.PagoEfecto)
      ' GeneradoAsientoRemesa is recomputed for every payment with the PagoEfecto type, and its
      ' value later decides whether the dates change.
      drPago("GeneradoAsientoRemesa") = ProcessServer.ExecuteTask(Of General.Comunes.DataValidarEstado, Integer)(AddressOf General.Comunes.ValidarEstado, dataValidar, services)
      ' A new situation is applied only when one is configured and is zero or more. The grouping
      ' then comes from the cached state for that situation and is left unchanged when that state
      ' has none.
      If ProcInfo.NuevaSituacion.HasValue AndAlso ProcInfo.NuevaSituacion >= 0 Then
        drPago("Situacion") = ProcInfo.NuevaSituacion
        drPago("IDBancoPropio") = ProcInfo.BancoPropio
        Dim estadoInfo As EstadoPagoInfo = EstadosPago.GetEntity(drPago("Situacion"))
        If Length(estadoInfo.IDAgrupacion) > 0 Then drPago("IDAgrupacion") = estadoInfo.IDAgrupacion
      End If
      ' A null state counts as NoContabilizado. Any other state sets FechaPago to the entry date,
      ' and the two tasks run on the same row pass that date on.
      If Nz(drPago("GeneradoAsientoRemesa"), enumContabilizado.NoContabilizado) <> enumContabilizado.NoContabilizado Then
        drPago("FechaPago") = data.FechaApunte
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(drPago), services)
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaCobroDesdePago, New DataRowPropertyAccessor(drPago), services)
      End If
    Next
    ' All changed payment rows are saved together after the loop.
    BusinessHelper.UpdatePackage(New UpdatePackage(dtPagos))
  End Sub

  ''' <summary>
  ''' Carries one successful entry's payment ids, year and posting date; ActualizarPagosRemesa reads
  ''' only IDPagos and FechaApunte.
  ''' </summary>
  <Serializable()> _
  Public Class DataActualizarPagosRemesa
    Public IDPagos() As Integer
    Public IDEjercicio As String
    Public FechaApunte As Date

    Public Sub New(ByVal IDPagos() As Integer, ByVal IDEjercicio As String, ByVal FechaApunte As Date)
      Me.IDPagos = IDPagos
      Me.IDEjercicio = IDEjercicio
      Me.FechaApunte = FechaApunte
    End Sub
  End Class

End Class
