' Business object for purchase request headers, bound to the tbSolicitudCompraCabecera table. A
' new row gets its management centre and operator from the current user's assignment, today's
' request date, and then a default counter. Validation requires an operator, keeps the reply
' deadline from preceding the request date, and checks that a new or changed operator exists.
' Saving turns the update package into a request document, fills header and line values, and then
' saves it. Field rules keep the warehouse, centre, project and job consistent as the user edits
' them.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio.UsuarioCentroGestion
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Negocio

Public Class SolicitudCompraCabecera
    Inherits BusinessHelper
    ''' <summary>
    ''' Entity name given to the base helper in the constructor.
    ''' </summary>
    Private Const cnEntidad = "tbSolicitudCompraCabecera"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Creacion"
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' Defaults are registered before the counter task, so they run first on each new row.
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPredeterminados)
        addnewProcess.AddTask(Of DataRow)(AddressOf ProcesoSolicitudCompra.AsignarContadorPredeterminado)
    End Sub

    ''' <summary>
    ''' The user's operator is passed to the lookup only when it is non-empty. IDOperario is then
    ''' copied from the returned info rather than from IDOperarioUsuario, so the lookup decides the
    ''' final operator and centre.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim usuarioCentroGestionInfo As UsuarioCentroGestionInfo
        Dim IDOperarioUsuario As String

        IDOperarioUsuario = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Operario.ObtenerIDOperarioUsuario, Nothing, services)
        usuarioCentroGestionInfo = New UsuarioCentroGestionInfo()
        If Length(IDOperarioUsuario) > 0 Then _
            usuarioCentroGestionInfo.IDOperario = IDOperarioUsuario

        usuarioCentroGestionInfo = ProcessServer. _
            ExecuteTask(Of UsuarioCentroGestionInfo, UsuarioCentroGestionInfo)(AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, _
                                                                               usuarioCentroGestionInfo, services)

        data("IDCentroGestion") = usuarioCentroGestionInfo.IDCentroGestion
        data("FechaSolicitud") = Date.Today
        data("IDOperario") = usuarioCentroGestionInfo.IDOperario

    End Sub
#End Region

#Region "Validate"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidaDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarFechaTopeRespuesta)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDOperario)
    End Sub

    <Task()> Public Shared Sub ValidaDatosObligatorios(ByVal dr As DataRow, ByVal services As ServiceProvider)
        If Length(dr("IDOperario")) = 0 Then
            ApplicationService.GenerateError("Debe introducir un operario.")
        End If
    End Sub

    ''' <summary>
    ''' Runs only when both dates are present, and equal dates pass. Example: a request dated the
    ''' 10th with a deadline of the 9th raises the error, while a deadline of the 10th passes.
    ''' </summary>
    <Task()> Public Shared Sub ValidarFechaTopeRespuesta(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("FechaTopeResp")) > 0 AndAlso Length(data("FechaSolicitud")) > 0 Then
            If data("FechaTopeResp") < data("FechaSolicitud") Then
                ApplicationService.GenerateError("La Fecha Tope de Repuesta no puede ser anterior a la Fecha de Solicitud.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub ValidarIDOperario(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' AndAlso binds tighter than OrElse, so added rows are always checked and modified rows
        ' only when the operator differs from its original value. Under Option Compare Text, a
        ' change in letter case alone does not count as a difference.
        If data.RowState = DataRowState.Added OrElse _
           data.RowState = DataRowState.Modified AndAlso data("IDOperario") <> data("IDOperario", DataRowVersion.Original) Then
            Dim dtOperario As DataTable = New Operario().Filter(New StringFilterItem("IDOperario", data("IDOperario")), , "IDOperario")
            If dtOperario Is Nothing OrElse dtOperario.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Operario introducido no existe.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks only added rows that already carry an IDSolicitud, and raises an error when a header
    ''' with that ID is already stored.
    ''' </summary>
    <Task()> Public Shared Sub ValidarNumeroSolicitud(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added AndAlso Length(data("IDSolicitud")) > 0 Then
            Dim oFilter As New Filter
            oFilter.Add(New StringFilterItem("IDSolicitud", data("IDSolicitud")))

            Dim dtSolicitudCompraCab As DataTable = New SolicitudCompraCabecera().Filter(oFilter)
            If Not dtSolicitudCompraCab Is Nothing AndAlso dtSolicitudCompraCab.Rows.Count > 0 Then
                ApplicationService.GenerateError("La solicitud{0} ya existe.", Quoted(CStr(data("IDSolicitud"))))
            End If
        End If
    End Sub
#End Region

#Region "Update"
    Protected Overrides Sub RegisterUpdateTasks(ByVal UpdateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(UpdateProcess)

        ' This task builds the DocumentoSolicitud from the update package, and every later task in
        ' this process works on that document.
        UpdateProcess.AddTask(Of UpdatePackage, DocumentoSolicitud)(AddressOf ProcesoSolicitudCompra.CrearDocumentoSolicitudUpdPkg)
        UpdateProcess.AddTask(Of DocumentoSolicitud)(AddressOf ProcesoSolicitudCompra.AsignarContador)
        UpdateProcess.AddTask(Of DocumentoSolicitud)(AddressOf ProcesoSolicitudCompra.AsignarCentroGestion)
        ' Runs after the counter and centre tasks because lines copy the header's IDSolicitud as
        ' it stands at this point.
        UpdateProcess.AddTask(Of DocumentoSolicitud)(AddressOf AsignarValoresLineas)
        UpdateProcess.AddTask(Of DocumentoSolicitud)(AddressOf ProcesoSolicitudCompra.AplicarDecimalesLineas)
        UpdateProcess.AddTask(Of DocumentoSolicitud)(AddressOf ProcesoSolicitudCompra.AsignarEspecificaciones)
        ' Saving comes last, so every value set by the earlier tasks is in place when the document
        ' is written.
        UpdateProcess.AddTask(Of DocumentoSolicitud)(AddressOf Cyrinex.Expertis.Business.General.Comunes.UpdateDocument)

    End Sub

    ''' <summary>
    ''' Only blank values are filled. A line without an ID gets a new autonumeric value, and a line
    ''' without a request ID takes the header's. Lines that already have values keep them.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresLineas(ByVal Doc As DocumentoSolicitud, ByVal services As ServiceProvider)
        Dim dr As DataRow
        For Each dr In Doc.dtLinea.Rows
            If Length(dr("IDLineaSolicitud")) = 0 Then dr("IDLineaSolicitud") = AdminData.GetAutoNumeric()
            If Length(dr("IDSolicitud")) = 0 Then dr("IDSolicitud") = Doc.HeaderRow("IDSolicitud")
        Next
    End Sub
