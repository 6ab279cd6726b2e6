' Maintains tbObraTrabajoTipoFacturacion rows, each keyed by IDTipoVencimiento and tied to an
' IDTrabajo, and recalculates ImporteA, the amount per effect, whenever NumEfectos or
' CriterioGeneracion changes. A CriterioGeneracion change first settles the pending amount into
' ImporteTrabajoA, and for post-closing generation also into the context's ImpTrabajoA. It then
' runs the same CambioEfectos path that NumEfectos uses. That path either divides ImpTrabajoA
' evenly, for periodificable rows, or divides only what the work item's other rows leave
' uncovered. A separate task writes one PorcIncrDecrPerido onto a list of rows.
Option Compare Text
Option Explicit On
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL

Imports Cyrinex.Expertis.Business.General

Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class ObraTrabajoTipoFacturacion
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbObraTrabajoTipoFacturacion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " --- AddNew --- "
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)

    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub

    ''' <summary>
    ''' Registered for both AddNew and Update. The key is filled only for rows still in Added state
    ''' that have no IDTipoVencimiento, so a key already assigned is never overwritten.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDTipoVencimiento")) = 0 Then
                data("IDTipoVencimiento") = AdminData.GetAutoNumeric()
            End If
        End If
    End Sub
#End Region

#Region " --- Update --- "
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub
#End Region

    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim Brl As New BusinessRules

        Brl.Add("NumEfectos", AddressOf CambioEfectos)
        Brl.Add("CriterioGeneracion", AddressOf CambioCriterioGeneracion)
        Return Brl

    End Function

    <Task()> Public Shared Sub CambioEfectos(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If CBool(data.Current("Periodificable")) Then
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioEfectosConPeriodificacion, data, services)
        Else
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioEfectosSinPeriodificacion, data, services)
        End If
    End Sub

    ''' <summary>
    ''' Caso en que el vencimiento esté mercado como periodificable
    ''' IImportePeriodo = ImpTrabajoA / NumEfectos 
    ''' </summary>
    <Task()> Public Shared Sub CambioEfectosConPeriodificacion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim oInfoMoneda As MonedaInfo = services.GetService(Of MonedaCache).MonedaA

        ''validar que el total de vencimentos NumEfectos no sea menor a 1
        data.Current.Item(data.ColumnName) = data.Value
        ' The changed value is copied into the row just before, so the count read here is the new
        ' one. Only a null or zero count becomes 1. Example: ImpTrabajoA 1000 and NumEfectos 3,
        ' with 2 decimals for currency A, give ImporteA 333.33.
        If Nz(data.Current.Item("NumEfectos"), 0) = 0 Then data.Current.Item("NumEfectos") = 1

        'El importe Pendiente del periodo (ImporteA)
        data.Current("ImporteA") = xRound(CDbl(data.Context("ImpTrabajoA") / data.Current.Item("NumEfectos")), oInfoMoneda.NDecimalesImporte)
    End Sub

    '----------------------------------------------------------
    ' Efectua el cambio de importes si el vencimiento NO ESTÁ
    ' marcado como PERIODIFICABLE
    '----------------------------------------------------------
    <Task()> Public Shared Sub CambioEfectosSinPeriodificacion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim nTotalImporteCadencia As Double
        Dim nEfectos As Object = data.Value
        ' When reached from CambioCriterioGeneracion the changed column is CriterioGeneracion, so
        ' the count must come from the row's NumEfectos. Option Compare Text makes this name test
        ' case-insensitive.
        If data.ColumnName <> "NumEfectos" Then nEfectos = Nz(data.Current("NumEfectos"), 0)
        If IsNumeric(nEfectos) Then

            ' This zero-to-one replacement is local and is not written back to NumEfectos.
            If nEfectos = 0 Then nEfectos = 1

            ' Example: ImpTrabajoA 1000, other rows totalling 400 and 3 effects give |1000 - 400|
            ' / 3 = 200 per effect. Without a positive ImpTrabajoA in the context, ImporteA is 0.
            If data.Context.ContainsKey("ImpTrabajoA") AndAlso data.Context("ImpTrabajoA") > 0 Then
                nTotalImporteCadencia = ProcessServer.ExecuteTask(Of BusinessRuleData, Double)(AddressOf TotalImporteCadencia, data, services)
                data.Current("ImporteA") = xRound( _
                    Math.Abs(data.Context("ImpTrabajoA") - nTotalImporteCadencia) / nEfectos, _
                        ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, CDate(Nothing), services).NDecimalesImporte)
            Else
                data.Current("ImporteA") = 0
            End If
        Else
            ApplicationService.GenerateError("Campo no numérico.")
        End If
    End Sub

    ''' <summary>
    ''' Sums ImporteA times NumEfectos over the work item's rows. It uses a preloaded
    ''' RSImporteCadencia table from the context when present, otherwise it filters by IDTrabajo.
    ''' The current row is left out by its IDTipoVencimiento, unless it has no positive key yet, in
    ''' which case every row counts. The OrElse short-circuit keeps a null key out of the
    ''' comparison.
    ''' </summary>
    <Task()> Public Shared Function TotalImporteCadencia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider) As Double
        Dim dtCadencia As DataTable
        If data.Context.ContainsKey("RSImporteCadencia") Then
            dtCadencia = CType(data.Context("RSImporteCadencia"), DataTable)
        Else
            Dim bl As New ObraTrabajoTipoFacturacion
            dtCadencia = bl.Filter(New NumberFilterItem("IDTrabajo", data.Current("IDTrabajo")))
        End If

        Dim oRow As DataRow

        If Not dtCadencia Is Nothing AndAlso dtCadencia.Rows.Count > 0 Then
            For Each oRow In dtCadencia.Rows
                If Nz(data.Current("IDTipoVencimiento"), -1) <= 0 OrElse data.Current("IDTipoVencimiento") <> oRow("IDTipoVencimiento") Then
                    TotalImporteCadencia = TotalImporteCadencia + (oRow("ImporteA") * oRow("NumEfectos"))
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' An empty criterion defaults to NoGenerarVtoFue. The pending amount is ImpPrevQTrabajoVentaA
    ''' when the row has that field, otherwise the context's ImpTrabajoA.
    ''' </summary>
    <Task()> Public Shared Sub CambioCriterioGeneracion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) = 0 Then data.Value = enumottfCriterioGeneracion.NoGenerarVtoFue
        Dim impPendiente As Double = 0
        If data.Current.ContainsKey("ImpPrevQTrabajoVentaA") Then
            impPendiente = CDbl(data.Current("ImpPrevQTrabajoVentaA"))
        Else
            impPendiente = CDbl(data.Context("ImpTrabajoA"))
        End If

        Select Case CInt(data.Value)
            Case enumottfCriterioGeneracion.NoGenerarVtoFue
                'Poner en vencimiento
                data.Current("ImporteTrabajoA") = impPendiente
            ' A non-zero total already generated for the origin row replaces the pending amount.
            ' It is stored in the context so that the CambioEfectos call below divides that
            ' figure. Criterion values other than these two write neither amount, but ImporteA is
            ' still recomputed.
            Case enumottfCriterioGeneracion.GenerarVtoPostCierre

                If Length(data.Current("IDTipoVencimientoOrigen")) > 0 Then
                    Dim nImporteVencimiento As Double = ProcessServer.ExecuteTask(Of Integer, Double)(AddressOf GetVencimientosGenerados, CInt(data.Current("IDTipoVencimientoOrigen")), services)
                    If nImporteVencimiento <> 0 Then
                        impPendiente = nImporteVencimiento
                    End If
                End If
                data.Context("ImpTrabajoA") = impPendiente

                data.Current("ImporteTrabajoA") = impPendiente
        End Select
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioEfectos, data, services)
    End Sub

    ''' <summary>
    ''' Returns the summed ImpVencimientoA recorded in tbObraTrabajoFacturacion for one
    ''' IDTipoVencimiento, or 0 when there are no rows or the sum is null.
    ''' </summary>
    <Task()> Public Shared Function GetVencimientosGenerados(ByVal IDTipoVencimiento As Integer, ByVal services As ServiceProvider) As Double
        Dim sql As String = "SELECT SUM(ImpVencimientoA) AS ImpVencimientoA FROM tbObraTrabajoFacturacion WHERE IDTipoVencimiento= " & IDTipoVencimiento & " GROUP BY IDTipoVencimiento"
        Dim dtVtos As DataTable = AdminData.Execute(sql, ExecuteCommand.ExecuteReader)
        If Not dtVtos Is Nothing AndAlso dtVtos.Rows.Count > 0 Then
            Return Nz(dtVtos.Rows(0)("ImpVencimientoA"), 0)
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Carries the IDTipoVencimiento values to update and the single percentage to store on each of
    ''' them.
    ''' </summary>
    <Serializable()> Public Class dataActualizarPorcentajeIncrementoDecrementoPeriodificacion
        Public IDTipoVencimiento() As Object
        Public PorcIncrDecrPerido As Double

        Public Sub New(ByVal IDTipoVencimiento() As Object, ByVal PorcIncrDecrPerido As Double)
            Me.IDTipoVencimiento = IDTipoVencimiento
            Me.PorcIncrDecrPerido = PorcIncrDecrPerido
        End Sub
    End Class

    ''' <summary>
    ''' An empty id list does nothing. Otherwise every row matched by the numeric IN filter gets the
    ''' same PorcIncrDecrPerido, and all rows are saved in one UpdateTable call.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPorcentajeIncrementoDecrementoPeriodificacion(ByVal data As dataActualizarPorcentajeIncrementoDecrementoPeriodificacion, ByVal services As ServiceProvider)
        If data.IDTipoVencimiento.Length > 0 Then
            Dim oTrabajoTipoFacturacion As New Cyrinex.Expertis.Business.Obra.ObraTrabajoTipoFacturacion
            Dim dtTrabajoTipoFacturacion As DataTable = oTrabajoTipoFacturacion.Filter(New InListFilterItem("IDTipoVencimiento", data.IDTipoVencimiento, FilterType.Numeric))
            If dtTrabajoTipoFacturacion.Rows.Count > 0 Then
                For Each dTrabajoTipoFacturacion As DataRow In dtTrabajoTipoFacturacion.Rows
                    dTrabajoTipoFacturacion("PorcIncrDecrPerido") = data.PorcIncrDecrPerido
                Next
                UpdateTable(dtTrabajoTipoFacturacion)
            End If
        End If
    End Sub

End Class
