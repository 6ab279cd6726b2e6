Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.MKR
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Financiero

Public Class ControlTPV

    Public Sub New()

    End Sub

#Region " Definiciones "

    <Serializable()> _
    Public Class DataGetNAlbaranCont
        Public IDCentroGestion As String
        Public IDVendedor As String
        Public IDTPV As String

        Public Sub New()

        End Sub

        Public Sub New(ByVal IDCentroGestion As String, _
                       ByVal IDVendedor As String, _
                       ByVal IDTPV As String)
            Me.IDCentroGestion = IDCentroGestion
            Me.IDVendedor = IDVendedor
            Me.IDTPV = IDTPV
        End Sub

    End Class

    <Serializable()> _
     Public Class DataGetContadoresTPV
        Public IDCentroGestion As String
        Public IDVendedor As String
        Public IDTPV As String
        Public IDContadorAlbaranTPV As String
        Public IDContadorFacturaTPV As String

        Public Sub New(ByVal IDCentroGestion As String, _
                       ByVal IDVendedor As String, _
                       ByVal IDTPV As String)
            Me.IDCentroGestion = IDCentroGestion
            Me.IDVendedor = IDVendedor
            Me.IDTPV = IDTPV
        End Sub

    End Class

    <Serializable()> _
    Public Class StAlmacenInfo
        Public IDArticulo As String
        Public IDAlmacen As String
        Public DescAlmacen As String
        Public Stock As Double
        Public StockTotal As Double

        Public Sub New()

        End Sub

        Public Sub New(ByVal IDArticulo As String, ByVal IDAlmacen As String)
            Me.IDArticulo = IDArticulo
            Me.IDAlmacen = IDAlmacen
        End Sub

    End Class

#End Region

