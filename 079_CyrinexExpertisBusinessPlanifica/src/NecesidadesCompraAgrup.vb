' Gives the current session user access to their own rows in the grouped purchase-needs table. It
' can read those rows or delete them all at once, and every query is keyed on the session's user
' ID.
Option Compare Text
#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

#End Region

Public Class NecesidadesCompraAgrup
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Constants"

    Private Const cnEntidad As String = "TbPlanifNecesidadesCompraAgrup"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

    <Task()> Public Shared Sub BorrarComprasAgrup(ByVal data As Object, ByVal services As ServiceProvider)
        ' Deletes every row of the session user in one statement and leaves other users' rows in
        ' place. The user ID is placed into the SQL text as a quoted string.
        AdminData.Execute("DELETE FROM tbPlanifNecesidadesCompraAgrup WHERE IDUsuario = '" & AdminData.GetSessionInfo.UserID.ToString & "'", ExecuteCommand.Execute, False)
    End Sub

    <Task()> Public Shared Function ObtenerNecCompAgrup(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim oNecCompAgrup As NecesidadesCompraAgrup = New NecesidadesCompraAgrup
        Return oNecCompAgrup.Filter(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID), Nothing, Nothing)
    End Function

End Class
