' Binds the tbPACElemento entity to the base business helper and adds no behaviour of its own.
Option Compare Text

Public Class PACElemento
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbPACElemento"

    Public Sub New()
        MyBase.New("tbPACElemento")

    End Sub

End Class