#Region "Importar Artículos Pedido"

    <Serializable()> _
    Public Class DataArticuloPedidoTPV
        Inherits DataArticuloIntro

        Public Precio As Double
        Public PrecioPVP As Double
        Public Facturable As Boolean
        Public IDLineaPedido As Nullable(Of Integer)
        Public IDPedido As Nullable(Of Integer)
        Public IDTipoIVA As String = String.Empty
        Public Agrupado As Boolean = False
        ' The number of the order the item comes from (the till refuses an order already on the ticket).
        Public NPedido As String

        Public Sub New(ByVal IdArticulo As String, _
                       ByVal Cantidad As Double, _
                       ByVal Precio As Double, _
                       ByVal PrecioPVP As Double, _
                       ByVal Facturable As Boolean, _
                       ByVal IDLineaPedido As Nullable(Of Integer), _
                       ByVal IDPedido As Nullable(Of Integer), _
                       Optional ByVal IDTipoIVA As String = "", _
                       Optional ByVal Agrupado As Boolean = False)
            MyBase.New(IdArticulo, Cantidad, EnumEntidadArticulo.AlbaranVenta)

            Me.Precio = Precio
            Me.PrecioPVP = PrecioPVP
            Me.Facturable = Facturable
            Me.IDLineaPedido = IDLineaPedido
            Me.IDPedido = IDPedido
            Me.IDTipoIVA = IDTipoIVA
            Me.Agrupado = Agrupado
        End Sub

    End Class

    <Serializable()> _
    Public Class DataImportPedido
        Public NPedido As String
        Public Agrupado As Boolean

        Public Sub New()

        End Sub

        Public Sub New(ByVal NPedido As String, ByVal Agrupado As Boolean)
            Me.NPedido = NPedido
            Me.Agrupado = Agrupado
        End Sub

    End Class

    <Serializable()> _
    Public Class DataAgruparPedido
        Public IDPedido As Nullable(Of Integer)
        Public Agrupar As Boolean
        Public IDArticuloAgrupador As String

        Public Sub New()

        End Sub

    End Class

    <Task()> _
    Public Shared Function ImportarPedidoVenta(ByVal data As DataImportPedido, ByVal services As ServiceProvider) As List(Of DataArticuloPedidoTPV)

        Dim result As New List(Of DataArticuloPedidoTPV)

        Dim DataAgrupar As DataAgruparPedido = ProcessServer.ExecuteTask(Of String, DataAgruparPedido)(AddressOf AgruparLineasPedidoTPV, data.NPedido, services)

        If Not DataAgrupar Is Nothing AndAlso DataAgrupar.IDPedido.HasValue Then
            Dim oFSLin As New Filter
            oFSLin.Add(New NumberFilterItem("IDPedido", DataAgrupar.IDPedido))

            Dim oFEstado As New Filter(FilterUnionOperator.Or)
            oFEstado.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 0)) 'Servido
            oFEstado.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 1)) 'Servido Parcialmente

            oFSLin.Add(oFEstado)

            Dim dtLineasPedido As DataTable = New PedidoVentaLinea().Filter(oFSLin)

            If dtLineasPedido.Rows.Count > 0 Then
                Dim AllowImportPedido As Boolean = ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf ValidarPedidoServido, dtLineasPedido, services)

                If AllowImportPedido Then
                    If data.Agrupado Then 'Agrupado por tipo de iva sola una Línea de artículo agrupador por pedido

                        Dim tempTipoIVA As String = String.Empty

                        For Each LinePedido As DataRow In dtLineasPedido.Select("", "IDTipoIVA")
                            If tempTipoIVA <> LinePedido("IDTipoIVA") Then

                                Dim Cantidad As Double = dtLineasPedido.Compute("SUM(Importe)", "IDTipoIVA = '" & LinePedido("IDTipoIVA") & "'")
                                Dim Precio As Double = dtLineasPedido.Compute("SUM(ImportePVP)", "IDTipoIVA = '" & LinePedido("IDTipoIVA") & "'")
                                Dim aux = New DataArticuloPedidoTPV(DataAgrupar.IDArticuloAgrupador, 1, Cantidad, Precio, True, Nothing, LinePedido("IDPedido"), LinePedido("IDTipoIVA"))
                                result.Add(aux)
                                tempTipoIVA = LinePedido("IDTipoIVA")


                                For Each LineaAgrupada As DataRow In dtLineasPedido.Select("Estado = " & CType(enumpvlEstado.Servido, Integer) & " AND IDTipoIVA = '" & LinePedido("IDTipoIVA") & "'")
                                    Dim auxLine = New DataArticuloPedidoTPV(LineaAgrupada("IDArticulo"), LineaAgrupada("QPedida"), LineaAgrupada("Precio"), LineaAgrupada("PVP"), False, LineaAgrupada("IDLineaPedido"), LineaAgrupada("IDPedido"), "", True)
                                    result.Add(auxLine)

                                Next
                            End If
                        Next
                    Else
                        'Desagrupado por cada una de las lineas de pedido servido
                        For Each LinePedido As DataRow In dtLineasPedido.Select("Estado = " & CType(enumpvlEstado.Servido, Integer))
                            Dim aux = New DataArticuloPedidoTPV(LinePedido("IDArticulo"), LinePedido("QPedida"), LinePedido("Precio"), LinePedido("PVP"), Not (DataAgrupar.Agrupar), LinePedido("IDLineaPedido"), LinePedido("IDPedido"))
                            result.Add(aux)
                        Next
                    End If


                End If
            End If
        End If

        For Each a As DataArticuloPedidoTPV In result
            a.NPedido = data.NPedido
        Next
        Return result

    End Function

    <Task()> _
    Public Shared Function ValidarPedidoServido(ByVal dtLineasPedido As DataTable, ByVal services As ServiceProvider) As Boolean
        Dim Result As Boolean = True

        Dim FilteredLines = dtLineasPedido.AsEnumerable.Where(Function(c) c("Estado") = enumpvlEstado.Servido).ToList()

        If FilteredLines.Count = 0 Then
            Result = False
            ApplicationService.GenerateError("El Pedido indicado ya ha sido incluido.")
        End If

        Return Result
    End Function


    <Task()> _
    Public Shared Function AgruparLineasPedidoTPV(ByVal NPedido As String, ByVal services As ServiceProvider) As DataAgruparPedido

        If Length(NPedido) <> 0 Then

            Dim oFS As New Filter
            oFS.Add(New StringFilterItem("NPedido", NPedido))

            Dim dtPedido As DataTable = New PedidoVentaCabecera().Filter(oFS, "IDPedido DESC")

            If dtPedido.Rows.Count > 0 Then
                Dim Result As New DataAgruparPedido
                Result.IDPedido = dtPedido.Rows(0)("IDPedido")


                If Length(dtPedido.Rows(0)("IDTPV")) > 0 Then
                    Dim dtCentroGestion As DataTable = New PCCentroGestion().Filter(New StringFilterItem("IDTPV", dtPedido.Rows(0)("IDTPV")))
                    If dtCentroGestion.Rows.Count > 0 Then
                        Result.IDArticuloAgrupador = dtCentroGestion.Rows(0)("IDArticuloAgrupacion") & String.Empty
                    End If
                End If


                Return Result


            End If

        End If

    End Function

#End Region

