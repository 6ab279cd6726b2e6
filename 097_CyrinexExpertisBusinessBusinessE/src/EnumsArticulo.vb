' Operations of the item update screens (004 Articulos: CIActPrecioEstandar, CIActPrecioEstandarClte,
' CIActPrecioEstandarProv, CIActPrecioEstandarSubcProv, CIActPlazo, CIActPuntoPedido, CIActLoteMinimo).
' Their texts are rows of xEnumerate, which the screens' operation boxes list through EnumData.
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>Standard price update: the price typed per line, or a rise or a cut by a percentage.</summary>
    Public Enum enumPrecioEstandar
        Nuevo_Precio = 0
        Incremento = 1
        Descuento = 2
    End Enum

    ''' <summary>
    ''' Customer price lines: the price typed per line (ValorAbs), the item's standard price plus a
    ''' percentage (Porcentaje_), a rise or a cut by a percentage, one of the three discounts, or the
    ''' item's last purchase price or the last price sold to the customer.
    ''' </summary>
    Public Enum enumPrecioClte
        ValorAbs = 0
        Porcentaje_ = 1
        Incremento = 2
        Decremento = 3
        DescuentoTarifa = 4
        DescuentoAdicional = 5
        DescuentoGnrtc = 6
        UltimaCompra = 7
        UltimaVenta = 8
    End Enum

    ''' <summary>
    ''' Supplier price lines: the price typed per line (Manual), a rise by a percentage (plain, on the
    ''' price with the item's VAT, or rounded to whole units), one or all of the discounts, or the net
    ''' price of the first discount (Formula1) or of the three (Formula3) taken into the price.
    ''' </summary>
    Public Enum enumPrecioProv
        Manual = 0
        Porcentaje = 1
        PorcentajeIVA = 2
        PorcentajeYRedondeo = 3
        Descuento1 = 4
        Descuento2 = 5
        Descuento1y2y3 = 6
        Formula1 = 7
        Formula3 = 8
    End Enum

    ''' <summary>Subcontracting supplier lines: a rise by a percentage, the price typed per line, or the ledger account.</summary>
    Public Enum enumPrecioSubcProv
        normal = 0
        actJanto = 1
        contable = 2
    End Enum

    ''' <summary>
    ''' Lead times: the days typed per line (Normal), one number of days for every line (DiasCompra),
    ''' the manufacturing days worked out from the item's lot and daily capacity (DiasFabrica), or the
    ''' purchase days plus the item's quality inspection days (DiasCalidad).
    ''' </summary>
    Public Enum enumPlazo
        Normal = 0
        DiasCompra = 1
        DiasFabrica = 2
        DiasCalidad = 3
    End Enum

    ''' <summary>Order point of an item in a warehouse: the value typed per line, or one value for every line.</summary>
    Public Enum enumPuntoPedido
        PorLinea = 0
        Unico = 1
    End Enum

    ''' <summary>Minimum lot of an item in a warehouse: the value typed per line, or one value for every line.</summary>
    Public Enum enumLoteMinimo
        PorLinea = 0
        Unico = 1
    End Enum
End Namespace
