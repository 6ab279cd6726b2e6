''' <summary>
''' Carries the data for a print routine as public fields: ticket lines, payment forms and VAT types
''' as DataTables, loyalty points, payment amounts, and the till, management centre, closing and
''' date identifiers. Fields are filled either through the constructor or by assigning them
''' directly. TicketResumenCierre reads only IDTPV, IDCentroGestion, DescCentroGestion, IDCierre and
''' FechaResumen.
''' </summary>
Public Class InfoImprimirTicket

    Public TicketTPV As DataTable
    Public FormasCobro As DataTable
    Public TipoIVA As DataTable
    'Datos del vale
    Public DatosVale As DataTable

    Public PuntosVentas As Integer
    Public PuntosTotales As Integer
    Public IDTarjeta As String

    Public EsTicket As Boolean = True

    'Datos del Pago
    Public PagoTotal As Double = 0
    Public PagoEntregado As Double = 0
    Public PagoCambio As Double = 0

    Public IDTPV As String
    Public IDCentroGestion As String
    Public DescCentroGestion As String
    Public IDCierre As Integer

    Public FechaResumen As Date

    ' Impresión de datos del cliente
    Public ImprimirDatosCliente As Boolean

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Sets only the ticket, payment and points fields. IDTPV, IDCentroGestion, DescCentroGestion,
    ''' IDCierre, FechaResumen, DatosVale and ImprimirDatosCliente keep their defaults, so the
    ''' caller must assign them afterwards.
    ''' </summary>
    Public Sub New(ByVal TicketTPV As DataTable, _
                    ByVal FormasCobro As DataTable, _
                    ByVal TipoIVA As DataTable, _
                    ByVal PuntosVentas As Integer, _
                    ByVal PuntosTotales As Integer, _
                    ByVal IDTarjeta As String, _
                    ByVal EsTicket As Boolean, _
                    ByVal PagoTotal As Double, _
                    ByVal PagoEntregado As Double, _
                    ByVal PagoCambio As Double)

        Me.TicketTPV = TicketTPV
        Me.FormasCobro = FormasCobro
        Me.TipoIVA = TipoIVA
        Me.PuntosVentas = PuntosVentas
        Me.PuntosTotales = PuntosTotales
        Me.IDTarjeta = IDTarjeta
        Me.EsTicket = EsTicket
        Me.PagoTotal = PagoTotal
        Me.PagoEntregado = PagoEntregado
        Me.PagoCambio = PagoCambio

    End Sub
End Class