#Region "Nueva Venta Por Pedido"

    <Task()> _
           Public Shared Function NuevaVentaPedido(ByVal data As DataNuevaVenta, ByVal services As ServiceProvider) As DataNuevaVenta

        ProcessServer.ExecuteTask(Of DataNuevaVenta)(AddressOf NuevoRegistroPedidoTPV, data, services)

        data.CurrentData.Rows(0)("FechaEntrega") = Today

        Dim objCabeceraPV As New PedidoVentaCabecera
        objCabeceraPV.ApplyBusinessRule("IDCliente", data.CurrentData.Rows(0)("IDCliente"), data.CurrentData.Rows(0))

        'Obtenemos el Contador asignado al Pedido y obtenemos el siguiente valor libre

        If Length(data.CurrentData.Rows(0)("IDContador")) > 0 Then

            Dim ContadorDefinido As Boolean = False
            Dim dtPCCentroGestion As DataTable

            Dim oFS As New Filter
            oFS.Add("IDTPV", FilterOperator.Equal, data.IDCaja)
            oFS.Add("IDCentroGestion", FilterOperator.Equal, data.IDCentroGestion)

            dtPCCentroGestion = New PCCentroGestion().Filter(oFS)

            If dtPCCentroGestion IsNot Nothing AndAlso dtPCCentroGestion.Rows.Count > 0 Then
                If Length(dtPCCentroGestion.Rows(0)("IDContadorPedido")) > 0 Then
                    Dim dataCounterTx As Contador.CounterTx = ProcessServer.ExecuteTask(Of String, Contador.CounterTx)(AddressOf Contador.CounterValueTx, dtPCCentroGestion.Rows(0)("IDContadorPedido"), services)
                    data.CurrentData.Rows(0)("NPedido") = dataCounterTx.strCounterValue
                    data.CurrentData.Rows(0)("IDContador") = dtPCCentroGestion.Rows(0)("IDContadorPedido")
                    ContadorDefinido = True
                End If
            End If

            If Not ContadorDefinido Then
                Dim dtContadores As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Contador.CounterDt, GetType(PedidoVentaCabecera).Name, services)

                Dim ListaContadores As List(Of DataRow) = (From Contador In dtContadores
                                     Where Contador("IDContador") = data.CurrentData.Rows(0)("IDContador")
                                     Select Contador).ToList()

                If Not (ListaContadores Is Nothing OrElse ListaContadores.Count = 0) Then
                    data.CurrentData.Rows(0)("IDContador") = ListaContadores(0)("IDContador")
                    data.CurrentData.Rows(0)("NPedido") = ListaContadores(0)("ValorProvisional")
                End If
            End If

        End If

        Return data

    End Function

    <Task()> _
    Public Shared Sub NuevoRegistroPedidoTPV(ByVal data As DataNuevaVenta, ByVal services As ServiceProvider)

        data.CurrentData.Rows(0)("IDCentroGestion") = data.IDCentroGestion
        data.CurrentData.Rows(0)("IDTPV") = data.IDCaja
        data.CurrentData.Rows(0)("IDVendedorTPV") = data.IDVendedor

        Dim oCGI As EntityInfoCache(Of CentroGestionInfo) = services.GetService(Of EntityInfoCache(Of CentroGestionInfo))()
        Dim oCentroGestionInfo As CentroGestionInfo = oCGI.GetEntity(data.CurrentData.Rows(0)("IDCentroGestion"))
        data.DescCentroGestion = oCentroGestionInfo.DescCentroGestion

        Dim oAVC As New AlbaranVentaCabecera

        oAVC.ApplyBusinessRule("IDCentroGestion", data.CurrentData.Rows(0)("IDCentroGestion"), data.CurrentData.Rows(0))

        If Length(oCentroGestionInfo.IDCliente) > 0 Then
            oAVC.ApplyBusinessRule("IDCliente", oCentroGestionInfo.IDCliente, data.CurrentData.Rows(0))
        End If

        If Length(data.CurrentData.Rows(0)("IDCentroGestion")) > 0 Then
            Dim FPago As String
            FPago = ProcessServer.ExecuteTask(Of String, String)(AddressOf ControlTPV.GetFormaPagoContadoCentroGestion, data.CurrentData.Rows(0)("IDCentroGestion"), services)
            If Length(FPago) > 0 Then
                data.CurrentData.Rows(0)("IDFormaPago") = FPago
            End If
        End If

        ProcessServer.ExecuteTask(Of DataRow)(AddressOf PedidoVentaCabecera.AsignarContador, data.CurrentData.Rows(0), services)

    End Sub

    <Task()> _
    Public Shared Function GenerarTicketPedidoTPV(ByVal data As DataGeneraTicketPedidoTPV, ByVal services As ServiceProvider) As DataResultGenerarTicketPedidoTPV

        Dim Result As New DataResultGenerarTicketPedidoTPV
        Result.TickectTPV = New DataEngine().Filter("vRptPedidoVta", New NumberFilterItem("IDPedido", data.IDPedido))

        Result.TipoIVA = New DataEngine().Filter("vRptPedidoTipoIVA", New NumberFilterItem("IDPedido", data.IDPedido))

        If Not Result.TickectTPV Is Nothing AndAlso Result.TickectTPV.Rows.Count > 0 Then

            If Length(Result.TickectTPV.Rows(0)("DescEmpresa")) = 0 Then
                Result.TickectTPV.Rows(0)("DescEmpresa") = String.Empty
            End If

            If Length(Result.TickectTPV.Rows(0)("Direccion")) = 0 Then
                Result.TickectTPV.Rows(0)("Direccion") = String.Empty
            End If

            If Length(Result.TickectTPV.Rows(0)("Telefono")) = 0 Then
                Result.TickectTPV.Rows(0)("Telefono") = String.Empty
            End If

            If Length(Result.TickectTPV.Rows(0)("Cif")) = 0 Then
                Result.TickectTPV.Rows(0)("Cif") = String.Empty
            End If

            If Length(Result.TickectTPV.Rows(0)("DescCentroGestion")) = 0 Then
                Result.TickectTPV.Rows(0)("DescCentroGestion") = String.Empty
            End If

            If Length(Result.TickectTPV.Rows(0)("DescMoneda")) = 0 Then
                Result.TickectTPV.Rows(0)("DescMoneda") = String.Empty
            End If

            If Length(Result.TickectTPV.Rows(0)("DescVendedor")) = 0 Then
                Result.TickectTPV.Rows(0)("DescVendedor") = String.Empty
            End If

            If Length(Result.TickectTPV.Rows(0)("DescArticulo")) = 0 Then
                Result.TickectTPV.Rows(0)("DescArticulo") = String.Empty
            End If

            If Length(Result.TickectTPV.Rows(0)("QPedida")) = 0 Then
                Result.TickectTPV.Rows(0)("QPedida") = String.Empty
            End If

            If Length(Result.TickectTPV.Rows(0)("ImportePVP")) = 0 Then
                Result.TickectTPV.Rows(0)("ImportePVP") = String.Empty
            End If

            If Length(Result.TickectTPV.Rows(0)("ImpIva")) = 0 Then
                Result.TickectTPV.Rows(0)("ImpIva") = 0
            End If

            If Length(Result.TickectTPV.Rows(0)("ImpTotal")) = 0 Then
                Result.TickectTPV.Rows(0)("ImpTotal") = 0
            End If

            If Length(Result.TickectTPV.Rows(0)("NPedido")) = 0 Then
                Result.TickectTPV.Rows(0)("NPedido") = String.Empty
            End If

            If Length(Result.TickectTPV.Rows(0)("ImpPedido")) = 0 Then
                Result.TickectTPV.Rows(0)("ImpPedido") = 0
            End If

            If Length(Result.TickectTPV.Rows(0)("DescTipoIva")) = 0 Then
                Result.TickectTPV.Rows(0)("DescTipoIva") = String.Empty
            End If

            If Length(Result.TickectTPV.Rows(0)("IDPedido")) = 0 Then
                Result.TickectTPV.Rows(0)("IDPedido") = String.Empty
            End If

            If Length(Result.TickectTPV.Rows(0)("Precio")) = 0 Then
                Result.TickectTPV.Rows(0)("Precio") = String.Empty
            End If

            If Length(Result.TickectTPV.Rows(0)("ImpLinea")) = 0 Then
                Result.TickectTPV.Rows(0)("ImpLinea") = String.Empty
            End If

            If Length(Result.TickectTPV.Rows(0)("PVP")) = 0 Then
                Result.TickectTPV.Rows(0)("PVP") = String.Empty
            End If

            If Length(Result.TickectTPV.Rows(0)("IDFormaPago")) = 0 Then
                Result.TickectTPV.Rows(0)("IDFormaPago") = String.Empty
            End If

            If Result.TipoIVA.Rows.Count > 0 Then

                If Length(Result.TipoIVA.Rows(0)("IDPedido")) = 0 Then
                    Result.TipoIVA.Rows(0)("IDPedido") = String.Empty
                End If

                If Length(Result.TipoIVA.Rows(0)("NPedido")) = 0 Then
                    Result.TipoIVA.Rows(0)("NPedido") = String.Empty
                End If

                If Length(Result.TipoIVA.Rows(0)("Factor")) = 0 Then
                    Result.TipoIVA.Rows(0)("Factor") = String.Empty
                End If

                If Length(Result.TipoIVA.Rows(0)("Importe")) = 0 Then
                    Result.TipoIVA.Rows(0)("Importe") = String.Empty
                End If

            End If

        End If
        Return Result
    End Function

