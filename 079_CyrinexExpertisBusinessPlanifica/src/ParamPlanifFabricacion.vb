' Stores each user's manufacturing-planning parameters in tbPlanifParamFabricacion, following the
' same pattern as the purchase parameters. New rows get the session user, zeroed options and
' today's date, and reads go through an EntityInfoCache keyed by user ID. Edited tables are saved
' through the base Update.
Option Compare Text
#Region "Imports"

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE

#End Region


Public Class ParamPlanifFabricacion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Constants"

    Private Const cnEntidad As String = "tbPlanifParamFabricacion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Tareas de guardado "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    ''' <summary>
    ''' Like the purchase defaults, but also zeroes PorcentajeRechazo. It does not set
    ''' IncluirOrdenesCompraIntermedios or IncluirSolicitudesCompra, because those columns belong to
    ''' the purchase parameters. FechaHasta starts at today's date with no time part.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        data("IDUsuario") = AdminData.GetSessionInfo.UserID
        data("IncluirPrevisionesVenta") = 0
        data("IncluirOrdenesCompra") = 0
        data("IncluirProgramasVenta") = 0
        data("IncluirPedidosVenta") = 0
        data("IncluirOFs") = 0
        data("IncluirOFsIntermedios") = 0
        data("IncluirNecesidadesObra") = 0
        data("IncluirNecesidadesMantenimiento") = 0
        data("IncluirProgramasCompra") = 0
        data("IncluirProgramasCompraIntermedios") = 0
        data("AgruparOrdenesEnCurso") = 0
        data("AgruparNuevasOrdenes") = 0
        data("CalculoSencillo") = 0
        data("ImportarTablas") = 0
        data("DiasAgrupacion") = 0
        data("StockSeguridad") = 0
        data("ConsiderarLote") = 0
        data("PorcentajeRechazo") = 0
        data("FechaHasta") = Today.Date
    End Sub

#End Region

    ''' <summary>
    ''' Fetches the session user's entity from the EntityInfoCache in the services, keyed by user
    ''' ID. Loading ParamPlanifFabricacionInfo raises an error when that user has no parameter row.
    ''' </summary>
    <Task()> Public Shared Function ObtenerParametrosFabricacion(ByVal data As Object, ByVal services As ServiceProvider) As ParamPlanifFabricacionInfo
        Dim objCache As EntityInfoCache(Of ParamPlanifFabricacionInfo) = services.GetService(Of EntityInfoCache(Of ParamPlanifFabricacionInfo))()
        Dim oParams As ParamPlanifFabricacionInfo = objCache.GetEntity(AdminData.GetSessionInfo.UserID)
        Return oParams
    End Function


    ''' <summary>
    ''' Passes the whole table to the base Update on a new instance; no update tasks are added by
    ''' this class.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarParamFabricacion(ByVal DtParams As DataTable, ByVal services As BusinessProcesses.ServiceProvider)
        Dim oParams As New ParamPlanifFabricacion
        oParams.Update(DtParams)
    End Sub
End Class
