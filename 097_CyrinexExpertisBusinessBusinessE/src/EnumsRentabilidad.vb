Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' Source of a profitability allocation (tbPartidaImputacion.TipoOrigen): purchase invoices,
    ''' sales invoices, journal entries, work reports and expenses, in the order of the allocation
    ''' screen's tabs. Each source is read through its own view (vPartidaFacturaCompra,
    ''' vPartidaFacturaVenta, vPartidaDiario, vPartidaPartesTrabajo, vPartidaGastos). The screen
    ''' names the same sources Partida...
    ''' </summary>
    Public Enum PartidaOrigen
        cnFacturaCompra = 0
        cnFacturaVenta = 1
        cnDiarios = 2
        cnPartesTrabajo = 3
        cnGastos = 4
        PartidaFacturaCompra = cnFacturaCompra
        PartidaFacturaVenta = cnFacturaVenta
        PartidaDiarioContable = cnDiarios
        PartidaPartesTrabajo = cnPartesTrabajo
        PartidaGastos = cnGastos
        Factura = cnFacturaCompra
        VentaBruta = cnFacturaVenta
        Apunte = cnDiarios
        AlbaranUni = cnPartesTrabajo
        Nomina = cnGastos
        FacturaVenta = cnFacturaVenta
    End Enum

    ''' <summary>
    ''' What an allocation is charged to (tbPartidaImputacion.TipoPartida): a customer (0) or an
    ''' article (1), the literals the allocation proposal's SQL returns.
    ''' </summary>
    Public Enum TipoPartida
        cnCliente = 0
        cnArticulo = 1
        Cliente = cnCliente
        Articulo = cnArticulo
    End Enum

    ''' <summary>Profitability by customer or by article (the view PartidaImputacion.GetRentabilidad reads).</summary>
    Public Enum RentabilidadPor
        Cliente = 0
        Articulo = 1
        PorCliente = Cliente
        PorArticulo = Articulo
    End Enum

    ''' <summary>
    ''' How profitability is grouped: by customer, zone, market or country (profitability by
    ''' customer), by article, type or family (by article).
    ''' </summary>
    Public Enum RentabilidadClasif
        Cliente = 0
        Zona = 1
        Mercado = 2
        Pais = 3
        Articulo = 4
        Tipo = 5
        Familia = 6
        Empresa = Cliente
        Fabricante = Articulo
        AgrupacionFamilias = Tipo
        GestorComercial = 7
        RepresentanteLegal = 8
        RepresentanteEcr = 9
    End Enum

End Namespace
