' Business object for the tbPrevisionCentro entity, using only BusinessHelper's inherited
' behaviour.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE

Public Class PrevisionCentro
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbPrevisionCentro"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
