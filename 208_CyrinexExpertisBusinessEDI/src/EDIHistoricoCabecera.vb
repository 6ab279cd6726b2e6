' Business entity mapped to table tbEDIHistoricoCabecera; it adds no tasks, so all its behaviour
' comes from BusinessHelper.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class EDIHistoricoCabecera

    Inherits BusinessHelper

#Region " Constantes "

    Private Const cnEntidad As String = "tbEDIHistoricoCabecera"

#End Region


    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
