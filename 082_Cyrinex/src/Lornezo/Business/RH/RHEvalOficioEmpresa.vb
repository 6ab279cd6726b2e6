' Business entity bound to the tbRHEvalOficioEmpresa table, registering no tasks beyond those of
' BusinessHelper.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Namespace Expertis.Business.RH
  Public Class RHEvalOficioEmpresa
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHEvalOficioEmpresa"

    Public Sub New()
      MyBase.New(cnEntidad)
    End Sub

  End Class
End Namespace
