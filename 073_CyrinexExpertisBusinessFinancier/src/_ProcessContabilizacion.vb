' Posts accounting entries for collected receivables and then updates the related collections. It
' also defines data carriers for compensation postings. PrcAddApuntesCobroEfectoRdo registers a
' ProcessInfoContabilizacion service and opens a transaction, then runs PrcAddApuntes. For each
' entry left in the ApuntesCorrectos state, it gathers document IDs from the matching apuntes,
' updates the collections, deletes manually generated entries and commits.
' PrcContabilizacionCobroEfectoRdo validates and prepares AsientoCab headers, then runs
' PrcCrearAsientoCobroEfectoRdo once per header to build the document, add the client account
' lines and add it to the result. AsientoCabCompensacion keeps separate payment and collection
' item arrays, each linked back to its header.
Option Compare Text
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BusinessRules
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.BusinessRules.Attributes


#Region "PrcAddApuntesCobroEfectoRdo"
Partial Public Class PrcAddApuntesCobroEfectoRdo
    Inherits Process(Of DataPrcAddApuntesSituacionConBanco, DataResultadoAddApuntes)

    ''' <summary>
    ''' The preparation task must run first: it registers the context service and opens the
    ''' transaction before PrcAddApuntes posts anything. The last task returns the accumulated
    ''' result.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcAddApuntesSituacionConBanco)(AddressOf Me.PrepararInformacionProceso)
        Me.AddProcess(Of PrcAddApuntes)()
        Me.AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
        Me.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
    End Sub

    <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntesSituacionConBanco, ByVal services As ServiceProvider)
        services.RegisterService(New ProcessInfoContabilizacion(data.BancoPropio, data.NuevaSituacion))
        ' The transaction opened here is committed in TratarElementosContabilizadosCorrectamente,
        ' once for each correctly posted entry.
        AdminData.BeginTx()
    End Sub

    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
        ' Entry states come from the registered result service. The data parameter only supplies
        ' the Apuntes table that is filtered below.
        Dim resultadoAddApuntes As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
        ' When Estados is Nothing, no collections are updated and no commit happens in this task.
        If Not resultadoAddApuntes.Estados Is Nothing Then
            Dim entityEjercicio As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
            For Each vl As DataAsientoEstado In resultadoAddApuntes.Estados.Items.Values
                If vl.Estado = EstadoContabilizacion.ApuntesCorrectos Then
                    'Actualizamos en los elementos a contabilizar el estado de contabilizados correctamente.
                    Dim Filter As New Filter
                    Filter.Add(New StringFilterItem("IDEjercicio", vl.IDEjercicio))
                    Filter.Add(New NumberFilterItem("NAsiento", vl.NAsiento))

                    ' The filter is composed into an ADO expression so that DataTable.Select
                    ' returns only the apuntes of this exercise and entry number.
                    Dim strWhere As String = Filter.Compose(New AdoFilterComposer)
                    Dim ApuntesFiltrados() As DataRow = data.Asientos.Apuntes.Select(strWhere)

                    If ApuntesFiltrados.Length > 0 Then
                        ' The array starts empty and grows by one slot for each row with a
                        ' non-empty IDDocumento. For example, three rows where two carry a
                        ' document give a length of 2. Repeated IDs are kept.
                        Dim IDsDOcumentos() As Integer = {}
                        For Each dr As DataRow In ApuntesFiltrados
                            If Length(dr("IDDocumento")) > 0 Then
                                ReDim Preserve IDsDOcumentos(IDsDOcumentos.Length)
                                IDsDOcumentos(IDsDOcumentos.Length - 1) = CType(dr("IDDocumento"), Integer)
                            End If
                        Next

                        ' The exercise and date are read from the first filtered row. The exercise
                        ' always matches because it is part of the filter.
                        Dim ActualizarCobros As New DataActualizarCobros(IDsDOcumentos, CStr(ApuntesFiltrados(0)("IDEjercicio")), CDate(ApuntesFiltrados(0)("FechaApunte")))
                        ProcessServer.ExecuteTask(Of DataActualizarCobros)(AddressOf PrcAddApuntesCobroEfectoRdo.ActualizarCobros, ActualizarCobros, services)
                        'Aquí hay que dejar la siguiente llamada que elimina los asientos generados manualmente porque el PurgeAll no elimina los asientos
                        'sino solo los Diarios y Apuntes. ya que los asientos creados manualmente sin los crea el código y los elimina
                        Dim DataEliminarAsientosGenerados As _
                                New ProcesoAddApuntes.DataEliminarAsientosGenerados(CStr(ApuntesFiltrados(0)("IDEjercicio")), vl.NAsiento, resultadoAddApuntes.Asientos)
                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, DataEliminarAsientosGenerados, services)

                        ' The commit runs only after both the collection update and the deletion
                        ' have been executed for this entry.
                        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Carries the document IDs, exercise and entry date of one posted entry to ActualizarCobros.
    ''' </summary>
    <Serializable()> _
    Public Class DataActualizarCobros
        ''' <summary>
        ''' May be an empty array when none of the filtered rows had an IDDocumento.
        ''' </summary>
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


