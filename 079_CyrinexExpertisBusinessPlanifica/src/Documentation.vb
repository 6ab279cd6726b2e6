' Small payload classes, each passed as the single data argument of a Task function in General.
' DataCalcularPlazoFabrica feeds CalcularPlazoFabrica, DataObtenerEstExp feeds both
' structure-explosion tasks, DataUltFechaGrp feeds UltFechaGrp, and DataGetArticuloDetalle feeds
' GetArticuloDetalle. DataContadorRegistros is held as a service in the ServiceProvider rather
' than passed in. The Serializable marks let instances travel to and from task execution.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper

Partial Public Class General
#Region "Tipos de datos para enviar a las tareas"

    <Serializable()> _
    Public Class PlanCompraFabArt
        Public Codigo As String
        Public Plazo As Double
        Public PlazoFabrica As Double
        Public FactorFabrica As Double
        Public Comprado As Boolean
        Public Fabricado As Boolean
        Public Factor As Boolean
        Public AplicarLote As Boolean
        Public LoteMinimo As Double
    End Class

    <Serializable()> _
    Public Class NivelEstructura
        Public ID As Integer
        Public CantBrutaUnitaria As Double
        Public Plazo As Double
    End Class

    Public Class ArticuloNecesidad
        Public idArticulo As String
        Public fechaNecesidad As Date
    End Class

    ''' <summary>
    ''' In CalcularPlazoFabrica a Factor of zero returns PlazoFabrica unchanged. Otherwise a
    ''' FactorFabrica of zero prorates by Lote, and a nonzero FactorFabrica adds FactorFabrica times
    ''' Necesidad.
    ''' </summary>
    Public Class DataCalcularPlazoFabrica
        Public Necesidad As Double
        Public Factor As Double
        Public PlazoFabrica As Double
        Public FactorFabrica As Double
        Public Lote As Double

        Public Sub New(ByVal Necesidad As Double, ByVal Factor As Double, ByVal PlazoFabrica As Double, ByVal FactorFabrica As Double, ByVal Lote As Double)
            Me.Necesidad = Necesidad
            Me.Factor = Factor
            Me.PlazoFabrica = PlazoFabrica
            Me.FactorFabrica = FactorFabrica
            Me.Lote = Lote
        End Sub
    End Class

    ''' <summary>
    ''' ExplosionArticuloInfo uses IDArticulo, case-insensitively, as its cache key. Fabrica is not
    ''' part of that key, although it is sent as the second stored-procedure argument.
    ''' </summary>
    <Serializable()> _
    Public Class DataObtenerEstExp
        Public IDArticulo As String
        Public Fabrica As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDArticulo As String, ByVal Fabrica As Boolean)
            Me.IDArticulo = IDArticulo
            Me.Fabrica = Fabrica
        End Sub
    End Class


    ''' <summary>
    ''' UltFechaGrp treats a Dias of 0, 1, 7 or 30 as special cases. Any other value is used as the
    ''' step of a day grid anchored on yesterday.
    ''' </summary>
    <Serializable()> _
    Public Class DataUltFechaGrp
        Public Dias As Integer
        Public Fecha As Date

        Public Sub New()
        End Sub

        Public Sub New(ByVal Dias As Integer, ByVal Fecha As Date)
            Me.Dias = Dias
            Me.Fecha = Fecha
        End Sub
    End Class

    <Serializable()> _
    Public Class DataGetArticuloDetalle
        Public IDArticulo As String
        Public Fabrica As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDArticulo As String, ByVal Fabrica As Boolean)
            Me.IDArticulo = IDArticulo
            Me.Fabrica = Fabrica
        End Sub
    End Class

    ''' <summary>
    ''' IncrementarContadorRegistros reads this counter from the ServiceProvider and replaces it
    ''' with a new instance carrying NumRegistro + 1.
    ''' </summary>
    Class DataContadorRegistros
        Public NumRegistro As Integer

        Public Sub New(ByVal numeroRegistro As Integer)
            Me.NumRegistro = numeroRegistro
        End Sub
    End Class

#End Region

End Class

''' <summary>
''' The constructor sets only IDOrigen, IDUsuario and ViewName. The other fields stay Nothing or 0,
''' and quantities and dates are held as strings.
''' </summary>
<Serializable()> _
Public Class DataTablaPlan
    Public IDOrigen As Integer
    Public Identificador As String
    Public IDDocumento As String
    Public NDocumento As String
    Public IDArticulo As String
    Public Cantidad As String
    Public DiferenciaFechas As Integer
    Public Fecha As String
    Public CantidadOF As String
    Public FechaFin As String
    Public IDCliente As String
    Public IDUsuario As Guid
    Public ViewName As String

    Public Sub New(ByVal IDOrigen As Integer, ByVal IDUsuario As Guid, ByVal ViewName As String)
        Me.IDOrigen = IDOrigen
        Me.IDUsuario = IDUsuario
        Me.ViewName = ViewName
    End Sub
End Class