#End Region

#Region "Obtener de valores por defecto para TPV"

    <Task()> _
    Public Shared Function GetIsTarifaPVPControlCaja(ByVal IDTarifa As String, ByVal services As ServiceProvider) As Boolean
        Dim dtTarifa As DataTable = New Tarifa().SelOnPrimaryKey(IDTarifa)
        If Not (dtTarifa Is Nothing OrElse dtTarifa.Rows.Count = 0) Then
            Return dtTarifa.Rows(0)("TarifaPVP")
        End If
        Return False
    End Function

    <Task()> _
    Public Shared Function NuevaVenta(ByVal data As DataNuevaVenta, ByVal services As ServiceProvider) As DataNuevaVenta

        ProcessServer.ExecuteTask(Of DataNuevaVenta)(AddressOf NuevoRegistroTPV, data, services)

        Dim IsTarifaPVP As Boolean = ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf ControlTPV.GetIsTarifaPVPControlCaja, data.CurrentData.Rows(0)("IDTarifa"), services)
        If IsTarifaPVP Then
            data.CurrentData.Rows(0)("TipoDocumento") = BusinessEnum.enumTipoDocumento.FacturaSimplificada
            data.CurrentData.Rows(0)("Ticket") = True
        Else
            data.CurrentData.Rows(0)("TipoDocumento") = BusinessEnum.enumTipoDocumento.Factura
            data.CurrentData.Rows(0)("Ticket") = False
        End If

        Dim direcDefecto As DataTable = New ClienteDireccion().SelOnPrimaryKey(data.CurrentData.Rows(0)("IDDireccion"))
        If Not (direcDefecto Is Nothing OrElse direcDefecto.Rows.Count = 0) Then
            data.CurrentData.Rows(0)("RazonSocial") = direcDefecto.Rows(0)("RazonSocial")
        End If

        data.IDContadorProvisional = New Parametro().ContadorProvisionalTPV()
        If Length(data.IDContadorProvisional) > 0 Then
            data.CurrentData.Rows(0)("IDContador") = data.IDContadorProvisional
        End If

        'Obtenemos el Contador asignado al Albaran y obtenemos el siguiente valor libre
        If Length(data.CurrentData.Rows(0)("IDContador")) > 0 Then
            Dim dtContadores As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Contador.CounterDt, GetType(AlbaranVentaCabecera).Name, services)

            Dim ListaContadores As List(Of DataRow) = (From Contador In dtContadores
                                 Where Contador("IDContador") = data.CurrentData.Rows(0)("IDContador")
                                 Select Contador).ToList()

            If Not (ListaContadores Is Nothing OrElse ListaContadores.Count = 0) Then
                data.CurrentData.Rows(0)("IDContador") = ListaContadores(0)("IDContador")
                data.CurrentData.Rows(0)("NAlbaran") = ListaContadores(0)("ValorProvisional")
            End If
        End If

        Return data
    End Function

    <Task()> _
    Public Shared Sub NuevoRegistroTPV(ByVal data As DataNuevaVenta, ByVal services As ServiceProvider)

        'Modificado Invertido Aparcado
        data.CurrentData.Rows(0)("Ticket") = True
        data.CurrentData.Rows(0)("Aparcado") = False

        data.CurrentData.Rows(0)("IDCentroGestion") = data.IDCentroGestion
        data.CurrentData.Rows(0)("IDTPV") = data.IDCaja
        data.CurrentData.Rows(0)("IDVendedor") = data.IDVendedor

        Dim oCGI As EntityInfoCache(Of CentroGestionInfo) = services.GetService(Of EntityInfoCache(Of CentroGestionInfo))()
        Dim oCentroGestionInfo As CentroGestionInfo = oCGI.GetEntity(data.CurrentData.Rows(0)("IDCentroGestion"))
        data.DescCentroGestion = oCentroGestionInfo.DescCentroGestion

        Dim oAVC As New AlbaranVentaCabecera

        oAVC.ApplyBusinessRule("IDCentroGestion", data.CurrentData.Rows(0)("IDCentroGestion"), data.CurrentData.Rows(0))

        If Length(oCentroGestionInfo.IDCliente) > 0 Then
            oAVC.ApplyBusinessRule("IDCliente", oCentroGestionInfo.IDCliente, data.CurrentData.Rows(0))
        End If


        If Length(data.CurrentData.Rows(0)("IDCentroGestion")) > 0 Then
            Dim FPago As String
            FPago = ProcessServer.ExecuteTask(Of String, String)(AddressOf ControlTPV.GetFormaPagoContadoCentroGestion, data.CurrentData.Rows(0)("IDCentroGestion"), services)
            If Length(FPago) > 0 Then
                data.CurrentData.Rows(0)("IDFormaPago") = FPago
            End If
        End If

        Dim dataCountersTPV As New DataGetContadoresTPV(data.IDCentroGestion, data.IDVendedor, data.IDCaja)
        dataCountersTPV = ProcessServer.ExecuteTask(Of DataGetContadoresTPV, DataGetContadoresTPV)(AddressOf GetContadoresTPV, dataCountersTPV, services)

        data.IDContadorAlbaranVentaTPV = dataCountersTPV.IDContadorAlbaranTPV
        data.IDContadorFacturaVentaTPV = dataCountersTPV.IDContadorFacturaTPV

        If Length(data.IDContadorAlbaranVentaTPV) > 0 Then
            data.CurrentData.Rows(0)("IDContador") = dataCountersTPV.IDContadorAlbaranTPV
        End If
    End Sub

