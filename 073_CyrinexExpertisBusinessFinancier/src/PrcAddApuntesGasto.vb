' Posts expense journal entries and marks the posted expense lines. The registered tasks run in
' order. First they register the requested payment situation and open a transaction, then they run
' the generic PrcAddApuntes. For each entry reported as Modificada, they update the expense lines
' named in its apuntes, drop those apuntes from the result and call CommitTransaction. Finally
' they build the returned DataResultadoAddApuntes. With multiple accounting,
' ContabilizacionesDobles records the lines posted in this run, so a later pass for another
' exercise does not reject them.
Option Compare Text
#If Not PocketPC Then
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Comunes

Public Class PrcAddApuntesGasto
    Inherits Expertis.Engine.BE.BusinessProcesses.Process(Of DataPrcAddApuntesSituacion, DataResultadoAddApuntes)

    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcAddApuntesSituacion)(AddressOf PrepararInformacionProceso)
        AddProcess(Of PrcAddApuntes)()
        AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
        AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
    End Sub

    <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntesSituacion, ByVal services As ServiceProvider)
        Dim nSituacion As Integer = CInt(Nz(data.NuevaSituacion, -1))
        services.RegisterService(New ProcessInfoContabilizacion(nSituacion))
        ' Iniciamos una transacción para que el proceso siguiente no aborte la transacción principal.
        ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
    End Sub

    ''' <summary>
    ''' Estados and the Asientos handed to the deletion come from the registered
    ''' DataResultadoAddApuntes, while the apuntes searched come from the data argument. Each
    ''' Modificada entry with matching apuntes is finished on its own.
    ''' </summary>
    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
        Dim oResultado As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
        If Not oResultado.Estados Is Nothing Then
            For Each eApunte As DataAsientoEstado In oResultado.Estados.Items.Values
                If eApunte.Estado = Estado.Modificada Then
                    Dim filtroApuntesGenerados As New Filter
                    filtroApuntesGenerados.Add(New StringFilterItem("IDEjercicio", eApunte.IDEjercicio))
                    filtroApuntesGenerados.Add(New NumberFilterItem("NAsiento", eApunte.NAsiento))
                    ' Builds an ADO select expression on exercise and entry number, for example
                    ' IDEjercicio = 'E1' AND NAsiento = 12, to pick out that entry's apuntes.
                    Dim strSel As String = filtroApuntesGenerados.Compose(New AdoFilterComposer)
                    Dim apuntesGenerados As DataRow() = data.Asientos.Apuntes.Select(strSel)

                    If apuntesGenerados.Length > 0 Then
                        Dim lIDGastos(-1) As Integer
                        Dim drApunte As DataRow
                        For Each drApunte In apuntesGenerados
                            ' Apuntes with an empty IDDocumento are skipped. Several apuntes
                            ' naming the same line put it in the list more than once, which the IN
                            ' filter tolerates.
                            If Length(drApunte!IDDocumento) > 0 Then
                                ReDim Preserve lIDGastos(lIDGastos.Length)
                                lIDGastos(lIDGastos.Length - 1) = CInt(drApunte!IDDocumento)
                            End If
                        Next

                        Dim data1 As New DataActualizarGastosObra(lIDGastos, eApunte.IDEjercicio)
                        ProcessServer.ExecuteTask(Of DataActualizarGastosObra)(AddressOf ActualizarGastosObra, data1, services)

                        Dim dataEliminarAp As New ProcesoAddApuntes.DataEliminarAsientosGenerados(CStr(apuntesGenerados(0)!IDEjercicio), eApunte.NAsiento, oResultado.Asientos)
                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, dataEliminarAp, services)

                        ProcessServer.ExecuteTask(Of Boolean)(AddressOf CommitTransaction, True, services)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Loads the listed lines. Each line not yet posted gets the state from ValidarEstado, an
    ''' exercise, today's date and the requested Pagado. A line already posted raises an error
    ''' unless multiple accounting is on and this run recorded it. All changes are saved in one
    ''' update at the end, so an error leaves the table unsaved.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarGastosObra(ByVal data As DataActualizarGastosObra, ByVal services As ServiceProvider)

        ' InListFilterItem takes Object(), so the Integer IDs are copied across, and the filter is
        ' typed Numeric.
        Dim lIDGastos(data.IDLineaGastos.Length - 1) As Object
        data.IDLineaGastos.CopyTo(lIDGastos, 0)

        Dim oCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        Dim oProcessInfo As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()
        Dim oCAD As ContabilizacionesDobles = services.GetService(Of ContabilizacionesDobles)()
        Dim oParametrosContabilizacion As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

        Dim oFilt As New Filter
        oFilt.Add(New InListFilterItem("IDLineaGastoControl", lIDGastos, FilterType.Numeric))

        Dim ejercicio As EjercicioContableInfo = oCache.GetEntity(data.IDEjercicio)
        Dim oBO As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraGastoControl")
        Dim dt As DataTable = oBO.Filter(oFilt)
        For Each dr As DataRow In dt.Rows
            If dr!Contabilizado <> enumContabilizado.Si Then
                Dim oDataValidar As New DataValidarEstado(CInt(dr.Item("IDLineaGastoControl")), enumDiarioTipoApunte.Gasto)
                dr!Contabilizado = ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf ValidarEstado, oDataValidar, services)
                If oParametrosContabilizacion.ContabilidadMultiple Then
                    If dr!Contabilizado = enumContabilizado.Si Then
                        ' Recording the line lets a later pass for another exercise in the same
                        ' run accept it as already posted instead of raising the error below.
                        oCAD.AddElement(dr!IDLineaGastoControl, enumDiarioTipoApunte.Gasto)
                    End If
                    If Not ejercicio.EjercicioTributario Then
                        dr!IDEjercicio = data.IDEjercicio
                    ElseIf ejercicio.EjercicioTributario Then
                        Dim dtEjercicios As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", data.IDEjercicio), , "TOP 1 IDEjercicio")
                        If dtEjercicios.Rows.Count > 0 AndAlso Length(dtEjercicios.Rows(0).Item("IDEjercicio")) > 0 Then
                            dr!IDEjercicio = dtEjercicios.Rows(0).Item("IDEjercicio")
                        End If
                    End If
                Else
                    dr!IDEjercicio = data.IDEjercicio
                End If
                dr!FechaContabilizacion = Today
                If oProcessInfo.NuevaSituacion >= 0 Then
                    dr!Pagado = oProcessInfo.NuevaSituacion
                End If
            Else
                ' The parentheses make the test (multiple AndAlso recorded) = False, so the error
                ' fires whenever multiple accounting is off or the line was not recorded in this
                ' run.
                If (oParametrosContabilizacion.ContabilidadMultiple AndAlso oCAD.ExistElement(dr("IDLineaGastoControl"), enumDiarioTipoApunte.Gasto)) = False Then
                    ApplicationService.GenerateError("Los gastos ya están contabilizados.")
                End If
            End If
        Next
        BusinessHelper.UpdatePackage(New UpdatePackage(dt))
    End Sub

    ''' <summary>
    ''' Carries one entry's expense line IDs and the exercise they were posted in to
    ''' ActualizarGastosObra.
    ''' </summary>
    <Serializable()> _
    Public Class DataActualizarGastosObra
        Public IDLineaGastos() As Integer
        Public IDEjercicio As String

        Public Sub New(ByVal IDLineaGastos() As Integer, ByVal IDEjercicio As String)
            Me.IDLineaGastos = IDLineaGastos
            Me.IDEjercicio = IDEjercicio
        End Sub
    End Class

End Class
#End If
