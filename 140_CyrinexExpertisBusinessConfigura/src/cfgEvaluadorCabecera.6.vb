' Prices configurable articles and creates them from an evaluation. CalcularPrecioOperaciones
' walks the route rows of one article. For each internal operation it runs the preparation,
' execution and labour-rate tasks, and for each external operation it runs the external-cost task.
' All of these tasks write into one shared DataCosteOperaciones object, and the caller sums it
' after each operation. CrearArticuloConfigurable opens a transaction, has
' TratarArticuloConfigurable fill an InfoResultCrearArticulo, saves every table it produced, and
' then marks the evaluation as generated.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.ENGINE.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class cfgEvaluadorCabecera
    Inherits Cyrinex.Expertis.ENGINE.BE.BusinessHelper


#Region "Tareas"

#Region "Cálculo de Precio de Comercialización de Artículos Configurables"


    ''' <summary>
    ''' Turns the preparation time into a value through ArticuloCosteEstandar.TiempoOperacion,
    ''' multiplies it by the centre's TasaPreparacionA and divides by the production factor. A
    ''' FactorProduccion that is null, zero or negative counts as 1. Example: time 2, rate 30 and
    ''' factor 0 give 60; factor 4 gives 15.
    ''' </summary>
    <Task()> Public Shared Sub CalcularCosteTasasPreparacion(ByVal data As DataCalcularCosteTasas, ByVal services As ServiceProvider)

        Dim infoCen As CentroInfo
        Dim tasa As Double
        Dim tPrep As ArticuloCosteEstandar.DataTiempoOperacion
        Dim factProd As Double

        tPrep = New ArticuloCosteEstandar.DataTiempoOperacion(CDbl(data.Operacion("TiempoPrep")), CType(data.Operacion("UdTiempoPrep"), enumstdUdTiempo))
        tasa = ProcessServer.ExecuteTask(Of ArticuloCosteEstandar.DataTiempoOperacion, Double)(AddressOf ArticuloCosteEstandar.TiempoOperacion, tPrep, services)
        factProd = IIf(Nz(data.Operacion("FactorProduccion"), 0) > 0, data.Operacion("FactorProduccion"), 1)

        ' This is the only cost task that creates Costes when it is missing. The execution and
        ' labour tasks write to data.Costes directly, so they need it to exist already.
        If data.Costes Is Nothing Then data.Costes = New DataCosteOperaciones
        infoCen = services.GetService(Of EntityInfoCache(Of CentroInfo))().GetEntity(data.Operacion("IDCentro"))
        data.Costes.CosteTasaPreparacionA = (tasa * infoCen.TasaPreparacionA) / factProd

    End Sub

    ''' <summary>
    ''' For cycle operations the cycle time is spread over the cycle lot. A LoteCiclo that is null,
    ''' zero or negative counts as 1. Example: TiempoCiclo 10 with LoteCiclo 5 gives a unit time of
    ''' converted(10)/5.
    ''' </summary>
    <Task()> Public Shared Sub CalcularCosteTasasEjecucion(ByVal data As DataCalcularCosteTasas, ByVal services As ServiceProvider)

        Dim infoCen As CentroInfo
        Dim factProd As Double = IIf(Nz(data.Operacion("FactorProduccion"), 0) > 0, data.Operacion("FactorProduccion"), 1)
        Dim tUnitario As Double
        Dim tEjecucion As ArticuloCosteEstandar.DataTiempoOperacion
        Dim tProcOperacion As ArticuloCosteEstandar.DataTiempoOperacion

        If CBool(data.Operacion("Ciclo")) Then
            tProcOperacion = New ArticuloCosteEstandar.DataTiempoOperacion(CDbl(data.Operacion("TiempoCiclo")), CType(data.Operacion("UDTiempoCiclo"), enumstdUdTiempo))
            tUnitario = ProcessServer.ExecuteTask(Of ArticuloCosteEstandar.DataTiempoOperacion, Double)(AddressOf ArticuloCosteEstandar.TiempoOperacion, tProcOperacion, services) / IIf(Nz(data.Operacion("Loteciclo"), 1) > 0, Nz(data.Operacion("LoteCiclo"), 1), 1)
            ' Writes the per-unit cycle time (2 in the example) and the cycle's unit back into the
            ' execution fields. After this, the operation carries an execution time even when it
            ' is cycle-based.
            data.Operacion("TiempoEjecUnit") = data.Operacion("TiempoCiclo") / IIf(Nz(data.Operacion("Loteciclo"), 1) > 0, Nz(data.Operacion("LoteCiclo"), 1), 1)
            data.Operacion("UdTiempoEjec") = data.Operacion("UDTiempoCiclo")
        Else
            tEjecucion = New ArticuloCosteEstandar.DataTiempoOperacion(CDbl(data.Operacion("TiempoEjecUnit")), CType(data.Operacion("UdTiempoEjec"), enumstdUdTiempo))
            tUnitario = ProcessServer.ExecuteTask(Of ArticuloCosteEstandar.DataTiempoOperacion, Double)(AddressOf ArticuloCosteEstandar.TiempoOperacion, tEjecucion, services)
        End If

        'introducimos el coste de la tasa correspondiente a la ejecución
        infoCen = services.GetService(Of EntityInfoCache(Of CentroInfo))().GetEntity(data.Operacion("IDCentro"))
        ' Same centre lookup and production-factor division as the preparation cost, but using
        ' TasaEjecucionA.
        data.Costes.CosteTasaEjecucionA = tUnitario * infoCen.TasaEjecucionA / factProd

    End Sub

    ''' <summary>
    ''' Computes the unit time the same way as the execution task but writes nothing back to the
    ''' operation. The labour cost is then scaled by how many workers the operation needs.
    ''' </summary>
    <Task()> Public Shared Sub CalcularCosteTasasMOD(ByVal data As DataCalcularCosteTasas, ByVal services As ServiceProvider)

        Dim infoCen As CentroInfo
        Dim factProd As Double = IIf(Nz(data.Operacion("FactorProduccion"), 0) > 0, data.Operacion("FactorProduccion"), 1)
        Dim tUnitario As Double
        Dim tEjecucion As ArticuloCosteEstandar.DataTiempoOperacion
        Dim tProcOperacion As ArticuloCosteEstandar.DataTiempoOperacion

        If CBool(data.Operacion("Ciclo")) Then
            tProcOperacion = New ArticuloCosteEstandar.DataTiempoOperacion(CDbl(data.Operacion("TiempoCiclo")), CType(data.Operacion("UDTiempoCiclo"), enumstdUdTiempo))
            tUnitario = ProcessServer.ExecuteTask(Of ArticuloCosteEstandar.DataTiempoOperacion, Double)(AddressOf ArticuloCosteEstandar.TiempoOperacion, tProcOperacion, services) / IIf(Nz(data.Operacion("Loteciclo"), 1) > 0, Nz(data.Operacion("LoteCiclo"), 1), 1)
        Else
            tEjecucion = New ArticuloCosteEstandar.DataTiempoOperacion(CDbl(data.Operacion("TiempoEjecUnit")), CType(data.Operacion("UdTiempoEjec"), enumstdUdTiempo))
            tUnitario = ProcessServer.ExecuteTask(Of ArticuloCosteEstandar.DataTiempoOperacion, Double)(AddressOf ArticuloCosteEstandar.TiempoOperacion, tEjecucion, services)
        End If

        'introducimos el coste de la tasa correspondiente a la M.O.D.
        infoCen = services.GetService(Of EntityInfoCache(Of CentroInfo))().GetEntity(data.Operacion("IDCentro"))
        ' Example: FactorHombre 2, TasaManoObraA 20, unit time 0.5 and factor 1 give 20.
        data.Costes.CosteTasaMODA = ((data.Operacion("FactorHombre") * infoCen.TasaManoObraA) * tUnitario) / factProd

    End Sub

    ''' <summary>
    ''' Reads the principal price tiers of the route operation, ordered by QDesde, and keeps the
    ''' PrecioA of the last tier whose QDesde does not exceed cantDesde. It stops at the first tier
    ''' above it.
    ''' </summary>
    <Task()> Public Shared Sub CalcularCosteOperacionExterna(ByVal data As DataCalcularCosteTasas, ByVal services As ServiceProvider)
        Dim cantDesde As Double
        Dim dtPrecio As DataTable
        Dim dr As DataRow

        Dim f As New Filter
        f.Add(New BooleanFilterItem("Principal", True))
        f.Add(New NumberFilterItem("IDRutaOp", data.Operacion("IDRutaOp")))
        dtPrecio = New DataEngine().Filter("vNegCosteStdOpeExt", f, , "QDesde", False, False)

        If Not dtPrecio Is Nothing AndAlso dtPrecio.Rows.Count > 0 Then
            For Each dr In dtPrecio.Rows
                ' cantDesde keeps its default of zero, so only tiers whose QDesde is zero or less
                ' (null counts as zero) are taken. If no tier qualifies, CosteTasaOpExternaA keeps
                ' whatever value it already had.
                If cantDesde >= Nz(dr("QDesde"), 0) Then
                    data.Costes.CosteTasaOpExternaA = Nz(dr("PrecioA"), 0)
                Else : Exit For
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Returns 0 when data or its Ruta is Nothing. Otherwise it adds up the costs of the current
    ''' route rows that belong to data.IDArticulo.
    ''' </summary>
    <Task()> Public Shared Function CalcularPrecioOperaciones(ByVal data As DataCalcularPrecioArticuloConfigurable, ByVal services As ServiceProvider) As Double

        Dim Precio As Double
        Dim dv As DataView
        Dim fil As Filter
        Dim strfil As String
        Dim drv As DataRowView
        Dim cecs As DataCalcularCosteTasas
        Dim cce As DataCalcularCosteTasas

        If Not data Is Nothing AndAlso Not data.Ruta Is Nothing Then

            ' One cost object is reused for every operation. Each internal operation overwrites
            ' its three fields before they are added, so the values do not carry over from one row
            ' to the next.
            Dim Costes As New DataCosteOperaciones
            fil = New Filter
            fil.Add(New StringFilterItem("IDArticulo", data.IDArticulo))

            strfil = fil.Compose(New AdoFilterComposer)
            dv = New DataView(data.Ruta, strfil, Nothing, DataViewRowState.CurrentRows)
            For Each drv In dv
                ' TipoOperacion 0 is internal and 1 is external. Any other value adds nothing to
                ' the price.
                Select Case CInt(drv.Row("TipoOperacion"))
                    'Operacion Interna
                    Case 0
                        cecs = New DataCalcularCosteTasas(drv.Row, Costes)

                        'Calculamos los costes de las operaciones internas
                        ProcessServer.ExecuteTask(Of DataCalcularCosteTasas)(AddressOf CalcularCosteTasasPreparacion, cecs, services)
                        ProcessServer.ExecuteTask(Of DataCalcularCosteTasas)(AddressOf CalcularCosteTasasEjecucion, cecs, services)
                        ProcessServer.ExecuteTask(Of DataCalcularCosteTasas)(AddressOf CalcularCosteTasasMOD, cecs, services)

                        Precio += Costes.CosteTasaPreparacionA + Costes.CosteTasaEjecucionA + Costes.CosteTasaMODA

                        'Operacion Externa
                    Case 1
                        ' Reset because the external task may leave the field untouched when no
                        ' tier applies. Without this, the previous external operation's price
                        ' would be added again.
                        Costes.CosteTasaOpExternaA = 0
                        cce = New DataCalcularCosteTasas(drv.Row, Costes)
                        'Calculamos los costes de las operaciones externas
                        ProcessServer.ExecuteTask(Of DataCalcularCosteTasas)(AddressOf CalcularCosteOperacionExterna, cce, services)

                        Precio += Costes.CosteTasaOpExternaA

                End Select
            Next
        End If

        Return Precio

    End Function