#End Region

#Region "Búsqueda Cliente Directo"

    <Task()> _
    Public Shared Function BuscarClienteDireccion(ByVal data As DataBuscarClieDirec, ByVal services As ServiceProvider) As BusinessData
        Select Case data.TipoBusqueda
            Case enumTipoBusquedaClieDirec.Tarjeta
                Dim dtTarjeta As DataTable = New TarjetaFidelizacion().SelOnPrimaryKey(data.IDTarjeta)
                If Not (dtTarjeta Is Nothing OrElse dtTarjeta.Rows.Count = 0) Then

                    'Filtro para obtener la direccion de envio
                    Dim oFS As New Filter
                    oFS.Add("IDCliente", FilterOperator.Equal, dtTarjeta.Rows(0)("IDCliente"))
                    oFS.Add("PredeterminadaEnvio", FilterOperator.Equal, 1)
                    oFS.Add("Envio", FilterOperator.Equal, 1)

                    Dim dtCliDir As DataTable = New ClienteDireccion().Filter(oFS)

                    If Not (dtCliDir Is Nothing OrElse dtCliDir.Rows.Count = 0) Then
                        data.BDCabecera("IDCliente") = dtCliDir.Rows(0)("IDCliente")
                        data.BDCabecera("Texto") = System.DBNull.Value
                        Dim oAlbCabV As New AlbaranVentaCabecera
                        data.BDCabecera = oAlbCabV.ApplyBusinessRule("IDCliente", data.BDCabecera("IDCliente"), data.BDCabecera)
                        data.BDCabecera("IDDireccion") = dtCliDir.Rows(0)("IDDireccion")

                        Return data.BdCabecera
                    End If
                End If

            Case enumTipoBusquedaClieDirec.CifCliente
                Dim oFS As New Filter
                oFS.Add("CifCliente", FilterOperator.Equal, data.CifCliente)
                oFS.Add("Envio", FilterOperator.Equal, 1)

                Dim dtCliDir As DataTable = New ClienteDireccion().Filter(oFS)

                If Not (dtCliDir Is Nothing OrElse dtCliDir.Rows.Count = 0) Then
                    data.BDCabecera("IDCliente") = dtCliDir.Rows(0)("IDCliente")
                    data.BDCabecera("Texto") = System.DBNull.Value
                    Dim oAlbCabV As New AlbaranVentaCabecera
                    data.BDCabecera = oAlbCabV.ApplyBusinessRule("IDCliente", data.BDCabecera("IDCliente"), data.BDCabecera)
                    data.BDCabecera("IDDireccion") = dtCliDir.Rows(0)("IDDireccion")

                    Dim dtTarjFidel As DataTable = New TarjetaFidelizacion().Filter(New FilterItem("IDCliente", FilterOperator.Equal, data.BDCabecera("IDCliente")), , "MIN(IdTarjetaFidelizacion) AS IdTarjetaFidelizacion")

                    If Not (dtTarjFidel Is Nothing OrElse dtTarjFidel.Rows.Count = 0) Then
                        data.BDCabecera("IDTarjeta") = dtTarjFidel.Rows(0)("IdTarjetaFidelizacion")
                    End If

                    Return data.BdCabecera
                End If
        End Select
        Return Nothing
    End Function

