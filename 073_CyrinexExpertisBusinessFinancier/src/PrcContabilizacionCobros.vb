' Posts customer collections to accounting. Options are gathered in a
' DataSimulacionContableInfoCobro and copied into DataPrcContabilizacionCobro when the process
' starts. PrcContabilizacionCobro validates bank grouping, loads initial data and builds
' AsientoCab headers. It then checks there is data to post, runs PrcCrearAsientoCobro once per
' header and returns the result. PrcAddApuntesCobro opens a transaction, delegates to
' PrcAddApuntes, then updates, removes and commits each entry reported as posted.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.DAL

#Region "DataPrcContabilizacion"

#Region "DataPrcContabilizacionCobro"

<Serializable()>
Public Class DataPrcContabilizacionCobro
  Inherits DataPrcContabilizacion

  ''' <summary>
  ''' Empty array by default; the constructor swaps in the array reference from the simulation data.
  ''' </summary>
  Public IDCobros() As Integer = New Integer() {}
  Public ConciliacionAutomatica As Boolean
  Public FechaValor As Date?
  Public AgruparBanco As Boolean
  Public ImporteBanco As Double
  Public Comision As Double
  Public CambioSituacion As Boolean
  Public Factoring As Boolean
  Public AsientoEfectoRecibido As Boolean
  Public GenerarDiferenciaCambio As Boolean
  Public IDBancoPropio As String
  Public ImporteTotal As Double

  ''' <summary>
  ''' Copies every option from the simulation data except ImporteTotal, which keeps its default.
  ''' </summary>
  Public Sub New(ByVal data As DataSimulacionContableInfoCobro)
    MyBase.New(data)

    Me.AgruparBanco = data.AgruparPorBanco
    Me.Comision = data.Comision
    Me.IDBancoPropio = data.IDBancoPropio
    Me.ImporteBanco = data.ImporteBanco
    Me.CambioSituacion = data.CambioSituacion
    Me.Factoring = data.Factoring
    Me.FechaValor = data.FechaValor
    Me.AsientoEfectoRecibido = data.AsientoEfectoRecibido
    Me.IDCobros = data.IDCobros
    Me.ConciliacionAutomatica = data.ConciliacionAutomatica
    Me.GenerarDiferenciaCambio = data.GenerarDiferenciaCambio
  End Sub

End Class

#End Region

#End Region

#Region "Información adicional para simulación"

#Region "DataSimulacionContableInfoCobro"

