Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.DAL

''' <summary>
''' Entidad de compra ContratoLinea.
''' Proporciona las reglas de negocio en operaciones de alta y modificación.
''' </summary>
Public Class ContratoLinea
    Inherits BusinessHelper

#Region "Campos"
    ''' <summary>
    ''' Database table behind this entity.
    ''' </summary>
    Private Const cnEntidad As String = "tbContratoLinea"
#End Region

#Region "CreateBusinessObject"
    ''' <summary>
    ''' Constructor por defecto
    ''' </summary>
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region "Gestión de Datos"
    ''' <summary>
    ''' Operación AddNew
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' This also runs on Update, so rows added without an id still get one before saving.
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub
    ''' <summary>
    ''' Operación Validate
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarLongitudDescArticulo)
    End Sub
    ''' <summary>
    ''' Valida la longitud de la descripción del artículo
    ''' </summary>
    ''' <param name="data">DataRow a tratar</param>
    <Task()> Public Shared Sub ValidarLongitudDescArticulo(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' More than 300 characters is rejected; exactly 300 passes.
        If Length(data("DescArticulo")) > 300 Then
            ApplicationService.GenerateError("La Descripción del Artículo es demasiado larga.")
        End If
    End Sub
    ''' <summary>
    ''' Operación Update
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
        ' The identifier is assigned before rounding, so both steps see the same row.
        updateProcess.AddTask(Of DataRow)(AddressOf AplicarDecimales)
    End Sub

    ''' <summary>
    ''' Asigna un IDLineaContrato a las nuevas filas, si es vacio
    ''' </summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only Added rows get an id, and an id already supplied is kept. Modified rows never
        ' have their id changed.
        If data.RowState = DataRowState.Added Then
            If Length(data("IDLineaContrato")) = 0 Then
                data("IDLineaContrato") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub

    ''' <summary>
    ''' Aplica el formato de decimales a los importes
    ''' </summary>
    <Task()> Public Shared Sub AplicarDecimales(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Rows without a contract are left unrounded.
        If Length(data("IDContrato")) > 0 Then
            Dim contrato As EntityInfoCache(Of ContratoCabeceraInfo) = services.GetService(Of EntityInfoCache(Of ContratoCabeceraInfo))
            Dim contratoinfo As ContratoCabeceraInfo = contrato.GetEntity(data("IDContrato"))
            Dim mon As String
            ' When the contract has no currency, the default currency MonedaA from the cache
            ' is used.
            If Length(contratoinfo.IDMoneda) > 0 Then
                mon = contratoinfo.IDMoneda
            Else
                Dim oMoneda As MonedaCache = services.GetService(Of MonedaCache)
                mon = oMoneda.MonedaA.ID
            End If
            ' If the contract has no date, f keeps the default Date value and is passed on
            ' like that.
            Dim f As Date
            If Length(contratoinfo.FechaContrato) > 0 Then
                f = contratoinfo.FechaContrato
            End If
            Dim data2 As New DataAplicarDecimalesMoneda(mon, data, f)
            ProcessServer.ExecuteTask(Of DataAplicarDecimalesMoneda)(AddressOf NegocioGeneral.AplicarDecimalesMoneda, data2, services)
        End If
    End Sub

    ''' <summary>
    ''' Obtiene las reglas de negocio asociadas a la entidad.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        ' Both contract dates share one handler, so either change re-checks the range.
        Dim rules As New BusinessRules
        rules.Add("IDArticulo", AddressOf CambioArticulo)
        rules.Add("IDUDCompra", AddressOf CambioUnidadCompra)
        rules.Add("UDValoracion", AddressOf CambioUnidadValoracion)
        rules.Add("FechaInicioContrato", AddressOf CambioFechasContrato)
        rules.Add("FechaFinContrato", AddressOf CambioFechasContrato)
        Return rules
    End Function

    ''' <summary>
    ''' The supplier check runs first. The supplier-specific item lookup runs last, after the
    ''' item's own data has been assigned.
    ''' </summary>
    <Task()> Public Shared Sub CambioArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ProcesoCompra.ValidarProveedorCabecera, data, services)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ProcesoCompra.RecuperarInformacionArticulo, data, services)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AsignarDatosArticulo, data, services)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ProcesoCompra.RecuperarInformacionArticuloProveedor, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarDatosArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' An empty item leaves the description and units as they are.
        If Length(data.Current("IDArticulo")) = 0 Then Exit Sub
        Dim articulo As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))
        Dim oArticuloInfo As ArticuloInfo = articulo.GetEntity(data.Current("IDArticulo"))
        ' The description is written before the active and purchase checks, so it is set even
        ' for an item that is then rejected.
        data.Current("DescArticulo") = oArticuloInfo.DescArticulo

        'Si el artículo está bloqueado se cancela
        If Not oArticuloInfo.Activo Then
            ApplicationService.GenerateError("El artículo | no está activo.", Quoted(data.Current("IDArticulo")))
        ElseIf Not oArticuloInfo.Compra Then
            ApplicationService.GenerateError("El artículo | no es de tipo compra.", Quoted(data.Current("IDArticulo")))
        Else
            ' Units are copied only for items that are active and purchasable.
            data.Current("UdValoracion") = oArticuloInfo.UDValoracion
            data.Current("IDUDCompra") = oArticuloInfo.IDUDCompra
        End If
    End Sub


    ''' <summary>
    ''' Si se ha cambiado la unidad de compra se valida que exista la unidad
    ''' y que corresponde a la unidad de valoración.
    ''' </summary>
    ''' <param name="data">Fila de datos tratada</param>
    ''' <param name="services">Proveedor de servicios general</param>
    <Task()> Public Shared Sub CambioUnidadCompra(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The new value is written first so the validation below checks it.
        data.Current(data.ColumnName) = data.Value
        If Length(data.Current("IDUDCompra")) > 0 Then
            ' An empty purchase unit is accepted without validation.
            ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf UdMedida.ValidaUDMedida, data.Current("IDUDCompra"), services)
        End If
    End Sub

    ''' <summary>
    ''' Si se cambia la unidad de valoracion. 
    ''' </summary>
    ''' <param name="data">Fila de datos tratada</param>
    ''' <param name="services">Proveedor de servicios general</param>
    <Task()> Public Shared Sub CambioUnidadValoracion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        ' When no valuation unit is given, it defaults to 1. CalcularImporte divides by this
        ' unit and also turns 0 into 1.
        If Length(data.Current("UDValoracion")) <= 0 _
          OrElse (IsNumeric(data.Current("UDValoracion")) AndAlso data.Current("UDValoracion") = 0) Then
            data.Current("UDValoracion") = 1
        ElseIf Not IsNumeric(data.Current("UDValoracion")) Then
            ApplicationService.GenerateError("Campo no numérico.")
        End If

    End Sub
    ''' <summary>
    ''' Valida que FechaInicioContrato sea menor a FechaFinContrato
    ''' Al cambiar la fecha inicial 
    ''' </summary>
    ''' <param name="data">Fila de datos tratada</param>
    ''' <param name="services">Proveedor de servicios general</param>
    <Task()> Public Shared Sub CambioFechasContrato(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The value is written before checking, so the comparison below uses the new date.
        data.Current(data.ColumnName) = data.Value
        ' Clearing a date is allowed and skips every check.
        If Length(data.Current(data.ColumnName)) > 0 Then
            If IsDate(data.Current(data.ColumnName)) Then
                ' The range is checked only when both dates are filled. Equal dates pass.
                If (Length(data.Current("FechaInicioContrato")) > 0 And Length(data.Current("FechaFinContrato")) > 0) Then
                    If data.Current("FechaInicioContrato") > data.Current("FechaFinContrato") Then
                        ApplicationService.GenerateError("La Fecha Inicial ha de ser menor o igual que la Fecha Final.")
                    End If
                End If
            Else
                ApplicationService.GenerateError("La fecha no es válida.")
            End If
        End If
    End Sub

#End Region

End Class