#End Region

    <Task()> _
    Public Shared Function ApplyBusinessRulesAddLineaPedido(ByVal data As DataBusinesRulesImportPV, ByVal services As ServiceProvider) As BusinessData

        Dim objALV As New AlbaranVentaLinea()

        data.current = objALV.ApplyBusinessRule("IDArticulo", data.datArticulo.CodArticulo, data.current, data.context)

        If Length(data.datArticulo.IDTipoIVA) > 0 Then
            data.current("IDTipoIVA") = data.datArticulo.IDTipoIVA
        End If

        If Length(data.datArticulo.IDLineaPedido) > 0 Then
            data.current("IDLineaPedido") = data.datArticulo.IDLineaPedido
        End If

        If Length(data.datArticulo.IDPedido) > 0 Then
            data.current("IDPedido") = data.datArticulo.IDPedido
        End If

        data.current("Facturable") = data.datArticulo.Facturable
        data.current("IDTipoLinea") = data.datArticulo.TipoLineaPorDefecto

        data.current = objALV.ApplyBusinessRule("QServida", data.datArticulo.Cantidad, data.current, data.context)

        If data.current("Precio") <> data.datArticulo.Precio Then
            data.current("Precio") = data.datArticulo.Precio
        End If

        If data.current("PVP") <> data.datArticulo.PrecioPVP Then
            data.current = objALV.ApplyBusinessRule("PVP", data.datArticulo.PrecioPVP, data.current, data.context)
        End If

        Return data.current

    End Function


