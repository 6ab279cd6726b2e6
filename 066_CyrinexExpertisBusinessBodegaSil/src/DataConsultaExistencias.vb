' Serializable query criteria for the stock query, extending DataConsulta with a product
' description, a unit, and update-range filters. Properties inherited from DataConsulta, such as
' Caees, Nifees and the product codes, are the ones read when BdgSilicieConsultaExistencias builds
' its message.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum

<System.Serializable()> _
Public Class DataConsultaExistencias
    Inherits DataConsulta

    Private _descripcionProducto As String
    Public Property DescripcionProducto() As String
        Get
            Return _descripcionProducto
        End Get
        Set(ByVal Value As String)
            _descripcionProducto = Value
        End Set
    End Property

    Private _unidad As String
    Public Property Unidad() As String
        Get
            Return _unidad
        End Get
        Set(ByVal Value As String)
            _unidad = Value
        End Set
    End Property

#Region "Entrada/filtrar desde - hasta"

    ''' <summary>
    ''' Held as a String, so no numeric format is enforced on the entry reference.
    ''' </summary>
    Private _ultimoAsientoActualizacion As String
    Public Property UltimoAsientoActualizacion() As String
        Get
            Return _ultimoAsientoActualizacion
        End Get
        Set(ByVal Value As String)
            _ultimoAsientoActualizacion = Value
        End Set
    End Property

    ''' <summary>
    ''' Nullable, so an unset date (HasValue False) can be told apart from a real one; the same
    ''' holds for FechaActualizacionHasta.
    ''' </summary>
    Private _fechaActualizacionDesde As Nullable(Of Date)
    Public Property FechaActualizacionDesde() As Nullable(Of Date)
        Get
            Return _fechaActualizacionDesde
        End Get
        Set(ByVal Value As Nullable(Of Date))
            _fechaActualizacionDesde = Value
        End Set
    End Property

    Private _fechaActualizacionHasta As Nullable(Of Date)
    Public Property FechaActualizacionHasta() As Nullable(Of Date)
        Get
            Return _fechaActualizacionHasta
        End Get
        Set(ByVal Value As Nullable(Of Date))
            _fechaActualizacionHasta = Value
        End Set
    End Property

#End Region

End Class
