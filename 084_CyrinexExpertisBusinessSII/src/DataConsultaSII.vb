Option Compare Text
Option Explicit On
Option Strict On
''' <summary>
''' Clase para la configuracion de las consultas de facturas emitidas y recibidas
''' </summary>
''' <remarks>
'''Datos necesarios para hacer consultas SII
'''Hay que tener en cuenta que al final lo que se va a crear es una función:
'''w.SIIGestionConsultas(dtBusquedaFacturas, etc…)
'''Los datos necesarios se pasarán en la gestión de consultas del SII con una clase creada para ello
''' </remarks>
<Serializable()> _
Public Class DataConsultaSII
    Public Ejercicio As String 'En las notas pone de tipo integer.  pero al pasarlo por una DataRow se convierte a string
    Public Periodo As String 'En las notas pone de tipo integer pero al pasarlo por una DataRow se convierte a string
    Public FechaPresentacionDesde As Date
    Public FechaPresentacionHasta As Date
    Public FechaCuadreDesde As Date
    Public FechaCuadreHasta As Date
    Public FechaExpedicionDesde As Date
    Public FechaExpedicionHasta As Date
    Public FechaOperacionDesde As Date
    Public FechaOperacionHasta As Date
    Public NombreRazonConsulta As String
    Public NIFConsulta As String
    ''' <summary>
    ''' Each Specified flag says whether its paired value takes part in the query.
    ''' </summary>
    Public FacturaModificadaSpecified As Boolean
    Public FacturaModificada As Boolean
    Public EstadoCuadreSpecified As Boolean
    Public EstadoCuadre As String

    Public ContraparteNombreRazon As String
    Public ContraparteCodigoISO As String
    Public ContraparteTipoID As String
    Public ContraparteDocumentoID As String
    Public ContraparteNIFRepresentante As String

    Public NumSerieFacturaEmisor As String
    Public FechaExpedicionFacturaEmisor As Date
    ''' <summary>
    ''' The constructor never sets ClavePaginacion, NombreRazonConsulta, NIFConsulta,
    ''' IDIdentificacionElemento, ID or dtConsulta, so callers assign them afterwards. Because the
    ''' class is Serializable, anything put in ClavePaginacion must be serializable too.
    ''' </summary>
    Public ClavePaginacion As Object
    Public IDIdentificacionElemento As String
    Public ID As Integer
    Public dtConsulta As DataTable

    ''' <summary>
    ''' Date arguments default to Nothing, which for Date is Date.MinValue, not null. An unset range
    ''' bound therefore reads as Date.MinValue and has to be tested as such.
    ''' </summary>
    Sub New( _
                    Optional ByVal Ejercicio As String = "", _
                    Optional ByVal Periodo As String = "", _
                    Optional ByVal FechaPresentacionDesde As Date = Nothing, _
                    Optional ByVal FechaPresentacionHasta As Date = Nothing, _
                    Optional ByVal FacturaModificadaSpecified As Boolean = False, _
                    Optional ByVal FacturaModificada As Boolean = False, _
                    Optional ByVal EstadoCuadreSpecified As Boolean = False, _
                    Optional ByVal EstadoCuadre As String = "", _
                    Optional ByVal ContraparteNombreRazon As String = "", _
                    Optional ByVal ContraparteCodigoISO As String = "", _
                    Optional ByVal ContraparteTipoID As String = "", _
                    Optional ByVal ContraparteDocumentoID As String = "", _
                    Optional ByVal ContraparteNIFRepresentante As String = "", _
                    Optional ByVal NumSerieFacturaEmisor As String = "", _
                    Optional ByVal FechaExpedicionFacturaEmisor As Date = Nothing, _
                    Optional ByVal FechaCuadreDesde As Date = Nothing, _
                    Optional ByVal FechaCuadreHasta As Date = Nothing, _
                    Optional ByVal FechaExpedicionDesde As Date = Nothing, _
                    Optional ByVal FechaExpedicionHasta As Date = Nothing, _
                    Optional ByVal FechaOperacionDesde As Date = Nothing, _
                    Optional ByVal FechaOperacionHasta As Date = Nothing _
                    )

        Me.Ejercicio = Ejercicio
        Me.Periodo = Periodo
        Me.FechaPresentacionDesde = FechaPresentacionDesde
        Me.FechaPresentacionHasta = FechaPresentacionHasta
        Me.FechaCuadreDesde = FechaCuadreDesde
        Me.FechaCuadreHasta = FechaCuadreHasta
        Me.FechaExpedicionDesde = FechaExpedicionDesde
        Me.FechaExpedicionHasta = FechaExpedicionHasta
        Me.FechaOperacionDesde = FechaOperacionDesde
        Me.FechaOperacionHasta = FechaOperacionHasta
        Me.FacturaModificadaSpecified = FacturaModificadaSpecified
        ' When a flag is False its value is not copied. FacturaModificada then stays False, and
        ' EstadoCuadre stays Nothing rather than the "" default.
        If Me.FacturaModificadaSpecified Then Me.FacturaModificada = FacturaModificada
        Me.EstadoCuadreSpecified = EstadoCuadreSpecified
        If Me.EstadoCuadreSpecified Then Me.EstadoCuadre = EstadoCuadre
        Me.ContraparteNombreRazon = ContraparteNombreRazon
        Me.ContraparteCodigoISO = ContraparteCodigoISO
        Me.ContraparteTipoID = ContraparteTipoID
        Me.ContraparteDocumentoID = ContraparteDocumentoID
        Me.ContraparteNIFRepresentante = ContraparteNIFRepresentante
        Me.NumSerieFacturaEmisor = NumSerieFacturaEmisor
        Me.FechaExpedicionFacturaEmisor = FechaExpedicionFacturaEmisor
    End Sub
End Class