#End Region

#Region " BusinessRules "
    ''' <summary>
    ''' Each entry maps an edited column to the handler that updates the dependent fields of the
    ''' current row.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules()
        rules.Add("IDCentroGestion", AddressOf CambioCentroGestion)
        rules.Add("IDOperario", AddressOf CambioOperario)
        rules.Add("IDObra", AddressOf CambioObra)
        rules.Add("IDTrabajo", AddressOf CambioTrabajo)

        Return rules
    End Function

    ''' <summary>
    ''' The new centre is written to the row before the lookup because the lookup reads
    ''' IDCentroGestion from data.Current. Clearing the centre also clears the warehouse.
    ''' </summary>
    <Task()> Public Shared Sub CambioCentroGestion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            data.Current(data.ColumnName) = data.Value
            data.Current("IDAlmacen") = ProcessServer.ExecuteTask(Of String, String)(AddressOf AlmacenCentroGestion, CStr(data.Current("IDCentroGestion")), services)
        Else
            data.Current("IDAlmacen") = System.DBNull.Value
        End If
    End Sub

    ''' <summary>
    ''' IDOperario is not written here. Centre and warehouse change only when the operator's
    ''' assignment yields a centre, so an operator without one leaves both as they were.
    ''' </summary>
    <Task()> Public Shared Sub CambioOperario(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim usuarioCentroGestionInfo As UsuarioCentroGestionInfo
        Dim idCentroGestion As String

        If Length(data.Value) > 0 Then
            usuarioCentroGestionInfo = New UsuarioCentroGestionInfo()
            usuarioCentroGestionInfo.IDOperario = CStr(data.Value)

            usuarioCentroGestionInfo = ProcessServer. _
                ExecuteTask(Of UsuarioCentroGestionInfo, UsuarioCentroGestionInfo)(AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, _
                                                                                   usuarioCentroGestionInfo, services)

            idCentroGestion = usuarioCentroGestionInfo.IDCentroGestion

            If Length(idCentroGestion) > 0 Then
                data.Current("IDCentroGestion") = idCentroGestion
                data.Current("IDAlmacen") = ProcessServer.ExecuteTask(Of String, String)(AddressOf AlmacenCentroGestion, CStr(data.Current("IDCentroGestion")), services)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The job is cleared first on every change, including clearing the project or entering a
    ''' project that does not exist. A non-empty value must match an existing project, or an error
    ''' is raised.
    ''' </summary>
    <Task()> Public Shared Sub CambioObra(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim hdrObra As BusinessHelper

        data.Current("IDTrabajo") = System.DBNull.Value

        If Length(data.Value) > 0 Then
            hdrObra = BusinessHelper.CreateBusinessObject("ObraCabecera")
            dt = hdrObra.SelOnPrimaryKey(data.Value)
            If IsNothing(dt) OrElse dt.Rows.Count = 0 Then ApplicationService.GenerateError("La Obra introducida no existe.")
        End If
    End Sub

    ''' <summary>
    ''' A valid job sets IDObra to the job's own project row, so project and job stay matched. An
    ''' unknown job raises an error, and a blank value changes nothing.
    ''' </summary>
    <Task()> Public Shared Sub CambioTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim hdrObraTrabajo As BusinessHelper

        If Length(data.Value) > 0 Then
            hdrObraTrabajo = BusinessHelper.CreateBusinessObject("ObraTrabajo")
            dt = hdrObraTrabajo.SelOnPrimaryKey(data.Value)
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                data.Current("IDObra") = dt.Rows(0)("IDObra")
            Else
                ApplicationService.GenerateError("El Trabajo introducido no existe.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks for the centre's warehouse flagged Principal and returns the first match that has an
    ''' IDAlmacen. Otherwise it returns the default warehouse from Parametro. Example: a centre with
    ''' no main warehouse, or an empty centre ID, gets the default.
    ''' </summary>
    <Task()> Public Shared Function AlmacenCentroGestion(ByVal data As String, ByVal services As ServiceProvider) As String
        Dim dt As DataTable
        Dim oFilter As Filter

        oFilter = New Filter
        oFilter.Add(New StringFilterItem("IDCentroGestion", data))
        oFilter.Add(New BooleanFilterItem("Principal", True))

        dt = New DataEngine().Filter("tbMaestroAlmacen", oFilter, "IDAlmacen", , False, False)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 AndAlso Length(dt.Rows(0)("IDAlmacen")) > 0 Then
            Return CStr(dt.Rows(0)("IDAlmacen"))
        Else
            Dim oPar As New Parametro
            Return oPar.AlmacenPredeterminado()
        End If
    End Function

    ''' <summary>
    ''' Returns the purchase orders generated from the request, with their ID, number and date. An
    ''' empty request ID falls through to the end of the function, so it returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function ObtenerPedidosGenerados(ByVal strIdSolicitud As String, ByVal services As ServiceProvider) As DataTable
        If Length(strIdSolicitud) > 0 Then
            Return New DataEngine().Filter("vfrmSolicitudCompraPedidosGenerados", New StringFilterItem("IDSolicitud", strIdSolicitud), "IDPedido, NPedido, FechaPedido")
        Else

        End If
    End Function

    ''' <summary>
    ''' Returns the offers generated from the request, with their ID and date. As with the orders,
    ''' an empty request ID returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function ObtenerOfertasGeneradas(ByVal strIdSolicitud As String, ByVal services As ServiceProvider) As DataTable
        If Length(strIdSolicitud) > 0 Then
            Return New DataEngine().Filter("vfrmSolicitudCompraOfertasGeneradas", New StringFilterItem("IDSolicitud", strIdSolicitud), "IDOferta, FechaOferta")
        Else

        End If
    End Function

#End Region

End Class
