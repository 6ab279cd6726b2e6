Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.BE
Imports Cyrinex.Lornezo.Engine.BE.BusinessProcesses

Namespace Lornezo.Business.RH
  ''' <summary>
  ''' Plain table binding with no validation, update or delete rules of its own.
  ''' </summary>
  Public Class RHEvalOficioEmpresa
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHEvalOficioEmpresa"

    Public Sub New()
      MyBase.New(cnEntidad)
    End Sub

  End Class
End Namespace
