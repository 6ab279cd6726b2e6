' Manages the per-user manufacturing-needs table. New rows get zero defaults through the add-new
' process, and reads return only the session user's rows. Deletes target either one need number or
' one plan line, and both are also limited to the session user, so rows of other users are never
' removed.
Option Compare Text
#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

#End Region

Public Class NecesidadesFabricacion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Constants"

    Private Const cnEntidad As String = "TbPlanifNecesidadesFabricacion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Tareas de guardado "

    ''' <summary>
    ''' Adds FillDefaultValues to the add-new process after the base class has registered its own
    ''' tasks, so every new row of this entity passes through it.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    ''' <summary>
    ''' Starts a new row with zero quantities, stock, flags and period values, and Guid.Empty as the
    ''' plan line, so a need not tied to any plan line still has a value. IDUsuario is not set here.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        data("Identificador") = 0
        data("StockInicial") = 0
        data("StockFinal") = 0
        data("Cantidad") = 0
        data("CantidadNeta") = 0
        data("Necesidad") = 0
        data("OrigenPlanProductos") = 0
        data("CreadaOrden") = 0
        data("Semana") = 0
        data("Mes") = 0
        data("IDLineaPlan") = Guid.Empty
        data("IDGrupo") = 0
        data("Plazo") = 0
    End Sub

#End Region

    <Task()> Public Shared Function ObtenerNecFabricacion(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim oNecFabricacion As NecesidadesFabricacion = New NecesidadesFabricacion
        Return oNecFabricacion.Filter(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID), Nothing, Nothing)
    End Function

    ''' <summary>
    ''' Deletes the need whose IDNecesidad equals IDLineaNec, but only for the session user.
    ''' ComposeFilter joins both filter items into one WHERE clause, so the same need number
    ''' belonging to another user is kept.
    ''' </summary>
    <Task()> Public Shared Sub BorrarNecFabricacion(ByVal IDLineaNec As Integer, ByVal services As ServiceProvider)
        Dim fil As New Filter
        fil.Add(New NumberFilterItem("IDNecesidad", FilterOperator.Equal, IDLineaNec))
        fil.Add(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID))
        AdminData.Execute("DELETE  FROM tbPlanifNecesidadesFabricacion WHERE " & AdminData.ComposeFilter(fil), ExecuteCommand.Execute, False)
    End Sub

    ''' <summary>
    ''' Works like BorrarNecFabricacion but is keyed on the plan line Guid, so all of the session
    ''' user's needs for that plan line go in one statement.
    ''' </summary>
    <Task()> Public Shared Sub BorrarNecFabricacionLineaPlan(ByVal IDLineaPlan As Guid, ByVal services As ServiceProvider)
        Dim fil As New Filter
        fil.Add(New GuidFilterItem("IDLineaPlan", FilterOperator.Equal, IDLineaPlan))
        fil.Add(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID))
        AdminData.Execute("DELETE  FROM tbPlanifNecesidadesFabricacion WHERE " & AdminData.ComposeFilter(fil), ExecuteCommand.Execute, False)
    End Sub


End Class