#Region "Métodos para el desarrollo de la librería estándar no es necesario su uso"
    <Task()> _
    Public Shared Function GetFormaPagoContadoCentroGestion(ByVal IDCentroGestion As String, ByVal services As ServiceProvider) As String
        Dim [oF] As New Filter
        [oF].Add(New StringFilterItem("IDCentroGestion", IDCentroGestion))
        [oF].Add(New StringFilterItem("PredContado", True))

        Dim dt As DataTable = New CentroGestionFormaPago().Filter([oF])
        If Not (dt Is Nothing OrElse dt.Rows.Count = 0) Then
            Return dt.Rows(0)("IDFormaPago")
        End If

    End Function
    <Task()> _
    Public Shared Function GetNAlbaranContador(ByVal data As DataGetNAlbaranCont, ByVal services As ServiceProvider) As String

        Dim DataCounters As New DataGetContadoresTPV(data.IDCentroGestion, data.IDVendedor, data.IDTPV)
        DataCounters = ProcessServer.ExecuteTask(Of DataGetContadoresTPV, DataGetContadoresTPV)(AddressOf GetContadoresTPV, DataCounters, services)

        Dim IDContadorAlbaranTPV As String = String.Empty

        IDContadorAlbaranTPV = DataCounters.IDContadorAlbaranTPV
        If Length(IDContadorAlbaranTPV) > 0 Then
            Dim DataResult As Contador.CounterTx
            DataResult = ProcessServer.ExecuteTask(Of String, Contador.CounterTx)(AddressOf Contador.CounterValueTx, IDContadorAlbaranTPV, services)

            Return DataResult.strCounterValue
        End If

    End Function

    <Task()> _
    Public Shared Function GetContadoresTPV(ByVal data As DataGetContadoresTPV, ByVal services As ServiceProvider) As DataGetContadoresTPV

        data.IDContadorAlbaranTPV = Nothing
        data.IDContadorFacturaTPV = Nothing

        If Length(data.IDVendedor) > 0 Then
            'Si tenemos definidos los contadores para el vendedor, nos devuelve estos contadores
            'sino nos devuelve los contadores definidos para el centro de gestión
            Dim oOperario As New Operario
            Dim dtOperario As DataTable

            dtOperario = oOperario.SelOnPrimaryKey(data.IDVendedor)
            If dtOperario.Rows.Count > 0 Then

                If Length(dtOperario.Rows(0)("IDContadorTicket")) > 0 Then
                    data.IDContadorAlbaranTPV = dtOperario.Rows(0)("IDContadorTicket")
                End If

                If Length(dtOperario.Rows(0)("IDContadorFactura")) > 0 Then
                    data.IDContadorFacturaTPV = dtOperario.Rows(0)("IDContadorFactura")
                End If

            End If

        End If

        If Length(data.IDCentroGestion) > 0 AndAlso Length(data.IDTPV) > 0 Then

            'Sino tenemos contador para el vendedor miramos si lo tenemos definido para el TPV-Centro Gestión
            If Length(data.IDContadorAlbaranTPV) = 0 OrElse Length(data.IDContadorFacturaTPV) = 0 Then

                Dim oPCCentroGestion As New PCCentroGestion
                Dim oFilter As New Filter
                oFilter.Add("IDCentroGestion", FilterOperator.Equal, data.IDCentroGestion)
                oFilter.Add("IDTPV", FilterOperator.Equal, data.IDTPV)

                Dim dtPCCentroGestion As DataTable = oPCCentroGestion.Filter(oFilter)
                If dtPCCentroGestion.Rows.Count > 0 Then
                    If Length(data.IDContadorAlbaranTPV) = 0 AndAlso Length(dtPCCentroGestion.Rows(0)("IDContadorTicket")) > 0 Then
                        data.IDContadorAlbaranTPV = dtPCCentroGestion.Rows(0)("IDContadorTicket")
                    End If

                    If Length(data.IDContadorFacturaTPV) = 0 AndAlso Length(dtPCCentroGestion.Rows(0)("IDContadorFactura")) > 0 Then
                        data.IDContadorFacturaTPV = dtPCCentroGestion.Rows(0)("IDContadorFactura")
                    End If
                End If
            End If
        End If

        If Length(data.IDCentroGestion) > 0 Then

            'si no tenemos contador asignado vamos al centro de gestión
            If Length(data.IDContadorAlbaranTPV) = 0 OrElse Length(data.IDContadorFacturaTPV) = 0 Then
                Dim dtCentroGestion As DataTable = New CentroGestion().SelOnPrimaryKey(data.IDCentroGestion)

                If dtCentroGestion.Rows.Count > 0 Then

                    If Length(data.IDContadorAlbaranTPV) = 0 Then
                        If Length(dtCentroGestion.Rows(0)("IDContadorAlbaranVentaTPV")) > 0 Then
                            data.IDContadorAlbaranTPV = dtCentroGestion.Rows(0)("IDContadorAlbaranVentaTPV")
                        ElseIf Length(dtCentroGestion.Rows(0)("IDContadorAlbaranVenta")) > 0 Then
                            data.IDContadorAlbaranTPV = dtCentroGestion.Rows(0)("IDContadorAlbaranVenta")
                        End If
                    End If

                    If Length(data.IDContadorFacturaTPV) = 0 Then
                        If Length(dtCentroGestion.Rows(0)("IDContadorFacturaVenta")) > 0 Then
                            data.IDContadorFacturaTPV = dtCentroGestion.Rows(0)("IDContadorFacturaVenta")
                        End If
                    End If


                End If
            End If
        End If
        Return data
    End Function

    <Task()> _
    Public Shared Function GetArticleCategories(ByVal data As String, ByVal services As ServiceProvider) As List(Of DataArticleCategories)

        Dim Result As New List(Of DataArticleCategories)

        Dim [oF] As New Filter
        If Length(data) = 0 Then
            [oF].Add(New IsNullFilterItem("IDPadre"))
        Else
            [oF].Add("IDPadre", FilterOperator.Equal, data)
        End If


        Dim oMKRC As New MKRCategoria

        Dim dt As DataTable = oMKRC.Filter([oF], "Secuencia")

        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            For Each row As DataRow In dt.Select()
                Dim DataCategory As New DataArticleCategories
                DataCategory.IDCategoria = row("IDCategoria")
                DataCategory.DescCategoria = row("DescCategoria")
                DataCategory.IDPadre = Nz(row("IDPadre"), String.Empty)
                DataCategory.Image = ProcessServer.ExecuteTask(Of String, Byte())(AddressOf SearchCategoryImage, row("IDCategoria"), services)
                DataCategory.Hijos = ProcessServer.ExecuteTask(Of String, List(Of DataArticleCategories))(AddressOf GetArticleCategories, row("IDCategoria"), services)
                DataCategory.Articulos = ProcessServer.ExecuteTask(Of String, List(Of DataArticle))(AddressOf SearchCategoryArticles, row("IDCategoria"), services)
                Result.Add(DataCategory)
            Next
        End If

        Return Result

    End Function

    <Task()> _
    Public Shared Function SearchCategoryArticles(ByVal data As String, ByVal services As ServiceProvider) As List(Of DataArticle)

        Dim Result As New List(Of DataArticle)

        Dim dt As DataTable = New MKRArticuloCategoria().Filter(New FilterItem("IDCategoria", FilterOperator.Equal, data), "IDArticulo")

        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            For Each row As DataRow In dt.Select()
                Dim ArticleInfo As EntityInfoCache(Of ArticuloInfo) = services.GetService(GetType(EntityInfoCache(Of ArticuloInfo)))
                Dim ainfo As ArticuloInfo = ArticleInfo.GetEntity(row("IDArticulo"))
                If ainfo.Venta Then
                    Dim DataArticle As New DataArticle
                    DataArticle.IDArticulo = ainfo.IDArticulo
                    DataArticle.DescArticulo = ainfo.DescArticulo
                    DataArticle.Image = ProcessServer.ExecuteTask(Of String, Byte())(AddressOf SearchArticleImage, ainfo.IDArticulo, services)
                    Result.Add(DataArticle)
                End If
            Next
            Return Result
        Else
            Return Nothing
        End If

    End Function

    <Task()> _
    Public Shared Function SearchCategoryImage(ByVal data As String, ByVal services As ServiceProvider) As Byte()

        Dim [oF] As New Filter
        [oF].Add("Clave", FilterOperator.Equal, data)
        [oF].Add("Entidad", FilterOperator.Equal, "MKRCategoria")
        [oF].Add("Predeterminado", FilterOperator.Equal, True)

        Dim dt As DataTable = New EntidadFoto().Filter([oF])
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            Return dt.Rows(0)("Foto")
        Else
            Return Nothing
        End If
    End Function

    <Task()> _
    Public Shared Function SearchArticleImage(ByVal data As String, ByVal services As ServiceProvider) As Byte()

        Dim [oF] As New Filter
        [oF].Add("Clave", FilterOperator.Equal, data)
        [oF].Add("Entidad", FilterOperator.Equal, "Articulo")
        [oF].Add("Predeterminado", FilterOperator.Equal, True)

        Dim dt As DataTable = New EntidadFoto().Filter([oF])
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            Return dt.Rows(0)("Foto")
        Else
            Return Nothing
        End If
    End Function

    <Task()> _
    Public Shared Function GetAlmacenesInfo(ByVal data As StAlmacenInfo, ByVal services As ServiceProvider) As StAlmacenInfo

        Dim [oF] As New Filter
        [oF].Add("IDArticulo", FilterOperator.Equal, data.IDArticulo)

        Dim dtAlmArticulo As DataTable = New ArticuloAlmacen().Filter([oF])

        data.StockTotal = CDbl(dtAlmArticulo.Compute("SUM(StockFisico)", String.Empty))

        [oF].Add("IDAlmacen", FilterOperator.Equal, data.IDAlmacen)
        dtAlmArticulo = New ArticuloAlmacen().Filter([oF])
        data.Stock = CDbl(dtAlmArticulo.Rows(0)("StockFisico"))

        data.DescAlmacen = New Almacen().SelOnPrimaryKey(data.IDAlmacen).Rows(0)("DescAlmacen")

        Return data
    End Function

