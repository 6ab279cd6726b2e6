Option Compare Text
Option Explicit On
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.Attributes.FieldTypeAttribute
Imports Cyrinex.Expertis.Engine.Attributes
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.QueryConfiguration
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Comunes

''' <summary>
''' Clase que contiene los cálculos comunes a ofertas de trabajo
''' </summary>
Public Class Calculos
    ''' <summary>
    ''' Carga la tarifa a aplicar del cliente
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub GetTarifaCliente(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim Cantidad As Double = Nz(data.Current("QEstimadaConsumo"), 0)
        Dim ArticuloSelect As DataTable
        ' Nothing is loaded unless there is an article and a positive estimated quantity.
        If Length(data.Current("IDArticulo")) > 0 And Cantidad > 0 Then
            'Cálculos para las unidades de medida
            ArticuloSelect = New Articulo().SelOnPrimaryKey(data.Current("IDArticulo"))
            If Not IsNothing(ArticuloSelect) AndAlso ArticuloSelect.Rows.Count > 0 Then
                ' The quantity used for the tariff lookup is multiplied by the factor between the
                ' sale unit and the article's internal unit. A factor of 0 or less keeps the
                ' quantity as entered.
                Dim datosConversion As New ArticuloUnidadAB.DatosFactorConversion(data.Current("IDArticulo"), _
                                                            data.Current("IDUDVenta"), ArticuloSelect.Rows(0).Item("IDUDInterna"), True)
                Dim FactorConversion As Double = ProcessServer.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double) _
                                                                    (AddressOf ArticuloUnidadAB.FactorDeConversion, datosConversion, services)
                If FactorConversion > 0 Then
                    Cantidad = Cantidad * FactorConversion
                End If
                'Si no se encuentra precio con el cliente, se buscará con el precio genérico
                Dim dTarifa As New DataCalculoTarifaComercial(data.Current("IDArticulo"), Nz(data.Context("IDCliente"), Nothing), Cantidad, data.Context("Fecha"))
                Dim dValorCompra As DataTarifaComercial = ProcessServer.ExecuteTask(Of DataCalculoTarifaComercial, DataTarifaComercial)(AddressOf ProcesoComercial.TarifaComercial, dTarifa, services)
                If Not dValorCompra Is Nothing Then
                    If dValorCompra.Precio > 0 Then
                        data.Current("Precio") = dValorCompra.Precio
                        data.Current("UDValoracion") = dValorCompra.UDValoracion
                        data.Current("IDMoneda") = dValorCompra.IDMoneda
                        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AplicarFactorConversionVenta, data, services)
                    End If
                    ' Unit conversion runs before the currency change, so the exchange applies to
                    ' the price already in the sale unit. The currency change runs even when the
                    ' tariff price was not positive, and then acts on the price already on the line.
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AplicarCambioMoneda, data, services)
                    '-1898- cargar dtos
                    data.Current("Dto1") = dValorCompra.Dto1
                    data.Current("Dto2") = dValorCompra.Dto2
                    data.Current("Dto3") = dValorCompra.Dto3
                End If
                Dim Tipo As DataTable = New TipoArticulo().SelOnPrimaryKey(ArticuloSelect.Rows(0).Item("IDTipo"))
                If Not IsNothing(Tipo) AndAlso Tipo.Rows.Count > 0 Then
                    ' Special article types clear only the general discount Dto. Dto1 to Dto3 keep
                    ' their tariff values. This check runs even when no tariff was found.
                    If CBool(Tipo.Rows(0).Item("Especial")) Then
                        data.Current("Dto") = 0
                    End If
                End If
            End If
        End If
    End Sub


    <Task()> Public Shared Sub AplicarFactorConversionVenta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        '-278- se estaban usando unidades internas en ofertas, pedidos, ...
        ' para aplicar el factor se utiliza la cantidad expresada en la unidad de medida interna
        ' con el precio de la unidad
        Dim cache As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
        Dim articulo As ArticuloInfo = cache.GetEntity(data.Current("IDArticulo"))
        Dim datosConversion As New ArticuloUnidadAB.DatosFactorConversion(data.Current("IDArticulo"), _
                                                        data.Current("IDUDVenta"), articulo.IDUDInterna, True)
        Dim FactorConversion As Double = ProcessServer.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double) _
                                                                    (AddressOf ArticuloUnidadAB.FactorDeConversion, datosConversion, services)
        If FactorConversion > 0 Then
            ' Each call multiplies again, so it must run only once per freshly loaded price. A
            ' factor of 0 or less leaves Precio unchanged.
            data.Current("Precio") = data.Current("Precio") * FactorConversion
        End If
    End Sub


    <Task()> Public Shared Sub AplicarCambioMoneda(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Without IDMoneda in the context, neither the exchange nor the CalcularImportes call
        ' happens.
        If data.Context.ContainsKey("IDMoneda") Then
            If Length(data.Current("IDMoneda")) > 0 Then
                ' Appending String.Empty turns Nothing into "", so two missing currencies count as
                ' equal. Under Option Compare Text the comparison ignores case.
                If data.Context("IDMoneda") & String.Empty <> data.Current("IDMoneda") & String.Empty Then

                    ' The price is copied into a separate BusinessData for CambioMoneda, and the
                    ' converted value is read back from it.
                    Dim drPrecio As New BusinessData
                    drPrecio.Item("Precio") = data.Current("Precio")

                    ' A missing date is passed as Date.MinValue.
                    Dim dataMoneda As New DataCambioMoneda(drPrecio, data.Current("IDMoneda"), data.Context("IDMoneda"), Nz(data.Context("Fecha"), Date.MinValue))
                    ProcessServer.ExecuteTask(Of DataCambioMoneda)(AddressOf NegocioGeneral.CambioMoneda, dataMoneda, services)

                    data.Current("Precio") = dataMoneda.Row.Item("Precio")

                End If
            End If

            ' Amounts are recalculated whenever the context has a currency, even when no exchange
            ' was needed.
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf NegocioGeneral.CalcularImportes, data, services)
        End If
    End Sub
    ''' <summary>
    ''' Carga del costo unitario y el del proveedor
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub GetTarifaProveedor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim Cantidad As Double = Nz(data.Current("QEstimadaConsumo"), 0)
        ' The supplier tariff is used only with an article, a supplier and a positive quantity.
        If Length(data.Current("IDArticulo")) > 0 And Cantidad > 0 And Length(data.Current("IDProveedor")) > 0 Then

            Dim dTarifa As New DataCalculoTarifaCompra(data.Current("IDArticulo"), data.Current("IDProveedor"), Cantidad)
            ProcessServer.ExecuteTask(Of DataCalculoTarifaCompra, DataTarifaCompra)(AddressOf ProcesoCompra.TarifaCompra, dTarifa, services)
            ' CosteUdInterna keeps the supplier price before unit conversion.
            ' AplicarFactorConversionCoste scales only CosteUnitario and CosteProveedor, so this
            ' copy must be taken first.
            data.Current("CosteUnitario") = dTarifa.DatosTarifa.Precio
            data.Current("CosteProveedor") = dTarifa.DatosTarifa.Precio
            data.Current("CosteUdInterna") = data.Current("CosteUnitario")
            ' A zero tariff price skips unit conversion.
            If data.Current("CosteUnitario") > 0 Then
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AplicarFactorConversionCoste, data, services)
            End If
        Else
            ' Taken before GetUDCostesProveedor, which rewrites CosteUnitario.
            data.Current("CosteUdInterna") = data.Current("CosteUnitario")
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GetUDCostesProveedor, data, services)
            ' The supplier cost takes the unit cost computed there. ImpCosteOferta, which
            ' GetUDCostesProveedor may have set, also reflects that cost.
            data.Current("CosteProveedor") = data.Current("CosteUnitario")
        End If
    End Sub
    ''' <summary>
    ''' Función que actualiza los precios de coste en dependencia de las unidades de medida
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub GetUDCostesProveedor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim cache As EntityInfoCache(Of ArticuloProveedorInfo) = services.GetService(Of EntityInfoCache(Of ArticuloProveedorInfo))()
        Dim ArticuloPrv As ArticuloProveedorInfo = cache.GetEntity(data.Current("IDProveedor"), data.Current("IDArticulo"))
        If Not ArticuloPrv.IDArticulo Is Nothing Then
            Dim datosConversion As New ArticuloUnidadAB.DatosFactorConversion(data.Current("IDArticulo"), _
                                                        data.Current("IDUDVenta"), ArticuloPrv.IDUDCompra, True)
            Dim FactorConversion As Double = ProcessServer.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double) _
                                                                (AddressOf ArticuloUnidadAB.FactorDeConversion, _
                                                                datosConversion, services)
            ' Unlike the other conversions, a factor of 0 or less sets the cost to 0 instead of
            ' keeping it.
            If FactorConversion > 0 Then
                data.Current("CosteUnitario") = ArticuloPrv.Precio * FactorConversion

            Else
                data.Current("CosteUnitario") = 0
            End If

            ' This cost amount is plain quantity times unit cost, with no purchase discounts.
            data.Current("ImpCosteOferta") = data.Current("QEstimadaConsumo") * data.Current("CosteUnitario")
        Else
            'buscamos en la tabla articulo y sustituimos el ultimo movimiento por el precio unidadinterna del articulo
            Dim cacheArticulo As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
            Dim Articulo As ArticuloInfo = cacheArticulo.GetEntity(data.Current("IDArticulo"))
            If Not Articulo.IDArticulo Is Nothing Then
                Dim datosConversionArt As New ArticuloUnidadAB.DatosFactorConversion(data.Current("IDArticulo"), _
                                                           data.Current("IDUDVenta"), Articulo.IDUDInterna, True)

                Dim FactorConversionArt As Double = ProcessServer.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double) _
                                                                    (AddressOf ArticuloUnidadAB.FactorDeConversion, datosConversionArt, services)
                ' With no usable factor, neither cost nor cost amount is touched.
                If FactorConversionArt > 0 Then
                    'conversion Art tenemos el precio enla unidad interna por lo tanto hay que realizar la siguiente modif
                    'antes coste=10/0,06=166,666
                    'Ahora coste=10*0,06=60
                    'el dato se carga en la unidad interna en el cliente y se necesita q se va en la de venta por lo q
                    'se necesita el convertirlo
                    'conversionCantidad tenemos el coste del material enla unidad interna del articulo pero en la de venta.
                    'Buscamos el último movimiento de almacén de entradas
                    Dim Almacen As String = ProcessServer.ExecuteTask(Of DataArtAlm, String)(AddressOf ArticuloAlmacen.AlmacenPredeterminadoArticulo, New DataArtAlm(data.Current("IDArticulo")), services)
                    'le pasamos el último movimiento de entrada del almacen =1
                    Dim DataPrecioMovimiento As New ProcesoStocks.DataPrecioMovimiento(data.Current("IDArticulo"), _
                                                                                        Almacen, _
                                                                                        data.Current("FechaOferta"), _
                                                                                        data.Current("QEstimadaConsumo"), _
                                                                                        enumtpmTipoMovimiento.Entrada, 0)
                    Dim h As Hashtable = ProcessServer.ExecuteTask(Of ProcesoStocks.DataPrecioMovimiento, Hashtable)(AddressOf ProcesoStocks.PrecioMovimiento, DataPrecioMovimiento, services)
                    'Si no hay ningun último movimiento se coge el germen
                    If Not h Is Nothing AndAlso h("PrecioA") <> 0 Then
                        'ahora hay q convertir el precio del último movimiento de a la monunidad;especial si corresponde
                        data.Current("CosteUnitario") = h("PrecioA") * FactorConversionArt
                    Else
                        ' The standard price is converted with the same unit factor.
                        data.Current("CosteUnitario") = Articulo.PrecioEstandarA * FactorConversionArt
                    End If
                    data.Current("ImpCosteOferta") = data.Current("QEstimadaConsumo") * data.Current("CosteUnitario")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Aplica la conversión entre unidades internas y de compra al costo cargado
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub AplicarFactorConversionCoste(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim cache As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
        Dim cachePrv As EntityInfoCache(Of ArticuloProveedorInfo) = services.GetService(Of EntityInfoCache(Of ArticuloProveedorInfo))()
        Dim articulo As ArticuloInfo = cache.GetEntity(data.Current("IDArticulo"))
        Dim proveedor As ArticuloProveedorInfo = cachePrv.GetEntity(data.Current("IDProveedor"), data.Current("IDArticulo"))
        ' Under Option Compare Text, unit codes differing only in case count as the same unit.
        If articulo.IDUDInterna <> proveedor.IDUDCompra Then
            Dim datosConversion As New ArticuloUnidadAB.DatosFactorConversion(data.Current("IDArticulo"), _
                                                        articulo.IDUDInterna, proveedor.IDUDCompra, True)
            Dim FactorConversion As Double = ProcessServer.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double) _
                                                                (AddressOf ArticuloUnidadAB.FactorDeConversion, _
                                                                datosConversion, services)
            If FactorConversion > 0 Then
                data.Current("CosteUnitario") = data.Current("CosteUnitario") * FactorConversion
                data.Current("CosteProveedor") = data.Current("CosteProveedor") * FactorConversion
            End If
            'Si la unidades de compra vienen vacias relacionamos la de compra con la udvaloracion
        ElseIf Length(proveedor.IDUDCompra) > 0 AndAlso data.Current("IDUDVenta") <> proveedor.IDUDCompra Then
            Dim datosConversion As New ArticuloUnidadAB.DatosFactorConversion(data.Current("IDArticulo"), _
                                                        data.Current("IDUDVenta"), proveedor.IDUDCompra, True)
            Dim FactorConversion As Double = ProcessServer.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double) _
                                                                (AddressOf ArticuloUnidadAB.FactorDeConversion, _
                                                                datosConversion, services)
            If FactorConversion > 0 Then
                data.Current("CosteUnitario") = data.Current("CosteUnitario") * FactorConversion
                data.Current("CosteProveedor") = data.Current("CosteProveedor") * FactorConversion
            End If
        Else
            ' CosteUdInterna is reset only when no conversion branch applies.
            data.Current("CosteUdInterna") = data.Current("CosteUnitario")
        End If
    End Sub

    ''' <summary>
    ''' Calcula el precio de venta a partir del costo y el margen
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub CalcularPrecioVenta(ByVal data As datosCalculoPrecioVenta, _
                                                     ByVal services As ServiceProvider)
        ' A freshly built datosCalculoPrecioVenta always has Precio 0, so through CalcularImporte
        ' this always proceeds.
        If data.Precio = 0 Then
            ' The unit cost goes through the sale discounts first, and the margin is applied on
            ' the discounted result.
            Dim dat As New datosAplicarDtos(data.CosteUnitario, data.Cantidad, data.UDValoracion, _
                                            data.Dto1, data.Dto2, data.Dto3, data.Dto)
            Dim ofertaTrabajo As Double = ProcessServer.ExecuteTask(Of datosAplicarDtos, Double)(AddressOf AplicarDtos, dat, services)
            Dim dato As New datosAplicarMargen(ofertaTrabajo, data.Margen)
            ProcessServer.ExecuteTask(Of datosAplicarMargen)(AddressOf AplicarMargen, dato, services)
            ' When AplicarMargen sets Cancel, the price on the line is left as it was.
            If Not dato.Cancel Then
                data.Precio = dato.Venta
                data.Current("Precio") = dato.Venta
            End If
        End If
    End Sub
    ''' <summary>
    ''' Aplica los descuentos a un precio
    ''' </summary>
    ''' <param name="data">importe a que aplicar, datos de descuentos</param>
    ''' <param name="services">servicios</param>
    ''' <returns>importe con los descuentos aplicados</returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function AplicarDtos(ByVal data As datosAplicarDtos, _
                                                    ByVal services As ServiceProvider) As Double
        Dim old As Double
        ' Discounts compound rather than add. Example: Cantidad 10, UDValoracion 1, Precio 5 gives
        ' 50; Dto1 10 leaves 45, then Dto2 10 leaves 40.5, not 40. With UDValoracion 0 the Double
        ' division gives Infinity, or NaN when Cantidad is also 0.
        Dim Nuevo As Double = data.Cantidad / data.UDValoracion * data.Precio

        ' Each percentage is taken from the amount left after the previous discount.
        old = Nuevo * data.Dto1 / 100
        Nuevo = Nuevo - old

        old = Nuevo * data.Dto2 / 100
        Nuevo = Nuevo - old

        old = Nuevo * data.Dto3 / 100
        Nuevo = Nuevo - old

        old = Nuevo * data.Dto / 100
        Nuevo = Nuevo - old
        Return Nuevo
    End Function
    ''' <summary>
    ''' Calcula el importe de una línea del movimiento
    ''' </summary>
    ''' <param name="data">datos requeridos</param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub CalcularImporte(ByVal data As DatosCalcularImporte, _
                                               ByVal services As ServiceProvider)
        Dim cosAyB As Double
        Dim afDto As datosAplicarDtos
        Dim afDtoComp As datosAplicarDtos
        If data.Precio = 0 Then
            Dim dat As New datosCalculoPrecioVenta(data.Current)
            ' The price is that of one valuation unit, not of the line's quantity.
            dat.Cantidad = dat.UDValoracion
            ProcessServer.ExecuteTask(Of datosCalculoPrecioVenta)(AddressOf CalcularPrecioVenta, dat, services)
            data.Precio = Nz(dat.Precio, 0)
        End If
        afDto = New datosAplicarDtos(data.Precio, data.Cantidad, data.UDValoracion, data.Dto1, _
                                     data.Dto2, data.Dto3, data.Dto)
        cosAyB = ProcessServer.ExecuteTask(Of datosAplicarDtos, Double)(AddressOf AplicarDtos, afDto, services)
        ' The cost amount uses only the purchase discounts DtoComp1 to DtoComp3. The general
        ' discount is forced to 0.
        afDtoComp = New datosAplicarDtos(data.CosteUnitario, data.Cantidad, data.UDValoracion, _
                                         data.DtoComp1, data.DtoComp2, data.DtoComp3, 0)
        data.Current("ImpCosteOferta") = ProcessServer.ExecuteTask(Of datosAplicarDtos, Double) _
                                         (AddressOf AplicarDtos, afDtoComp, services)
        data.Current("ImpOfertaVenta") = cosAyB

        ' The margin is computed from the two amounts just written. Null values are read as 0.
        Dim dat2 As New DatosCalculoMargen(Nz(data.Current("ImpOfertaVenta"), 0), _
                                           Nz(data.Current("ImpCosteOferta"), 0))
        data.Current("MargenOfertaTrabajo") = ProcessServer.ExecuteTask(Of DatosCalculoMargen, Double) _
                                              (AddressOf CalcularMargen, dat2, services)
        data.Current("Precio") = data.Precio

        ' The new BusinessRuleData shares the same Current and Context, so CalcularImportesAyB
        ' writes to the same line.
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Datos.CalcularImportesAyB, _
                                                       New BusinessRuleData With {.Current = data.Current, _
                                                                                  .Context = data.Context}, _
                                                       services)
    End Sub

#Region "Clases de datos"

    ''' <summary>
    ''' Parameters for the sale price and amount calculations, read from the line.
    ''' </summary>
    Public Class datosCalculoPrecioVenta
        Public Current As IPropertyAccessor
        ''' <summary>
        ''' The defaults of 1 for Cantidad, CosteUnitario and UDValoracion apply only when the
        ''' column is absent. A present but null Cantidad or CosteUnitario becomes 0, while a null
        ''' UDValoracion becomes 1.
        ''' </summary>
        Public Cantidad As Double = 1
        Public CosteUnitario As Double = 1
        Public Margen As Double
        Public Importe As Double
        Public ImporteVenta As Double
        Public Precio As Double = 0
        Public Dto1 As Double
        Public Dto2 As Double
        Public Dto3 As Double
        Public Dto As Double
        Public DtoComp1 As Double
        Public DtoComp2 As Double
        Public DtoComp3 As Double
        Public UDValoracion As Integer = 1
        Public Sub New(ByVal Current As IPropertyAccessor)
            Me.Current = Current
            If Current.ContainsKey("QEstimadaConsumo") Then Cantidad = Nz(Current("QEstimadaConsumo"), 0)
            If Current.ContainsKey("CosteUnitario") Then CosteUnitario = Nz(Current("CosteUnitario"), 0)
            ' The price always starts at 0, whatever the line holds.
            Precio = 0
            Importe = Nz(Current("ImpCosteOferta"), 0)
            ImporteVenta = Nz(Current("ImpOfertaVenta"), 0)
            Margen = Nz(Current("MargenOfertaTrabajo"), 0)
            Dto1 = Nz(Current("Dto1"), 0)
            Dto2 = Nz(Current("Dto2"), 0)
            Dto3 = Nz(Current("Dto3"), 0)
            Dto = Nz(Current("Dto"), 0)
            DtoComp1 = Nz(Current("DtoComp1"), 0)
            DtoComp2 = Nz(Current("DtoComp2"), 0)
            DtoComp3 = Nz(Current("DtoComp3"), 0)
            If Current.ContainsKey("UDValoracion") Then UDValoracion = Nz(Current("UDValoracion"), 1)
        End Sub
    End Class

    ''' <summary>
    ''' Estructura para poder llamar la función que calcula precios
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> Public Class datosAplicarDtos
        Public Precio As Double
        Public Cantidad As Double
        Public UDValoracion As Integer
        Public Dto1 As Double
        Public Dto2 As Double
        Public Dto3 As Double
        Public Dto As Double
        Public Sub New(ByVal Precio As Double, ByVal Cantidad As Double, ByVal UDValoracion As Integer, _
                        ByVal Dto1 As Double, ByVal Dto2 As Double, ByVal Dto3 As Double, _
                        ByVal Dto As Double)
            Me.Precio = Precio
            Me.Cantidad = Cantidad
            Me.UDValoracion = UDValoracion
            Me.Dto1 = Dto1
            Me.Dto2 = Dto2
            Me.Dto3 = Dto3
            Me.Dto = Dto
        End Sub
    End Class

    ''' <summary>
    ''' Adds the context and, when the line has one, its stored price.
    ''' </summary>
    Public Class DatosCalcularImporte
        Inherits Calculos.datosCalculoPrecioVenta
        Public Context As IPropertyAccessor
        Public Sub New(ByVal data As BusinessRuleData)
            MyBase.New(data.Current)
            Me.Context = data.Context
            If Current.ContainsKey("Precio") Then
                Me.Precio = Nz(data.Current("Precio"), 0)
            Else
                ' Without a Precio column, the sale amount stands in for the price and the cost
                ' amount for the unit cost.
                Me.Precio = Me.ImporteVenta
                Me.CosteUnitario = Me.Importe
            End If
        End Sub
    End Class

#End Region

End Class
