' Holds a date range as two public fields, FechaDesde and FechaHasta.
Option Explicit On

Public Class DataPeriodoFechas
    Public FechaDesde As DateTime
    Public FechaHasta As DateTime
End Class