#Region "PrcContabilizacionCobroEfectoRdo"

Partial Public Class PrcContabilizacionCobroEfectoRdo
    Inherits Process(Of DataPrcContabilizacionCobro, ResultContabilizacion)

    ''' <summary>
    ''' Order matters. Grouping is validated and initial data is loaded before the headers are
    ''' prepared. The headers are checked for content before one PrcCrearAsientoCobroEfectoRdo runs
    ''' per AsientoCab.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacionCobro)(AddressOf PrcContabilizacionCobro.ValidarContabilizacionAgrupada)
        Me.AddTask(Of DataPrcContabilizacionCobro)(AddressOf ProcesoContabilizacion.DatosIniciales)
        Me.AddTask(Of DataPrcContabilizacionCobro, AsientoCab())(AddressOf Me.PrepararDatosContabilizar)
        Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)
        Me.AddForEachTask(Of PrcCrearAsientoCobroEfectoRdo)()
        Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub


End Class

#End Region


#Region "PrcCrearAsientoCobroEfectoRdo"
Partial Public Class PrcCrearAsientoCobroEfectoRdo
    Inherits Process(Of AsientoCab)

    ''' <summary>
    ''' Each header becomes a DocumentoAsientoContable. The two client account tasks then run on it
    ''' in this order before it is added to the result.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaClienteEfectos)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaCliente)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

End Class

Public Class AsientoCabCompensacion
    Inherits AsientoCab
    ''' <summary>
    ''' Both arrays start empty rather than Nothing, so AddPago and AddCobro can grow them with
    ''' ReDim Preserve without a null check.
    ''' </summary>
    Public ItemsPagos() As ElementoContabilizar = {}
    Public ItemsCobros() As ElementoContabilizar = {}
    ''' <summary>
    ''' These totals are not updated by AddPago or AddCobro. Callers must set them.
    ''' </summary>
    Public importeTotalPagos As Double
    Public importeTotalCobros As Double

    Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal IDTipoApunte As enumDiarioTipoApunte)
        MyBase.New(IDEjercicio, FechaApunte, IDTipoApunte)
    End Sub

    ''' <summary>
    ''' Appends by enlarging the array by one and writing to the new last slot. After two calls,
    ''' ItemsPagos has length 2. The item's AsientoCabecera is overwritten to point to this header.
    ''' </summary>
    Public Sub AddPago(ByVal item As ElementoContabilizar)
        ReDim Preserve Me.ItemsPagos(Me.ItemsPagos.Length)
        Me.ItemsPagos(Me.ItemsPagos.Length - 1) = item
        item.AsientoCabecera = Me
    End Sub

    ''' <summary>
    ''' Works the same way as AddPago, but on ItemsCobros.
    ''' </summary>
    Public Sub AddCobro(ByVal item As ElementoContabilizar)
        ReDim Preserve Me.ItemsCobros(Me.ItemsCobros.Length)
        Me.ItemsCobros(Me.ItemsCobros.Length - 1) = item
        item.AsientoCabecera = Me
    End Sub

End Class

<Serializable()> _
Public Class DataPrcContabilizacionCompensacion
    Inherits DataPrcContabilizacion
    Public IDProcessPagos As Guid
    Public IDProcessCobros As Guid


    ''' <summary>
    ''' The base constructor takes the shared simulation settings. The two process IDs for the
    ''' payment and collection runs are then copied across.
    ''' </summary>
    Public Sub New(ByVal data As DataSimulacionContableInfoCompensacion)
        MyBase.New(data)
        Me.IDProcessPagos = data.IDProcessPagos
        Me.IDProcessCobros = data.IDProcessCobros
    End Sub


End Class

<Serializable()> _
Public Class DataSimulacionContableInfoCompensacion
    Inherits DataSimulacionContableInfo

    Public IDProcessPagos As Guid
    Public IDProcessCobros As Guid

    ''' <summary>
    ''' Fixes the accounting type to Compensacion. Only the two process IDs vary.
    ''' </summary>
    Public Sub New(ByVal IDProcessPagos As Guid, ByVal IDProcessCobros As Guid)
        MyBase.New(enumTipoContabilizacion.Compensacion)
        Me.IDProcessPagos = IDProcessPagos
        Me.IDProcessCobros = IDProcessCobros
    End Sub

End Class

#End Region
