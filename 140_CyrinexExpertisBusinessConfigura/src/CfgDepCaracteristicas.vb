' Business entity bound to the tbCfgDepCaracteristicas table that relies entirely on inherited
' BusinessHelper behaviour.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business


Public Class CfgDepCaracteristicas
    Inherits BusinessHelper

  Private Const cnEntidad As String = "tbCfgDepCaracteristicas"

  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

End Class
