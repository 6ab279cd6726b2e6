' A planning request header that adds a response deadline from the row and sets its origin to
' Planificacion.
Option Compare Text
Option Strict On
Option Explicit On 

Imports Cyrinex.Expertis.Engine.BE

Public Class SolCabCompraPlanif
    Inherits SolCabCompra

    Public Sub New(ByVal oRow As DataRow)
        MyBase.New(oRow)

        FechaTopeResp = CDate(oRow("FechaTopeResp"))
        ' This origin makes OnException label errors as "Planificación".
        Origen = enumOrigenSolicitudCompra.Planificacion
    End Sub

End Class
