' Carries the identity and period of one declaration (model, year, number, date range and period
' kind) as a serializable record. The full constructor fills everything except Mes and Trimestre,
' which stay Nothing, and Visualizar is False when omitted.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum

<Serializable()> Partial Public Class DataFichDeclaDatos
    Public IDDeclaracion As Integer
    Public IDModelo As String

    Public AnoDeclaracion As Integer
    Public NDeclaracion As Integer
    Public Periodo As String

    Public Mes As Nullable(Of Integer)
    Public Trimestre As Nullable(Of EnumTrimestreDeclaracion)
    Public FechaDesde As Date
    Public FechaHasta As Date

    Public PeriodoDeclaracion As enumFichPeriodoDeclaracion
    Public Visualizar As Boolean

    ''' <summary>
    ''' Leaves every field at its type default: zero, Nothing or False.
    ''' </summary>
    Public Sub New()

    End Sub
    Public Sub New(ByVal IDDeclaracion As Integer, ByVal IDModelo As String, ByVal AnoDeclaracion As Integer, ByVal NDeclaracion As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date, ByVal PeriodoDeclaracion As enumFichPeriodoDeclaracion, Optional ByVal Visualizar As Boolean = False)
        Me.IDDeclaracion = IDDeclaracion
        Me.IDModelo = IDModelo
        Me.AnoDeclaracion = AnoDeclaracion
        Me.NDeclaracion = NDeclaracion
        Me.Periodo = Me.Periodo
        Me.FechaDesde = FechaDesde
        Me.FechaHasta = FechaHasta

        Me.PeriodoDeclaracion = PeriodoDeclaracion
        Me.Visualizar = Visualizar
    End Sub
End Class