#End Region

    Public Enum enumTipoBusquedaClieDirec
        Tarjeta
        CifCliente
        ' The customer data screen's names: by tax id, by card.
        ByCif = CifCliente
        ByArr = Tarjeta
    End Enum

    <Serializable()> _
    Public Class DataBusinesRulesImportPV
        Public current As BusinessData
        Public context As BusinessData
        Public datArticulo As DataArticuloPedidoTPV

        Public Sub New(ByVal current As BusinessData, _
                       ByVal context As BusinessData, _
                       ByVal datArticulo As DataArticuloPedidoTPV)
            Me.current = current
            Me.context = context
            Me.datArticulo = datArticulo
        End Sub
    End Class

    <Serializable()> _
    Public Class DataResultGenerarTicketPedidoTPV
        Public TickectTPV As DataTable
        Public TipoIVA As DataTable
    End Class

    <Serializable()> _
    Public Class DataGeneraTicketPedidoTPV
        Public IDPedido As Integer
    End Class

    <Serializable()> _
    Public Class DataBuscarClieDirec
        Public BDCabecera As BusinessData
        Public TipoBusqueda As Global.Cyrinex.Expertis.Business.TPV.ControlTPV.enumTipoBusquedaClieDirec = Nothing
        Public CifCliente As String
        Public IDTarjeta As String
        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub New(ByVal TipoBusqueda As Global.Cyrinex.Expertis.Business.TPV.ControlTPV.enumTipoBusquedaClieDirec, _
                       ByVal BdCabecera As BusinessData, _
                       Optional ByVal CifCliente As String = "", _
                       Optional ByVal IDTarjeta As String = "")
            Me.BDCabecera = BdCabecera
            Me.TipoBusqueda = TipoBusqueda
            Me.CifCliente = CifCliente
            Me.IDTarjeta = IDTarjeta
        End Sub
    End Class

End Class
