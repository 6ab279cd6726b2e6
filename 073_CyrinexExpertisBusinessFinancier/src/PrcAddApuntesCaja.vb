Option Compare Text
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class PrcAddApuntesCaja
    Inherits Process(Of DataPrcAddApuntes, DataResultadoAddApuntes)

    ''' <summary>
    ''' The transaction must be opened before PrcAddApuntes writes anything, because the follow-up
    ''' task commits it.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcAddApuntes)(AddressOf PrepararInformacionProceso)
        AddProcess(Of PrcAddApuntes)()
        AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
        AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
    End Sub

    <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntes, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
    End Sub

    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
        Dim resultado As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
        If Not resultado.Estados Is Nothing Then
            For Each dataEstado As DataAsientoEstado In resultado.Estados.Items.Values
                If dataEstado.Estado = EstadoProcesoContabilizacion.TodoOK Then
                    Dim f As Filter = New Filter
                    f.Add(New StringFilterItem("IDEjercicio", dataEstado.IDEjercicio))
                    f.Add(New NumberFilterItem("NAsiento", dataEstado.NAsiento))
                    ' The filter is composed in ADO syntax so DataTable.Select can match the
                    ' apuntes of this entry by IDEjercicio plus NAsiento.
                    Dim filtro As String = f.Compose(New AdoFilterComposer)
                    Dim ccRows() As DataRow = data.Asientos.Apuntes.Select(filtro)
                    If ccRows.Length > 0 Then
                        ' The array starts empty and grows by one for each apunte with a non-empty
                        ' IDDocumento. For example, three matched apuntes, two of them with a
                        ' document, give an array of two IDs.
                        Dim dr(-1) As Integer
                        For Each r As DataRow In ccRows
                            If Length(r("IDDocumento")) > 0 Then
                                ReDim Preserve dr(dr.Length)
                                dr(dr.Length - 1) = CType(r("IDDocumento"), Integer)
                            End If
                        Next
                        ' Exercise and entry number are taken from the first matched row; the
                        ' filter guarantees all matched rows share them.
                        Dim fActCCaja As New DataActualizarDiarioCaja(dr, CStr(ccRows(0)("IDEjercicio")), CInt(ccRows(0)("NAsiento")))
                        ProcessServer.ExecuteTask(Of DataActualizarDiarioCaja)(AddressOf ActualizarDiarioCaja, fActCCaja, services)

                        Dim fElmCCaja As New ProcesoAddApuntes.DataEliminarAsientosGenerados(CStr(ccRows(0)("IDEjercicio")), dataEstado.NAsiento, resultado.Asientos)
                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, fElmCCaja, services)
                        ' The commit runs inside the loop, once for each successful entry that has
                        ' apuntes.
                        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Carries the cash-journal IDs to mark and the entry (exercise plus number) they were posted
    ''' into; the ID array may be empty.
    ''' </summary>
    <Serializable()> Public Class DataActualizarDiarioCaja
        Public IDDiarioCaja() As Integer
        Public IDEjercicio As String
        Public NAsiento As Integer

        Public Sub New(ByVal IDDiarioCaja() As Integer, ByVal IDEjercicio As String, ByVal NAsiento As Integer)
            Me.IDDiarioCaja = IDDiarioCaja
            Me.IDEjercicio = IDEjercicio
            Me.NAsiento = NAsiento
        End Sub
    End Class

    ''' <summary>
    ''' Loads the listed DiarioCaja rows, updates those not yet posted, and saves the whole table in
    ''' one update package.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarDiarioCaja(ByVal data As DataActualizarDiarioCaja, ByVal services As ServiceProvider)
        ' The integer IDs are copied into an Object array to build the numeric in-list filter.
        Dim idDC(data.IDDiarioCaja.Length - 1) As Object
        data.IDDiarioCaja.CopyTo(idDC, 0)
        Dim p As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim eicache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        Dim fActRegCaja As New Filter
        fActRegCaja.Add(New InListFilterItem("IDDiarioCaja", idDC, FilterType.Numeric))
        Dim de As New DiarioCaja
        Dim dtActRegCaja As DataTable = de.Filter(fActRegCaja, Nothing, Nothing)
        For Each drActRegCaja As DataRow In dtActRegCaja.Rows
            ' Rows already marked Contabilizado are skipped, so a repeated call does not overwrite
            ' their exercise or entry number.
            If drActRegCaja("Contabilizado") <> enumContabilizado.Contabilizado Then
                Dim dataEstado As New Comunes.DataValidarEstado(CInt(drActRegCaja("IDDiarioCaja")), enumDiarioTipoApunte.ApunteCaja)
                drActRegCaja("Contabilizado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, dataEstado, services)
                ' With multiple accounting, a non-tax exercise is stored as given. A tax exercise
                ' is replaced by the first exercise that names it in IDEjercicioTributario. If
                ' none exists, the row keeps its previous IDEjercicio.
                If p.ContabilidadMultiple Then
                    Dim de1 As EjercicioContableInfo = eicache.GetEntity(New Object() {data.IDEjercicio})
                    If de1.EjercicioTributario = False Then
                        drActRegCaja("IDEjercicio") = data.IDEjercicio
                    Else
                        If de1.EjercicioTributario Then
                            Dim dtMax1 As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", data.IDEjercicio), Nothing, "TOP 1 IDEjercicio")
                            If (dtMax1.Rows.Count > 0) AndAlso (Length(dtMax1.Rows(0)("IDEjercicio")) > 0) Then
                                drActRegCaja("IDEjercicio") = dtMax1.Rows(0)("IDEjercicio")
                            End If
                        End If
                    End If
                Else
                    drActRegCaja("IDEjercicio") = data.IDEjercicio
                End If
                drActRegCaja("NAsiento") = data.NAsiento
            End If
        Next
        ' All loaded rows go into the package, including the skipped ones, which are unchanged.
        BusinessHelper.UpdatePackage(New UpdatePackage(dtActRegCaja))
    End Sub
End Class