#End Region

#Region "Creación Artículo Configurable"

    ''' <summary>
    ''' Returns the ID of the configured article. The evaluation must not already be in the
    ''' GeneradoEvaluador state.
    ''' </summary>
    <Task()> Public Shared Function CrearArticuloConfigurable(ByVal infoRequest As InfoRequestCrearArticulo, ByVal services As ServiceProvider) As String
        ' Everything saved below belongs to this transaction, including the change to the
        ' evaluation's state.
        AdminData.BeginTx()
        Dim bcfgEvaluadorCabecera As New cfgEvaluadorCabecera()
        Dim dt As DataTable = bcfgEvaluadorCabecera.SelOnPrimaryKey(infoRequest.IDEvaluador)

        'miramos si ya se ha generado el artículo a partir de la evaluación infoRequest.IDEvaluador
        If dt.Rows.Count > 0 AndAlso dt.Rows(0)("Estado") = EnumEstadoEvaluador.GeneradoEvaluador Then
            ApplicationService.GenerateError("Ya se ha generado el Artículo. Si desea generar un nuevo Artículo, debe crear una nueva evaluación.")
        End If


        'llamada al tratamiento del articulo
        Dim infoResult As New InfoResultCrearArticulo
        ' TratarArticuloConfigurable fills infoResult. Any table it leaves as Nothing is skipped
        ' when saving.
        Dim dataResult As New DataRecuperarArticuloConfigurado(infoRequest.IDArticuloConfigurable, infoRequest, infoResult)
        ' Crear artículo a partir del IDArticuloConfigurable
        ProcessServer.ExecuteTask(Of DataRecuperarArticuloConfigurado)(AddressOf TratarArticuloConfigurable, dataResult, services)

        If Not infoResult.ArticuloConfigurable Is Nothing Then
            UpdateTable(infoResult.ArticuloConfigurable)
        End If

        If Not infoResult.ArticuloFinal Is Nothing Then
            UpdateTable(infoResult.ArticuloFinal)
        End If

        If Not infoResult.AlmacenFinal Is Nothing Then
            UpdateTable(infoResult.AlmacenFinal)
        End If

        If Not infoResult.ArticuloEstructuraFinal Is Nothing Then
            UpdateTable(infoResult.ArticuloEstructuraFinal)
        End If

        ' The structure, route and characteristic tables get their table names here, just before
        ' they are saved.
        If Not infoResult.EstructuraFinal Is Nothing Then
            infoResult.EstructuraFinal.TableName = "Estructura"
            UpdateTable(infoResult.EstructuraFinal)
        End If

        If Not infoResult.ArticuloRutaFinal Is Nothing Then UpdateTable(infoResult.ArticuloRutaFinal)


        If Not infoResult.RutaFinal Is Nothing Then
            infoResult.RutaFinal.TableName = "Ruta"
            UpdateTable(infoResult.RutaFinal)
        End If

        If Not infoResult.CaracteristicaFinal Is Nothing Then
            infoResult.CaracteristicaFinal.TableName = "ArticuloCaracteristica"
            UpdateTable(infoResult.CaracteristicaFinal)
        End If

        If Not infoResult.ArticuloCosteEstandar Is Nothing Then UpdateTable(infoResult.ArticuloCosteEstandar)

        If Not infoResult.TarifaArticulo Is Nothing Then
            UpdateTable(infoResult.TarifaArticulo)
        End If

        If Not infoResult.PautaCalidadFinal Is Nothing Then
            UpdateTable(infoResult.PautaCalidadFinal)
        End If

        ' Records the generated article and marks the evaluation as done, so a second call with
        ' the same IDEvaluador hits the check at the start.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            dt.Rows(0)("IDArticuloAConfigurar") = infoResult.IDArticuloConfigurado
            dt.Rows(0)("Estado") = EnumEstadoEvaluador.GeneradoEvaluador
        End If
        ' Called even when the evaluation was not found and dt has no rows.
        UpdateTable(dt)

        Return infoResult.IDArticuloConfigurado

    End Function
#End Region


#End Region

End Class
