Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.BE
Imports Cyrinex.Lornezo.Engine.BE.BusinessProcesses

Namespace Lornezo.Business.RH
  ''' <summary>
  ''' A rating line of a review, with no rules beyond the base class.
  ''' </summary>
  Public Class RHEvalOperarioLinea
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHEvalOperarioLinea"

    Public Sub New()
      MyBase.New(cnEntidad)
    End Sub

  End Class
End Namespace
