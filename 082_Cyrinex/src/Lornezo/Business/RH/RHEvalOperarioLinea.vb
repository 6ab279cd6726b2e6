' Business entity bound to tbRHEvalOperarioLinea, used by RHEvalOperario to store one evaluation
' line per company value.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Namespace Expertis.Business.RH
  Public Class RHEvalOperarioLinea
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHEvalOperarioLinea"

    Public Sub New()
      MyBase.New(cnEntidad)
    End Sub

  End Class
End Namespace
