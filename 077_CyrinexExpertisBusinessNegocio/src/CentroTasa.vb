''' <summary>
''' The rates of a centre (tbCentroTasa, keyed by IDCentro and IDTasa): the execution, preparation and
''' labour values the rate gives the centre from FechaDesde to FechaHasta, and whether it is in force
''' (IDEstado); kept in the rates tab of the centre screen (158 MntoCentro), whose totals add the
''' rates in force.
''' </summary>
Public Class CentroTasa
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbCentroTasa"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
