Option Compare Text
Imports Cyrinex.Expertis.Engine.[Global]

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
Public Class DataConsultaSIIVencimientos
    Public ContraparteNombreRazon As String
    Public ContraparteCodigoISO As String
    Public ContraparteTipoID As String
    Public ContraparteDocumentoID As String
    Public NumSerieFacturaEmisor As String
    Public FechaExpedicionFacturaEmisor As Date
    ''' <summary>
    ''' dtConsulta is not set here; it is filled after construction.
    ''' </summary>
    Public dtConsulta As DataTable

    ''' <summary>
    ''' The counterpart document, ISO code, ID type, series number and issue date identify the
    ''' invoice and are required. Only the name is optional.
    ''' </summary>
    Sub New( _
                    ByVal ContraparteDocumentoID As String, _
                    ByVal ContraparteCodigoISO As String, _
                    ByVal ContraparteTipoID As String, _
                    ByVal NumSerieFacturaEmisor As String, _
                    ByVal FechaExpedicionFacturaEmisor As Date, _
                    Optional ByVal ContraparteNombreRazon As String = "")

        Me.ContraparteDocumentoID = ContraparteDocumentoID
        Me.ContraparteCodigoISO = ContraparteCodigoISO
        Me.ContraparteTipoID = ContraparteTipoID
        Me.NumSerieFacturaEmisor = NumSerieFacturaEmisor
        Me.FechaExpedicionFacturaEmisor = FechaExpedicionFacturaEmisor
        ' An empty name is not stored, so the field stays Nothing rather than "".
        If Length(ContraparteNombreRazon) > 0 Then Me.ContraparteNombreRazon = ContraparteNombreRazon
    End Sub
End Class
