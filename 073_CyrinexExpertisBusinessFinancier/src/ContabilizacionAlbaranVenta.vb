' Reverses the accounting of sales delivery note lines and handles the lines that posting has
' accounted. Descontabilizar wraps DescontabilizarLineasAlbaran in a transaction. That function
' rejects rows from a closed period or year, deletes the journal lines of each distinct year,
' entry and line group, and recomputes each line's Contabilizado state through
' Comunes.ValidarEstado. PrcAddApuntesAlbaranVenta chains four steps (preparation, the posting
' subprocess, follow-up of processed entries and result extraction), sharing the input and one
' result object through the ServiceProvider. Option Compare Text makes string comparisons here
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Comunes
Imports Cyrinex.Expertis.Engine

Public Class ContabilizacionAlbaranVenta


    ''' <summary>
    ''' The transaction spans the whole reversal, so journal deletions and line updates are
    ''' committed together. The Integer returned by the inner task is discarded.
    ''' </summary>
    <Task()> Public Shared Sub Descontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)

        AdminData.BeginTx()

        'proceso descontabilizar
        Dim dataDescAlbaran As New DataDescontabilizarLineasAlbaran(data.ElementosDescontabilizar, False, enumContabilizado.Contabilizado)
        ProcessServer.ExecuteTask(Of DataDescontabilizarLineasAlbaran, Integer)(AddressOf DescontabilizarLineasAlbaran, dataDescAlbaran, services)

        AdminData.CommitTx(True)
    End Sub
    ''' <summary>
    ''' With a null or empty table the If body is skipped and the function returns 0, the Integer
    ''' default. Otherwise it returns estado.
    ''' </summary>
    <Task()> Public Shared Function DescontabilizarLineasAlbaran(ByVal data As DataDescontabilizarLineasAlbaran, ByVal services As ServiceProvider) As Integer
        If Not data.ElementosDescontabilizar Is Nothing AndAlso data.ElementosDescontabilizar.Rows.Count > 0 Then
            Dim ParamCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
            Dim cacheEjc As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()


            'Buscamos los elementos que pertenezcan a un Período o Ejercicio cerrado
            Dim rows = (From row In data.ElementosDescontabilizar _
                            Where Not row.IsNull("MesCierre") OrElse row("EjercicioCerrado") <> 0).ToList()

            If rows.Count > 0 Then
                ' A closed period is a non-null MesCierre or a nonzero EjercicioCerrado. The
                ' error is raised in every mode.
                ApplicationService.GenerateError("Existen Albaranes contabilizados en un Período y/o Ejercicio cerrado. No se pueden descontabilizar.")

            End If

            'marcamos con estado pendiente contabilizar las albaran venta linea
            Dim estado As Integer = CInt(data.Contabilizado)
            Dim oLineasAV As New AlbaranVentaLinea
            ' Only pending-invoice rows are processed. Sorting by the same three columns the loop
            ' compares puts rows with an identical key next to each other. For example, keys
            ' (E1,5,10), (E1,5,10), (E1,5,11) trigger two deletions, not three.
            Dim dvMaster As New DataView(data.ElementosDescontabilizar, "EstadoFactura = " & enumEstadoFactura.Efa_Pendiente, "IDEjercicio,NAsiento,IDLineaAlbaran", DataViewRowState.CurrentRows)
            ' These hold the key of the last processed group. They start empty or zero, so the
            ' first row normally differs and is processed.
            Dim numAsiento As Integer
            Dim ejercicio As String
            Dim idLineaAlbaran As Integer
            For Each rw As DataRowView In dvMaster
                ' A group is handled only when any part of the key changes from the previous row.
                ' The Object cells are converted implicitly for the comparison.
                If (ejercicio <> rw.Row("IDEjercicio") OrElse numAsiento <> rw.Row("NAsiento")) _
                    OrElse idLineaAlbaran <> rw.Row("IDLineaAlbaran") Then
                    'Eliminamos los apuntes
                    Dim ejInfo As EjercicioContableInfo = cacheEjc.GetEntity(rw.Row("IDEjercicio"))

                    ' The ledger lines removed are those of this entry number whose IDDocumento is
                    ' the delivery note line, within the row's fiscal year.
                    Dim filter As New Filter
                    filter.Add(New NumberFilterItem("IDDocumento", rw.Row("IDLineaAlbaran")))
                    filter.Add(New NumberFilterItem("NAsiento", rw.Row("NAsiento")))
                    Dim dataDel As New DiarioContable.DataDeleteWhereFilter(rw.Row("IDEjercicio"), filter)

                    ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean) _
                        (AddressOf DiarioContable.DeleteWhereFilter, dataDel, services)

                    ' In this branch the line is reloaded by key. Its Contabilizado is set to the
                    ' state ValidarEstado computes in reversal mode, and the line is saved
                    ' immediately.
                    If Not data.DescontaCorreccionesProcesoStocks Then
                        Dim dtLineaAV As DataTable = oLineasAV.SelOnPrimaryKey(rw.Row("IDLineaAlbaran"))
                        ' A line id with no stored row is skipped without error.
                        If dtLineaAV.Rows.Count > 0 Then
                            Dim dataVal As New DataValidarEstado(rw.Row("IDLineaAlbaran"), enumDiarioTipoApunte.Albaran_de_Venta)
                            dataVal.Descontabilizar = True
                            dtLineaAV.Rows(0).Item("Contabilizado") = ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, dataVal, services)
                            AdminData.SetData(dtLineaAV)
                        End If
                    Else
                        ' In this branch no line row is written. The computed state overwrites
                        ' estado, so the function returns the state of the last group handled.
                        Dim dataVal As New DataValidarEstado(rw.Row("IDLineaAlbaran"), enumDiarioTipoApunte.Albaran_de_Venta)
                        dataVal.Descontabilizar = True
                        estado = ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, dataVal, services)
                    End If

                    ' The key is remembered only after the group is handled, so repeated rows of
                    ' the same group are skipped.
                    ejercicio = rw.Row("IDEjercicio")
                    numAsiento = rw.Row("NAsiento")
                    idLineaAlbaran = rw.Row("IDLineaAlbaran")
                End If
            Next

            ' Unless the else branch above ran, this is the value passed in data.Contabilizado.
            Return estado
        End If
    End Function
