' Manages the component lines of a manufacturing order, stored in the entity tbOrdenEstructura,
' with Option Compare Text making the file's plain string comparisons case-insensitive. New lines
' get an automatic ID and a factor of 1. Deleting a line cascades to lines of the same order whose
' HijoDeFantasma points at it, and a shared LineasOrdenEstructuraEliminadas service records their
' IDs so they are then treated as already deleted. Field rules keep Cantidad, CantidadProduccion,
' Factor and QNecesaria consistent by calling one another through ApplyBusinessRule. Shared tasks
' also move planned orders to started and build a material-needs table.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum


Public Class OrdenEstructura
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    ''' <summary>
    ''' The constructor hands this entity name to the base BusinessHelper.
    ''' </summary>
    Const cnEntidad As String = "tbOrdenEstructura"

    Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Addnew "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        ' Added after the base tasks, so these defaults are written once the base addnew tasks
        ' have run.
        addnewProcess.AddTask(Of System.Data.DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As System.Data.DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        data("IDOrdenEstructura") = AdminData.GetAutoNumeric
        ' With a factor of 1, CantidadProduccion equals Cantidad until a production unit or factor
        ' change sets another value.
        data("Factor") = 1
    End Sub

#End Region

#Region " Delete "

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        ' ComprobarFantasma runs only when NoHaSidoEliminada returns True.
        deleteProcess.AddIfThenTask(Of System.Data.DataRow)(AddressOf NoHaSidoEliminada, AddressOf ComprobarFantasma)
    End Sub

    ''' <summary>
    ''' Reads the ID list kept in the shared service. If this row's ID is already there, it was
    ''' cascade-deleted earlier in the same process, so it sets DeleteProcessContext.Deleted and
    ''' returns False to skip the cascade.
    ''' </summary>
    <Task()> Public Shared Function NoHaSidoEliminada(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider) As Boolean
        Dim bEliminada As Boolean
        Dim lineas As LineasOrdenEstructuraEliminadas = services.GetService(Of LineasOrdenEstructuraEliminadas)()
        bEliminada = lineas.IDLineas.Contains(data("IDOrdenEstructura"))
        If bEliminada Then services.GetService(Of DeleteProcessContext).Deleted = bEliminada
        Return Not bEliminada
    End Function

    ''' <summary>
    ''' Finds lines of the same order whose HijoDeFantasma equals this line's ID and deletes each
    ''' one with its cascade. Each of their IDs goes into the shared list, so a later delete of one
    ''' of them with the same services is reported as already done.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarFantasma(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        Dim oOrdenEstructura As New OrdenEstructura
        Dim dtOrdenEst As DataTable
        Dim fBusq As New Filter
        fBusq.Add(New NumberFilterItem("IDOrden", data("IDOrden")))
        fBusq.Add(New NumberFilterItem("HijoDeFantasma", data("IDOrdenEstructura")))
        dtOrdenEst = oOrdenEstructura.Filter(fBusq)

        If dtOrdenEst.Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In dtOrdenEst.Select
                BusinessHelper.DeleteRowCascade(dr, services)

                Dim lineas As LineasOrdenEstructuraEliminadas = services.GetService(Of LineasOrdenEstructuraEliminadas)()
                ' The ID is stored as both key and value, so the Contains check in
                ' NoHaSidoEliminada matches it.
                lineas.IDLineas.Add(dr("IDOrdenEstructura"), dr("IDOrdenEstructura"))
            Next
        End If
    End Sub
#End Region

#Region "REglas de negocio"

    ''' <summary>
    ''' Each column is mapped to the rule run when it changes. The CantidadProduccion, Factor and
    ''' IDUDMedidaProduccion rules re-enter the Factor, CantidadProduccion or Cantidad rules, so a
    ''' single edit can ripple through several fields.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim result As New BusinessRules
        result.Add("IDComponente", AddressOf CambioComponente)
        result.Add("Merma", AddressOf CambioMerma)
        result.Add("Cantidad", AddressOf CambioCantidad)
        result.Add("CantidadProduccion", AddressOf CambioCantidadProduccion)
        result.Add("Factor", AddressOf CambioFactor)
        result.Add("NoDescontar", AddressOf CambioNoDescontar)
        result.Add("IDUDMedidaProduccion", AddressOf CambioIDUDMedida)

        Return result
    End Function

    ''' <summary>
    ''' Clears the warehouse and production unit first, so an empty or unknown component leaves both
    ''' blank. A known article supplies its IDUDInterna as the production unit. The default
    ''' warehouse is looked up by article and management centre and is set only when the lookup
    ''' returns text.
    ''' </summary>
    <Task()> Public Shared Sub CambioComponente(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dtArticulo As DataTable
        Dim sAlmacenPred As String

        data.Current("IDAlmacen") = Nothing
        data.Current("IDUdMedidaProduccion") = Nothing
        If Length(data.Value) > 0 Then
            dtArticulo = New Negocio.Articulo().SelOnPrimaryKey(data.Value)
            If dtArticulo.Rows.Count > 0 Then
                data.Current("IDUdMedidaProduccion") = dtArticulo.Rows(0)("IDUDInterna")
            End If

            Dim daaBusq As New DataArtAlm
            daaBusq.IDArticulo = data.Value
            ' Rows without an IDCentroGestion column search with an empty centre.
            daaBusq.IDCentroGestion = If(data.Current.ContainsKey("IDCentroGestion"), data.Current("IDCentroGestion"), String.Empty)
            sAlmacenPred = ProcessServer.ExecuteTask(Of DataArtAlm, String)(AddressOf ArticuloAlmacen.AlmacenPredeterminadoArticulo, daaBusq, services)
            If Len(sAlmacenPred) > 0 Then data.Current("IDAlmacen") = sAlmacenPred
        End If

        'No hago nada mas. La cantidad se calcula en el factor
    End Sub

    ''' <summary>
    ''' A value sets CantidadProduccion to Cantidad times Factor, with a null factor treated as 1
    ''' (Cantidad 2, Factor 3 gives 6). An empty value copies into CantidadProduccion and resets
    ''' Factor to 1. QNecesaria is QFabricar times Cantidad times (1 + Merma/100); for example
    ''' QFabricar 100, Cantidad 2 and Merma 5 give 210.
    ''' </summary>
    <Task()> Public Shared Sub CambioCantidad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim Qhacer As Double

        If Length(data.Value) > 0 Then
            data.Current("CantidadProduccion") = data.Value * Nz(data.Current("Factor"), 1)
        Else
            'Poner cantidad en uds.internas. Paso Factor a 1.
            data.Current("CantidadProduccion") = data.Value
            data.Current("Factor") = 1
        End If

        'Cantidad de fabricacion del producto acabado
        If Not data.Context Is Nothing AndAlso data.Context.Contains("QFabricar") Then
            Qhacer = data.Context("QFabricar")
        Else
            If Length(data.Current("IDOrden")) > 0 Then
                Dim bOrd As New OrdenFabricacion
                Dim dtOf As DataTable = bOrd.SelOnPrimaryKey(data.Current("IDOrden"))
                If dtOf.Rows.Count > 0 Then
                    Qhacer = dtOf.Rows(0)("QFabricar")
                End If
            End If
        End If

        data.Current("QNecesaria") = ((Qhacer * data.Value) * (1 + (Nz(data.Current("Merma"), 0) / 100)))
    End Sub

    ''' <summary>
    ''' A non-numeric merma is turned into 0 before use. The rest is the same formula as the
    ''' Cantidad rule, with Cantidad taken from the row (null as 0); for example QFabricar 50,
    ''' Cantidad 4 and Merma 10 give 220.
    ''' </summary>
    <Task()> Public Shared Sub CambioMerma(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim Qhacer As Double

        If Not IsNumeric(data.Value) Then data.Value = 0

        If Not data.Context Is Nothing AndAlso data.Context.Contains("QFabricar") Then
            Qhacer = data.Context("QFabricar")
        Else
            If Length(data.Current("IDOrden")) > 0 Then
                Dim bOrd As New OrdenFabricacion
                Dim dtOf As DataTable = bOrd.SelOnPrimaryKey(data.Current("IDOrden"))
                If dtOf.Rows.Count > 0 Then
                    Qhacer = dtOf.Rows(0)("QFabricar")
                End If
            End If
        End If
        data.Current("QNecesaria") = ((Qhacer * Nz(data.Current("Cantidad"), 0)) * (1 + (data.Value / 100)))
    End Sub

    ''' <summary>
    ''' Cantidad is the production quantity divided by the factor (6 with factor 3 gives 2). A null
    ''' or non-positive factor copies the value and resets Factor to 1. The Cantidad rule then runs
    ''' with no context, so QFabricar comes from the order record.
    ''' </summary>
    <Task()> Public Shared Sub CambioCantidadProduccion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim bOrdenEstructura As New OrdenEstructura
        If Length(data.Value) > 0 Then
            If Nz(data.Current("Factor"), Nothing) > 0 Then
                data.Current("Cantidad") = data.Value / data.Current("Factor")
            Else
                data.Current("Cantidad") = data.Value
                data.Current("Factor") = 1
            End If
            'LLamo al CambioCantidad para q recalcule las cant. necesarias
            bOrdenEstructura.ApplyBusinessRule("Cantidad", data.Current("Cantidad"), data.Current, Nothing)
        End If


    End Sub

    <Task()> Public Shared Sub CambioFactor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' A null factor becomes 1, so the division below never uses a null.
        data.Current("Factor") = Nz(data.Value, 1)
        Dim bOrdenEstructura As New OrdenEstructura
        ' When a production quantity exists it stays fixed and Cantidad is derived from it.
        ' Otherwise CantidadProduccion is built from Cantidad, and its own rule divides back
        ' (Cantidad 2, Factor 4 gives 8, then 8/4 = 2) before running the Cantidad rule.
        If Length(data.Current("CantidadProduccion")) > 0 Then
            data.Current("Cantidad") = data.Current("CantidadProduccion") / data.Current("Factor")
            'LLamo al CambioCantidad para q recalcule las cant. necesarias
            bOrdenEstructura.ApplyBusinessRule("Cantidad", data.Current("Cantidad"), data.Current, Nothing)
        Else
            If Length(data.Current("Cantidad")) > 0 Then
                data.Current("CantidadProduccion") = data.Current("Cantidad") * data.Current("Factor")
                bOrdenEstructura.ApplyBusinessRule("CantidadProduccion", data.Current("CantidadProduccion"), data.Current, Nothing)
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioNoDescontar(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Only a true value zeroes QDescontar; clearing the flag leaves it unchanged.
        If CBool(Nz(data.Value, False)) Then data.Current("QDescontar") = 0
    End Sub

    <Task()> Public Shared Sub CambioIDUDMedida(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The new unit is written to the row first, so the checks and conversion below see it.
        data.Current(data.ColumnName) = data.Value
        Dim oArt As New Negocio.Articulo
        Dim dtArt As DataTable

        dtArt = oArt.SelOnPrimaryKey(data.Current("IDComponente"))
        ' Factor is the conversion from the article's internal unit to the production unit,
        ' obtained from ArticuloUnidadAB.FactorDeConversion. If the article, its internal unit,
        ' the production unit or the component is missing, Factor falls back to 1.
        If Not dtArt Is Nothing AndAlso dtArt.Rows.Count > 0 AndAlso Length(dtArt.Rows(0)("IDUDInterna")) > 0 AndAlso _
            Length(data.Current("IDUDMedidaProduccion")) > 0 AndAlso Length(data.Current("IDComponente")) > 0 Then
            Dim oDatosFactorConv As New Negocio.ArticuloUnidadAB.DatosFactorConversion
            oDatosFactorConv.IDArticulo = data.Current("IDComponente")
            oDatosFactorConv.IDUdMedidaA = dtArt.Rows(0)("IDUDInterna")
            oDatosFactorConv.IDUdMedidaB = data.Current("IDUDMedidaProduccion")
            data.Current("Factor") = ProcessServer.ExecuteTask(Of Negocio.ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf Negocio.ArticuloUnidadAB.FactorDeConversion, oDatosFactorConv, New ServiceProvider())
        Else
            data.Current("Factor") = 1
        End If
        ' The Factor rule runs with this rule's context, so a QFabricar given there reaches the
        ' QNecesaria calculation. Its result replaces data.Current.
        data.Current = New OrdenEstructura().ApplyBusinessRule("Factor", data.Current("Factor"), data.Current, data.Context)
    End Sub

#End Region

#Region " Validaciones "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarComponente)
    End Sub

    ''' <summary>
    ''' Rejects a line whose component is the article the order makes, unless the order has
    ''' Reproceso set. If the order is not found, nothing is checked.
    ''' </summary>
    <Task()> Public Shared Sub ValidarComponente(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim bOrd As New OrdenFabricacion
        Dim dtOF As DataTable = bOrd.SelOnPrimaryKey(data("IDOrden"))
        If dtOF.Rows.Count > 0 Then
            If AreEquals(dtOF.Rows(0)("IDArticulo"), data("IDComponente")) AndAlso _
                        Not Nz(dtOF.Rows(0)("Reproceso"), False) Then
                ApplicationService.GenerateError("Este componente no puede formar parte de su propia estructura")
            End If
        End If
    End Sub

#End Region

#Region "Arranque de las ordenes"
    ''' <summary>
    ''' Builds Estado = Planificada AND (IDOrden = each given ID, joined by OR) and reads only
    ''' IDOrden and Estado. It marks each match Iniciada and saves it, so orders in other states are
    ''' left untouched. An empty list does nothing.
    ''' </summary>
    <Task()> Public Shared Sub PasarOrderPlanificadaIniciada(ByVal IDOrdenes As List(Of Integer), ByVal services As ServiceProvider)
        If IDOrdenes.Count > 0 Then
            Dim fBuscOF As New Filter()
            fBuscOF.Add("Estado", FilterOperator.Equal, enumofEstado.Planificada)
            Dim fIdOrdenes As New Filter(FilterUnionOperator.Or)
            For Each sIdOrden As Integer In IDOrdenes
                fIdOrdenes.Add("IDOrden", FilterOperator.Equal, sIdOrden)
            Next
            fBuscOF.Add(fIdOrdenes)

            Dim ofBus As New OrdenFabricacion
            Dim dtOF As DataTable = ofBus.Filter(fBuscOF, "IDOrden, Estado")

            If dtOF.Rows.Count > 0 Then
                Dim drOF As DataRow
                For Each drOF In dtOF.Rows
                    drOF("Estado") = enumofEstado.Iniciada
                Next
                BusinessHelper.UpdateTable(dtOF)
            End If
        End If
    End Sub
#End Region

#Region "Clases Necesidades"
    <Serializable()> _
    Public Class DatosCalcNecesidades
        Public StrWhere As String
        Public MaterialCompra As Boolean
    End Class

    ''' <summary>
    ''' Starts from an empty table shaped like vCICalculoNecesidadesCompra. Source rows are ordered
    ''' by IDComponente, so a new output row starts only when the component changes; IDArticulo
    ''' begins as Nothing, so the first row always starts one. Each new row adds up the non-null
    ''' Cantidad of the chosen orders view into QPedidos.
    ''' </summary>
    <Task()> Public Shared Function CalculoNecesidades(ByVal data As DatosCalcNecesidades, ByVal services As ServiceProvider) As DataTable
        Dim dTab As DataTable = New DataEngine().Filter("vCICalculoNecesidadesCompra", New NoRowsFilterItem, , , False)
        Dim IDArticulo As String
        Dim dtArticulos As DataTable
        Dim drArt As DataRow
        Dim dtPedidosAFabrica As DataTable
        Dim drPF As DataRow
        Dim drNew As DataRow
        Dim vcHCS As String
        Dim vcOF As String

        If data.MaterialCompra Then
            vcHCS = "VNegCICalculoNecesidadCompra"
            vcOF = "vNegPedidosAFabrica"
        Else
            vcHCS = "VNegCICalculoNecesidadElaborados"
            vcOF = "vNegOfsExistentes"
        End If

        dtArticulos = New DataEngine().Filter(vcHCS, DirectCast(Nothing, String), data.StrWhere, "IDComponente")
        If Not dtArticulos Is Nothing AndAlso dtArticulos.Rows.Count > 0 Then
            For Each drArt In dtArticulos.Select
                If Not AreEquals(IDArticulo, drArt("IDComponente")) Then
                    drNew = dTab.NewRow

                    IDArticulo = drArt("IDComponente")
                    drNew("IDArticulo") = drArt("IDComponente")
                    drNew("DescArticulo") = drArt("DescArticulo")
                    drNew("QStocks") = drArt("StockFisico")
                    drNew("IDAlmacen") = drArt("IDAlmacen")
                    drNew("DescAlmacen") = drArt("DescAlmacen")

                    'En primer bloque calculo las cant. pedidas a Fabricar de este Articulo
                    If data.MaterialCompra Then
                        dtPedidosAFabrica = New DataEngine().Filter(vcOF, New StringFilterItem("IDArticulo", drArt("IDComponente")), , "IDArticulo, IDAlmacen, FechaEntrega")
                    Else
                        dtPedidosAFabrica = New DataEngine().Filter(vcOF, New StringFilterItem("IDArticulo", drArt("IDComponente")))
                    End If

                    If Not dtPedidosAFabrica Is Nothing AndAlso dtPedidosAFabrica.Rows.Count > 0 Then
                        drNew("QPedidos") = 0
                        For Each drPF In dtPedidosAFabrica.Select
                            If Not IsDBNull(drPF("Cantidad")) Then drNew("QPedidos") += drPF("Cantidad")
                        Next
                    Else
                        drNew("QPedidos") = 0
                    End If

                    drNew("QNecesidad") = 0
                    dTab.Rows.Add(drNew)
                End If
                'Solo me interesan aquellos que tengan Cant.pendientes de empezar
                If drArt("QFabricar") > drArt("QFabricada") Then
                    dTab.Rows(dTab.Rows.Count - 1)("QNecesidad") += (drArt("Cantidad") * (drArt("QFabricar") - drArt("QFabricada") - drArt("QConsumida"))) * (1 + (drArt("Merma") / 100))
                End If
                ' These are recomputed after every source row, so the final values cover all rows
                ' of the component. With QPedidos 50, stock 100 and need 126, the net figure is 24
                ' and QDisponible is -26.
                dTab.Rows(dTab.Rows.Count - 1)("QNecesidadNeta") = dTab.Rows(dTab.Rows.Count - 1)("QPedidos") + Nz(dTab.Rows(dTab.Rows.Count - 1)("QStocks"), 0) - dTab.Rows(dTab.Rows.Count - 1)("QNecesidad")
                dTab.Rows(dTab.Rows.Count - 1)("QDisponible") = Nz(dTab.Rows(dTab.Rows.Count - 1)("QStocks"), 0) - dTab.Rows(dTab.Rows.Count - 1)("QNecesidad")
            Next
        End If
        Return dTab
    End Function

    <Serializable()> _
    Public Class DatosActuaValeMaterial
        Public Data As DataTable
        Public Fecha As DateTime
    End Class
#End Region

End Class
