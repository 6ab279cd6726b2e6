' Posts journal entries for stock movements and then marks the movements they came from as
' accounted. RegisterTasks fixes the order: publish production quantities as a service, open a
' transaction, run PrcAddApuntes, then handle the entries that reached the accounted state, and
' finally return the result. For each accounted entry, its first apunte row gives the movement
' line, which is revalidated and saved. For stock and construction entries the related
' OFControlEstructura rows are also updated. The generated entries are then deleted, and the
' transaction is committed per entry. The services container is shared state: it carries the
' result, the accounting parameters, the exercise cache and the production dictionary between
' tasks.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Imports Cyrinex.Expertis.Business.General

Public Class PrcAddApuntesMovtoStocks
    Inherits Process(Of DataPrcAddApuntes, DataResultadoAddApuntes)

    ''' <summary>
    ''' PrepararInformacion has to run before the tasks that read the production dictionary, because
    ''' ActualizarOFControlEstructura takes that dictionary back out of the services.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcAddApuntes)(AddressOf PrepararInformacion)
        Me.AddTask(Of DataPrcAddApuntes)(AddressOf Comunes.BeginTransaction)
        Me.AddProcess(Of PrcAddApuntes)()
        Me.AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
        Me.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
    End Sub

    ''' <summary>
    ''' Only the OF control subtype carries production quantities, so only that subtype registers
    ''' the dictionary.
    ''' </summary>
    <Task()> Public Shared Sub PrepararInformacion(ByVal data As DataPrcAddApuntes, ByVal services As ServiceProvider)
        If TypeOf (data) Is DataPrcAddApuntesOFControl Then
            services.RegisterService(CType(data, DataPrcAddApuntesOFControl).lstProduccionCantidad)
        End If
    End Sub

    ''' <summary>
    ''' The entry states come from the result held in services, while the apunte rows come from the
    ''' task's own data parameter.
    ''' </summary>
    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
        Dim Resultado As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
        If Not Resultado.Estados Is Nothing Then
            For Each clave As DataAsientoEstado In Resultado.Estados.Items.Values
                If clave.Estado = enumDiarioEstadoApunte.Contabilizado Then
                    Dim filtroApunte As New Filter
                    filtroApunte.Add(New StringFilterItem("IDEjercicio", clave.IDEjercicio))
                    filtroApunte.Add(New NumberFilterItem("NAsiento", clave.NAsiento))

                    Dim fila() As DataRow = data.Asientos.Apuntes.Select(filtroApunte.Compose(New AdoFilterComposer))
                    ' Only the first matching row is used, and an entry with no matching apunte
                    ' row is skipped without being committed.
                    If fila.Length > 0 Then

                        ' The apunte's IDDocumento is passed on as the movement line ID.
                        Dim IDDocumento As Integer = fila(0)("IDDocumento")
                        Dim dataActLinea As New DataActualizarLineasMovimiento(IDDocumento, fila(0)("IDTipoApunte"))
                        ' IDEjercicio is set only for these two types, because only they go on to
                        ' ActualizarOFControlEstructura, which looks the exercise up in the cache.
                        If fila(0)("IDTipoApunte") = enumDiarioTipoApunte.Stock OrElse fila(0)("IDTipoApunte") = enumDiarioTipoApunte.Construccion Then
                            dataActLinea.IDEjercicio = clave.IDEjercicio
                        End If

                        ProcessServer.ExecuteTask(Of DataActualizarLineasMovimiento)(AddressOf ActualizarMovimientosContabilizados, dataActLinea, services)

                        Dim datas As New ProcesoAddApuntes.DataEliminarAsientosGenerados(fila(0)("IDEjercicio"), clave.NAsiento, Resultado.Asientos)
                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, datas, services)
                        ' The commit sits inside the loop, so each accounted entry is committed on
                        ' its own.
                        AdminData.CommitTx(True)
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Selects rows for the line that are still open: Contabilizado different from 1, or a
    ''' non-null, nonzero pending NIIF quantity, or, with multiple accounting, the same for the
    ''' tributary quantity. For example, a row with Contabilizado 1 and QPdteContabilizarNIIF 0 is
    ''' skipped, while one with QPdteContabilizarNIIF 5 is picked up.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarMovimientosContabilizados(ByVal data As DataActualizarLineasMovimiento, ByVal services As ServiceProvider)
        Dim par As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
        Dim dtDatosReales As DataTable
        Dim fDatosReales As New Filter
        fDatosReales.Add(New NumberFilterItem("IDLineaMovimiento", data.IDLineaMovimiento))
        Dim fContabilizar As New Filter(FilterUnionOperator.Or)
        fContabilizar.Add(New NumberFilterItem("Contabilizado", FilterOperator.NotEqual, 1))
        Dim fInterno As New Filter(FilterUnionOperator.Or)
        Dim fContWin As New Filter
        fContWin.Add(New IsNullFilterItem("QPdteContabilizarNIIF", False))
        fContWin.Add(New NumberFilterItem("QPdteContabilizarNIIF", FilterOperator.NotEqual, 0))
        fInterno.Add(fContWin)
        If par.ContabilidadMultiple Then
            Dim fContSQL As New Filter
            fContSQL.Add(New IsNullFilterItem("QPdteContabilizarTrib", False))
            fContSQL.Add(New NumberFilterItem("QPdteContabilizarTrib", FilterOperator.NotEqual, 0))
            fInterno.Add(fContSQL)
        End If
        fContabilizar.Add(fInterno)
        fDatosReales.Add(fContabilizar)

        dtDatosReales = AdminData.GetData("vNegEnlaceContableMovimientos", fDatosReales)
        dtDatosReales.TableName = "Stock"

        If dtDatosReales.Rows.Count > 0 Then
            For Each dr As DataRow In dtDatosReales.Rows
                Dim dataVal As New Comunes.DataValidarEstado(dr("IDLineaMovimiento"), data.TipoApunte)
                ' The stored flag is replaced by whatever ValidarEstado returns, rather than being
                ' set directly to accounted.
                dr("Contabilizado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, dataVal, services)
                If data.TipoApunte = enumDiarioTipoApunte.Stock OrElse data.TipoApunte = enumDiarioTipoApunte.Construccion Then
                    Dim DatosOFCtrlEst As New DataActualizarOFControlEstructura(data.IDEjercicio, dr("IDLineaMovimiento"))
                    ProcessServer.ExecuteTask(Of DataActualizarOFControlEstructura)(AddressOf ActualizarOFControlEstructura, DatosOFCtrlEst, services)
                End If
            Next
            ' All rows changed in the loop are saved in one SetData call.
            AdminData.SetData(dtDatosReales)
        End If
    End Sub

    <Task()> Public Shared Sub ActualizarOFControlEstructura(ByVal data As DataActualizarOFControlEstructura, ByVal services As ServiceProvider)
        Dim lstProduccion As Dictionary(Of Integer, DataProduccionCantidad) = services.GetService(Of Dictionary(Of Integer, DataProduccionCantidad))()

        Dim f As New Filter
        f.Add(New NumberFilterItem("IDLineaMovimiento", data.IDLineaMovimiento))
        Dim dt As DataTable = AdminData.GetData("tbOFControlEstructura", f)
        dt.TableName = "OFControlEstructura"
        If dt.Rows.Count > 0 Then
            Dim EjercicioCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
            Dim EjercicioContInfo As EjercicioContableInfo = EjercicioCache.GetEntity(data.IDEjercicio)
            For Each dr As DataRow In dt.Rows
                ' A structure row that has no entry in the dictionary adds zero. Nz turns a null
                ' counter into 0 first, so a null QContabilizadaNIIF with a dictionary value of 3
                ' becomes 3.
                Dim QCantidadProduc As New DataProduccionCantidad(0, 0)
                If lstProduccion.ContainsKey(dr("IDOFControlEstructura")) Then
                    QCantidadProduc = lstProduccion.Item(dr("IDOFControlEstructura"))
                End If
                ' The exercise's tributary flag decides which counter grows, and only one of the
                ' two is touched.
                If EjercicioContInfo.EjercicioTributario Then
                    dr("QContabilizadaTrib") = Nz(dr("QContabilizadaTrib"), 0) + QCantidadProduc.QContabilizadaTrib
                Else
                    dr("QContabilizadaNIIF") = Nz(dr("QContabilizadaNIIF"), 0) + QCantidadProduc.QContabilizadaNIIF
                End If
            Next
            AdminData.SetData(dt)
        End If
    End Sub

    <Serializable()> _
    Public Class DataActualizarOFControlEstructura
        Public IDLineaMovimiento As Integer
        Public IDEjercicio As String

        Public Sub New(ByVal IDEjercicio As String, ByVal IDLineaMovimiento As Integer)
            Me.IDEjercicio = IDEjercicio
            Me.IDLineaMovimiento = IDLineaMovimiento
        End Sub
    End Class
End Class

''' <summary>
''' IDEjercicio stays Nothing unless the caller assigns it after construction.
''' </summary>
<Serializable()> _
Public Class DataActualizarLineasMovimiento
    Public IDLineaMovimiento As Integer
    Public TipoApunte As enumDiarioTipoApunte
    Public IDEjercicio As String

    Public Sub New(ByVal IDLineaMovimiento As Integer, ByVal TipoApunte As enumDiarioTipoApunte)
        Me.IDLineaMovimiento = IDLineaMovimiento
        Me.TipoApunte = TipoApunte
    End Sub
End Class
