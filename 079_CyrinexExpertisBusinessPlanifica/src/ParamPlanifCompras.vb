' Stores each user's purchase-planning parameters in tbPlanifParamCompra. New rows start with the
' session user, every include and grouping option at 0, and today's date as FechaHasta. Reads go
' through an EntityInfoCache supplied by the service provider and keyed by user ID. Edited tables
' are saved through the base Update.
Option Compare Text
#Region "Imports"

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE

#End Region

Public Class ParamPlanifCompras
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Constants"

    Private Const cnEntidad As String = "tbPlanifParamCompra"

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
    ''' Every option starts at 0, so a fresh parameter row includes no source and groups nothing
    ''' until the user changes it. FechaHasta takes today's date with the time part removed.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        data("IDUsuario") = AdminData.GetSessionInfo.UserID
        data("IncluirPrevisionesVenta") = 0
        data("IncluirOrdenesCompra") = 0
        data("IncluirProgramasVenta") = 0
        data("IncluirPedidosVenta") = 0
        data("IncluirOFs") = 0
        data("IncluirOFsIntermedios") = 0
        data("IncluirOrdenesCompraIntermedios") = 0
        data("IncluirSolicitudesCompra") = 0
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
        data("FechaHasta") = Today.Date
    End Sub

#End Region

    ''' <summary>
    ''' Asks the EntityInfoCache from the services for the entity keyed by the session user ID.
    ''' Loading ParamPlanifComprasInfo by key raises an error when that user has no parameter row.
    ''' </summary>
    <Task()> Public Shared Function ObtenerParametrosCompra(ByVal data As Object, ByVal services As ServiceProvider) As ParamPlanifComprasInfo
        Dim objCache As EntityInfoCache(Of ParamPlanifComprasInfo) = services.GetService(Of EntityInfoCache(Of ParamPlanifComprasInfo))()
        Dim oParams As ParamPlanifComprasInfo = objCache.GetEntity(AdminData.GetSessionInfo.UserID)
        Return oParams
    End Function

    ''' <summary>
    ''' Hands the whole table to the base Update on a fresh instance. This class registers no update
    ''' tasks of its own, only the add-new defaults.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarParamCompras(ByVal DtParams As DataTable, ByVal services As BusinessProcesses.ServiceProvider)
        Dim oParams As New ParamPlanifCompras
        oParams.Update(DtParams)
    End Sub

End Class
