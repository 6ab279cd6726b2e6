' Business entity bound to the tbCfgDepFormulaCaracteristica table that relies entirely on
' inherited BusinessHelper behaviour.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business


Public Class CfgDepFormulaCaracteristica
    Inherits BusinessHelper

  Private Const cnEntidad As String = "tbCfgDepFormulaCaracteristica"

  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

End Class
