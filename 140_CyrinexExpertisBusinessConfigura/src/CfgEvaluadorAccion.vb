' Business entity whose only behaviour is binding BusinessHelper to the entity name passed to its
' constructor.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine

Public Class CfgEvaluadorAccion
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbCfgEvaluadorAccion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
