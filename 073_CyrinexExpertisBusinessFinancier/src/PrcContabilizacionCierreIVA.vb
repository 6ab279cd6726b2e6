' Builds the accounting entry headers for a CierreIVA posting and runs them through a task
' pipeline. Caller input in DataSimulacionContableInfoCierreIVA is copied into
' DataPrcContabilizacionCierreIVA, which PrcContabilizacionCierreIVA passes in order through
' initial data, header creation, validation, a per-header sub-process and result collection.
' PrcAddApuntesCierreIVA opens a transaction, runs PrcAddApuntes, and then, for each entry whose
' state is -1, deletes the generated entries and commits.
Imports Cyrinex.Expertis.Business.BusinessEnum
<Serializable()> _
Public Class DataSimulacionContableInfoCierreIVA
    Inherits DataSimulacionContableInfo

    Public AñoDeclaracion As Integer
    Public NumeroDeclaracion As Integer
    Public Compensar As Boolean
    Public ImporteCompensar As Double
    Public IDEjercicioTributario As String
    Public ImporteCompensarTributario As Double

    Public Sub New()
        ' Fixes the posting type to CierreIVA, so callers cannot pick another type through this
        ' class.
        MyBase.New(BusinessEnum.enumTipoContabilizacion.CierreIVA)
    End Sub

End Class

<Serializable()> _
Public Class DataPrcContabilizacionCierreIVA
    Inherits DataPrcContabilizacion

    Public AñoDeclaracion As Integer
    Public NumeroDeclaracion As Integer
    Public Compensar As Boolean
    Public ImporteCompensar As Double
    Public ImporteCompensarTributario As Double

    ''' <summary>
    ''' Copies each declaration and offset field one by one, so a field added to the input class
    ''' must also be copied here.
    ''' </summary>
    Public Sub New(ByVal data As DataSimulacionContableInfoCierreIVA)
        MyBase.New(data)
        Me.AñoDeclaracion = data.AñoDeclaracion
        Me.NumeroDeclaracion = data.NumeroDeclaracion
        Me.Compensar = data.Compensar
        Me.ImporteCompensar = data.ImporteCompensar
        Me.IDEjercicioTributario = data.IDEjercicioTributario
        Me.ImporteCompensarTributario = data.ImporteCompensarTributario
    End Sub
End Class

Public Class PrcContabilizacionCierreIVA
    Inherits Engine.BE.BusinessProcesses.Process(Of DataPrcContabilizacionCierreIVA, ResultContabilizacion)

    ''' <summary>
    ''' Task order matters: each typed task takes the previous task's output, so the header array
    ''' from CrearAsientoCab is what validation and the for-each step receive.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        MyBase.AddTask(Of DataPrcContabilizacionCierreIVA)(AddressOf ProcesoContabilizacion.DatosIniciales)
        MyBase.AddTask(Of DataPrcContabilizacionCierreIVA, AsientoCab())(AddressOf CrearAsientoCab)
        MyBase.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)
        MyBase.AddForEachTask(Of PrcCrearAsientoCierreIVA)()
        MyBase.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub

    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Function CrearAsientoCab(ByVal data As DataPrcContabilizacionCierreIVA, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider) As AsientoCab()
        Dim lst As AsientoCab() = New AsientoCab() {}
        Dim oAsc As AsientoCabCierreIVA
        oAsc = New AsientoCabCierreIVA(data.IDEjercicio, data.FechaApunte, BusinessEnum.enumDiarioTipoApunte.Apunte, data.AñoDeclaracion, data.NumeroDeclaracion)
        oAsc.Compensar = data.Compensar
        oAsc.ImporteCompensar = data.ImporteCompensar
        ' Grows the array by one, keeping its contents: an empty array (length 0) is redimensioned
        ' to upper bound 0, giving length 1, so the new header goes at index 0.
        ReDim Preserve lst(lst.Length)
        lst(lst.Length - 1) = oAsc

        ' The second header is added only when Engine.Global.Length reports a non-zero length;
        ' otherwise the array keeps a single element.
        If Engine.Global.Length(data.IDEjercicioTributario) > 0 Then
            Dim oAscTrib As AsientoCabCierreIVA
            oAscTrib = New AsientoCabCierreIVA(data.IDEjercicioTributario, data.FechaApunte, BusinessEnum.enumDiarioTipoApunte.Apunte, data.AñoDeclaracion, data.NumeroDeclaracion)
            oAscTrib.Compensar = data.Compensar
            ' The tax-year header uses its own offset amount, ImporteCompensarTributario, not
            ' ImporteCompensar.
            oAscTrib.ImporteCompensar = data.ImporteCompensarTributario
            ReDim Preserve lst(lst.Length)
            lst(lst.Length - 1) = oAscTrib
        End If

        Return lst
    End Function

End Class

Public Class PrcAddApuntesCierreIVA
    Inherits Engine.BE.BusinessProcesses.Process(Of DataPrcAddApuntes, DataResultadoAddApuntes)

    Public Overrides Sub RegisterTasks()
        ' The transaction opens before entries are added, so the later deletion and commit run
        ' inside it.
        MyBase.AddTask(Of DataPrcAddApuntes)(AddressOf Business.General.Comunes.BeginTransaction)
        MyBase.AddProcess(Of PrcAddApuntes)()

        MyBase.AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
        MyBase.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
    End Sub

    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' Entry states come from the shared service instance, not from the task argument, whose
        ' Asientos.Apuntes table is only used for the lookup below.
        Dim dataAddApuntes As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
        If Not dataAddApuntes.Estados Is Nothing Then
            For Each objAsientoEstadoItem As DataAsientoEstado In dataAddApuntes.Estados.Items().Values
                If objAsientoEstadoItem.Estado = -1 Then
                    Dim filAsientoEstado As Engine.Filter
                    filAsientoEstado = New Engine.Filter
                    filAsientoEstado.Add(New Engine.StringFilterItem("IDEjercicio", objAsientoEstadoItem.IDEjercicio))
                    filAsientoEstado.Add(New Engine.NumberFilterItem("NAsiento", objAsientoEstadoItem.NAsiento))
                    Dim strfilAsientoEstado As String
                    ' The year and entry number are combined into an ADO filter string so that
                    ' DataTable.Select can find the matching entry rows.
                    strfilAsientoEstado = filAsientoEstado.Compose(New Engine.AdoFilterComposer)
                    Dim rowAsiento As DataRow()
                    rowAsiento = data.Asientos.Apuntes.Select(strfilAsientoEstado)
                    ' Nothing is deleted or committed when no row in Apuntes matches the state's
                    ' year and entry number.
                    If rowAsiento.Length > 0 Then
                        Dim objDataEliminarAsientosGenerados As Business.Financiero.ProcesoAddApuntes.DataEliminarAsientosGenerados = New Business.Financiero.ProcesoAddApuntes.DataEliminarAsientosGenerados(CStr(rowAsiento(0)("IDEjercicio")), objAsientoEstadoItem.NAsiento, dataAddApuntes.Asientos)
                        Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of Business.Financiero.ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf Business.Financiero.ProcesoAddApuntes.EliminarAsientosGenerados, objDataEliminarAsientosGenerados, services)
                        ' The commit runs inside the loop, once for each matching entry, straight
                        ' after its deletion.
                        Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of Boolean)(AddressOf Business.General.Comunes.CommitTransaction, True, services)
                    End If
                End If
            Next
        End If
    End Sub
End Class