<Serializable()>
Public Class DataSimulacionContableInfoCobro
  Inherits DataSimulacionContableInfo

  Private mAsientoEfectoRecibido As Boolean

  Public IDCobros() As Integer = New Integer() {}
  Public ConciliacionAutomatica As Boolean
  Public ImporteBanco As Double
  Public Comision As Double
  Public Factoring As Boolean
  ''' <summary>
  ''' Setting True also switches the accounting type and caption. Setting False only stores the
  ''' flag. So True followed by False leaves TipoContabilizacion at RECIBIDO_EFECTOS_CLIENTE.
  ''' </summary>
  Public Property AsientoEfectoRecibido() As Boolean
    Get
      Return mAsientoEfectoRecibido
    End Get
    Set(ByVal value As Boolean)
      mAsientoEfectoRecibido = value

      If mAsientoEfectoRecibido = True Then
        Me.TipoContabilizacion = enumTipoContabilizacion.RECIBIDO_EFECTOS_CLIENTE
        Me.Caption = "Simulación Contable - RECIBIDO EFECTOS CLIENTE -"
      End If
    End Set
  End Property

  Public CambioSituacion As Boolean
  Public NuevaSituacionCobro As enumCobroSituacion

  Public GenerarDiferenciaCambio As Boolean

  Public Sub New()
    MyBase.New(enumTipoContabilizacion.COBRO)
  End Sub

  ''' <summary>
  ''' Lets derived info classes choose a type other than COBRO.
  ''' </summary>
  Public Sub New(ByVal TipoContabilizacion As enumTipoContabilizacion)
    MyBase.New(TipoContabilizacion)
  End Sub

End Class

#End Region

#End Region

#Region "Apuntes para la contabilización. Primer paso"

Partial Public Class PrcAddApuntesCobro
  Inherits Process(Of DataPrcAddApuntesSituacionConBanco, DataResultadoAddApuntes)

  ''' <summary>
  ''' Order matters: the contabilization service and transaction must exist before PrcAddApuntes
  ''' runs, and its result must exist before the per-entry handling reads it.
  ''' </summary>
  Public Overrides Sub RegisterTasks()
    AddTask(Of DataPrcAddApuntesSituacionConBanco)(AddressOf PrcAddApuntesCobro.PrepararInformacionProceso)
    AddProcess(Of PrcAddApuntes)()

    AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
    AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
  End Sub

  <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntesSituacionConBanco, ByVal services As ServiceProvider)
    ' Puts the bank and target situation where later tasks read them through the service provider.
    services.RegisterService(New ProcessInfoContabilizacion(data.BancoPropio, data.NuevaSituacion))

    AdminData.BeginTx()
  End Sub

  <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
    ' The status list comes from the registered service, while data supplies only the apunte rows.
    Dim dt As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()

    If Not dt.Estados Is Nothing Then
      Dim EjerciciosCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
      For Each rwEstado As DataAsientoEstado In dt.Estados.Items.Values
        ' Only entries with an ok status are processed; all others are left untouched.
        If rwEstado.Estado = enumResultado.ok Then
          Dim Filter As New Filter
          Filter.Add(New StringFilterItem("IDEjercicio", rwEstado.IDEjercicio))
          Filter.Add(New NumberFilterItem("NAsiento", rwEstado.NAsiento))
          Dim flt As String = Filter.Compose(New AdoFilterComposer)
          ' Selects the apunte rows of this entry by exercise and entry number.
          Dim rw() As DataRow = data.Asientos.Apuntes.Select(flt)

          If rw.Length > 0 Then
            ' Grows by one slot per row with a document ID. For example, rows with IDs 10, empty
            ' and 12 give {10, 12}.
            Dim lDocumentos() As Integer = New Integer() {}
            For Each cr As DataRow In rw
              If Length(cr("IDDocumento")) > 0 Then
                ReDim Preserve lDocumentos(lDocumentos.Length)
                lDocumentos(lDocumentos.Length - 1) = cr("IDDocumento")
              End If
            Next

            ' The exercise and posting date come from the first matched row.
            Dim dc As New DataActualizarCobros(lDocumentos, rw(0)("IDEjercicio"), rw(0)("FechaApunte"))
            ProcessServer.ExecuteTask(Of DataActualizarCobros)(AddressOf ActualizarCobros, dc, services)

            ' Generated entries are removed only after their collections have been updated.
            Dim dr As New ProcesoAddApuntes.DataEliminarAsientosGenerados(rw(0)("IDEjercicio"), rwEstado.NAsiento, dt.Asientos)
            ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, dr, services)

            ' Commits once per processed entry, inside the loop.
            ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
          End If
        End If
      Next
    End If
  End Sub

  ''' <summary>
  ''' Carries the collection IDs, exercise and posting date to ActualizarCobros.
  ''' </summary>
  <Serializable()> Public Class DataActualizarCobros
    Public IDCobros() As Integer
    Public IDEjercicio As String
    Public FechaApunte As Date

    Public Sub New(ByVal IDCobros() As Integer, ByVal IDEjercicio As String, ByVal FechaApunte As Date)
      Me.IDCobros = IDCobros
      Me.IDEjercicio = IDEjercicio
      Me.FechaApunte = FechaApunte
    End Sub
  End Class

End Class

#End Region

#Region "Procesos de contabilización de cobros"

Partial Public Class PrcContabilizacionCobro
  Inherits Process(Of DataPrcContabilizacionCobro, ResultContabilizacion)

  ''' <summary>
  ''' The grouping check runs before any data is loaded, so an invalid grouping stops the process
  ''' early.
  ''' </summary>
  Public Overrides Sub RegisterTasks()

    AddTask(Of DataPrcContabilizacionCobro)(AddressOf ValidarContabilizacionAgrupada)

    AddTask(Of DataPrcContabilizacionCobro)(AddressOf ProcesoContabilizacion.DatosIniciales)

    ' Each AsientoCab produced here becomes one run of PrcCrearAsientoCobro via AddForEachTask.
    AddTask(Of DataPrcContabilizacionCobro, AsientoCab())(AddressOf PrepararDatosContabilizar)

    AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)

    AddForEachTask(Of PrcCrearAsientoCobro)()
    AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
  End Sub

  ''' <summary>
  ''' Only applies when grouping by bank. The validation view is filtered by this process's GUID:
  ''' one row passes, while two or more rows raise the error.
  ''' </summary>
  <Task()> Public Shared Sub ValidarContabilizacionAgrupada(ByVal data As DataPrcContabilizacionCobro, ByVal services As ServiceProvider)
    If data.AgruparBanco Then
      Dim f As New Filter
      f.Add(New GuidFilterItem("IDProcess", data.IDProcess))
      Dim dt As DataTable = New DataEngine().Filter("SimulacionContableCobroValidacion", f, Nothing, Nothing, False, False)
      If dt.Rows.Count > 1 Then ApplicationService.GenerateError("Los cobros seleccionados no se pueden contabilizar agrupando por Banco. Compruebe su Forma de Pago.")
    End If
  End Sub
End Class

Partial Public Class PrcCrearAsientoCobro
  Inherits Process(Of AsientoCab)

  ''' <summary>
  ''' Every line task works on the same document in this order, and it is added to the result only
  ''' after the customer-effects lines.
  ''' </summary>
  Public Overrides Sub RegisterTasks()
    AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaCliente)
    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaBanco)
    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaARepercutir)
    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaNegativa)
    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaPositiva)
    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaComision)
    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaClienteEfectos)
    AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
  End Sub
End Class

#End Region
