''' <summary>
''' A customer's loyalty card (tbTarjetaFidelizacion): the till finds the customer and its shipping
''' address from the card typed or read, and the card of a customer found by tax number.
''' </summary>
Public Class TarjetaFidelizacion
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbTarjetaFidelizacion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