End Class

<Serializable()> _
Public Class DataPrcContabilizacionAV
    Inherits DataPrcContabilizacion
    Public AsientoMultipleObligatorio As Boolean
    ''' <summary>
    ''' Defaults to an empty array. Both constructors replace it with the caller's array reference.
    ''' </summary>
    Public IDLineaAlbaran() As Integer = New Integer() {}

    ''' <summary>
    ''' Without an explicit MyBase.New call, the base class's parameterless constructor runs.
    ''' </summary>
    Public Sub New(ByVal IDLineaAlbaran() As Integer)
        Me.IDLineaAlbaran = IDLineaAlbaran
    End Sub
    ''' <summary>
    ''' The base class is built from the simulation info, and its line ids are carried over.
    ''' </summary>
    Public Sub New(ByVal data As DataSimulacionContableInfoAV)
        MyBase.New(data)
        IDLineaAlbaran = data.IDLineaAlbaran
    End Sub
End Class

<Serializable()> _
Public Class DataSimulacionContableInfoAV
    Inherits DataSimulacionContableInfo
    Public IDLineaAlbaran() As Integer = New Integer() {}
    Public Sub New(ByVal TipoContabilizacion As enumTipoContabilizacion, ByVal IDLineaAlbaran() As Integer)
        MyBase.New(TipoContabilizacion)
        Me.IDLineaAlbaran = IDLineaAlbaran
    End Sub
End Class

Public Class PrcAddApuntesAlbaranVenta
    Inherits Engine.BE.BusinessProcesses.Process(Of DataPrcAddApuntesAlbaran, DataResultadoAddApuntes)
    ''' <summary>
    ''' Order matters. The first task registers the services and opens the transaction that the
    ''' third task reads and may commit. The last task builds the output from the registered result.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        'Cargar informacion proceso
        Me.AddTask(Of DataPrcAddApuntesAlbaran)(AddressOf PrepararInformacionProceso)
        'Contabilizar
        Me.AddProcess(Of PrcAddApuntesAlbaran)()
        'Tratamos los elementos contabilizados correctamente
        Me.AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
        'Sacamos el resultado
        Me.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
    End Sub


    ''' <summary>
    ''' The input and a fresh result object are registered by type so later tasks in the same run
    ''' can fetch them with GetService.
    ''' </summary>
    <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntesAlbaran, ByVal services As ServiceProvider)
        services.RegisterService(data, GetType(DataPrcAddApuntesAlbaran))
        Dim resultadoProceso As New DataResultadoAddApuntes
        services.RegisterService(resultadoProceso, GetType(DataResultadoAddApuntes))

        AdminData.BeginTx()
    End Sub
    ''' <summary>
    ''' For each entry whose state is -1, the entry's ledger lines are looked up in
    ''' data.Asientos.Apuntes and each referenced line is marked. The generated entry is then
    ''' removed from the shared result's Asientos. Entries with any other state are left untouched.
    ''' </summary>
    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
        Dim datares As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
        If Not datares.Estados Is Nothing Then
            Dim proceso As DataPrcAddApuntesAlbaran = services.GetService(Of DataPrcAddApuntesAlbaran)()

            For Each item As DataAsientoEstado In datares.Estados.Items.Values
                If item.Estado = -1 Then
                    Dim fil As New Filter
                    fil.Add(New StringFilterItem("IDEjercicio", item.IDEjercicio))
                    fil.Add(New NumberFilterItem("NAsiento", item.NAsiento))

                    'Buscamos los apuntes del asiento
                    Dim [select] As String = fil.Compose(New AdoFilterComposer())

                    ' If no ledger line matches, nothing is updated, removed or committed for that
                    ' entry.
                    Dim row As DataRow() = data.Asientos.Apuntes.Select([select])
                    If row.Length > 0 Then
                        ' The document of each ledger line is taken as a delivery note line of
                        ' the entry.
                        For Each apunte As DataRow In row
                            Dim idDocumento As Integer = apunte.Item("IDDocumento")
                            'LineaAlbaranVenta contabilizada podemos pasarla a contabilizada = 1
                            Dim dataLinea As New DataActualizarLineasAlbaran(idDocumento, item.IDEjercicio)
                            ProcessServer.ExecuteTask(Of DataActualizarLineasAlbaran)(AddressOf ActualizarLineasAlbaranContabilizadas, dataLinea, services)
                        Next

                        ' The year is taken from the first matching ledger line. All matches share
                        ' it because the filter includes IDEjercicio.
                        Dim d As New ProcesoAddApuntes.DataEliminarAsientosGenerados(row(0).Item("IDEjercicio"), item.NAsiento, datares.Asientos)
                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados) _
                        (AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, d, services)

                        'Si el asiento multiple no es obligatorio, confirmamos la transaccion
                        If Not proceso.AsientoMultipleObligatorio Then
                            AdminData.CommitTx(True)
                        End If
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Only lines whose Contabilizado is not already Contabilizado are loaded, so lines already
    ''' posted are not rewritten. Each loaded line gets the state ValidarEstado computes
    ''' (Descontabilizar left at its default), and all are saved in one SetData call.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarLineasAlbaranContabilizadas(ByVal data As DataActualizarLineasAlbaran, ByVal services As ServiceProvider)
        Dim cacheEjc As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

        Dim ejInfo As EjercicioContableInfo = cacheEjc.GetEntity(data.IDEjercicio)

        Dim fil As New Filter
        fil.Add(New NumberFilterItem("IDLineaAlbaran", data.IDLineaAlbaran))
        fil.Add(New NumberFilterItem("Contabilizado", FilterOperator.NotEqual, CInt(enumContabilizado.Contabilizado)))

        Dim dtLineaAV As DataTable = New AlbaranVentaLinea().Filter(fil, Nothing, Nothing)
        If dtLineaAV.Rows.Count > 0 Then
            'marcamos las lineas como contabilizadas
            For Each rowAV As DataRow In dtLineaAV.Rows
                Dim dataVal As New DataValidarEstado(rowAV("IDLineaAlbaran"), enumDiarioTipoApunte.Albaran_de_Venta)
                rowAV("Contabilizado") = ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, dataVal, services)
            Next
            AdminData.SetData(dtLineaAV)
        End If
    End Sub
End Class

<Serializable()> _
Public Class DataActualizarLineasAlbaran
    Public IDLineaAlbaran As Integer
    Public IDEjercicio As String
    Public Sub New(ByVal IDLineaAlbaran As Integer, ByVal IDEjercicio As String)
        Me.IDLineaAlbaran = IDLineaAlbaran
        Me.IDEjercicio = IDEjercicio
    End Sub
End Class


''' <summary>
''' With the two-argument constructor, Descontabilizando stays False, the Boolean default.
''' </summary>
Public Class DataValidarEstadoLineaAlbaran
    Public EjInfo As EjercicioContableInfo
    Public LineaAlbaran As DataRow
    Public Descontabilizando As Boolean
    Public Sub New(ByVal EjInfo As EjercicioContableInfo, ByVal LineaAlbaran As DataRow)
        Me.EjInfo = EjInfo
        Me.LineaAlbaran = LineaAlbaran
    End Sub
    Public Sub New(ByVal EjInfo As EjercicioContableInfo, ByVal LineaAlbaran As DataRow, ByVal Descontabilizando As Boolean)
        Me.EjInfo = EjInfo
        Me.LineaAlbaran = LineaAlbaran
        Me.Descontabilizando = Descontabilizando
    End Sub
End Class
