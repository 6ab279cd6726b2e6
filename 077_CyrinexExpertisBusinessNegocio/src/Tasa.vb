''' <summary>
''' The rates a centre's costs are valued at (tbMaestroTasa: a description, the kind of cost, fixed or
''' variable (TipoCosteFV) and direct or indirect (TipoCosteDI), and its value ValorTasaA); the centre
''' screen (158 MntoCentro) picks them for the centre's rates.
''' </summary>
Public Class Tasa
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbMaestroTasa"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
