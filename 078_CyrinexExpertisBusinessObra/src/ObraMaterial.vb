' Business logic for the material lines of an obra, stored in tbObraMaterial and run through the
' BusinessHelper pipeline. It registers tasks for delete, new row and validation, plus
' field-change rules that keep a line's quantities, prices, discounts, accounts and billing type
' consistent. Most rules write the new value into data.Current, pull related data from entity
' caches or shared GeneralObras and Comunes tasks, and end with GeneralObras.CalcularImporte so
' the planned amounts follow the edit. Rental-only behaviour turns on when the rule context holds
' TipoMnto equal to omtmAlquiler. RecalcularCantidadesMateriales and GenerarMaterialesNoExistentes
' work on whole DataTables at document level. Option Compare Text makes the column-name string
' comparisons here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business.General

Public Class ObraMaterial
    Inherits BusinessHelper

#Region " Constructores "
    ''' <summary>
    ''' Entity name handed to the base constructor; it selects the table that the inherited select,
    ''' add and update calls work on.
    ''' </summary>
    Const cnEntidad As String = "tbObraMaterial"

    Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Borrar "
    'Sólo se permitirá eliminar aquellas líneas que no estén Servidas o Parcialmente Servidas
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        ' Base delete tasks are registered first. ComprobarEstado then comes before
        ' RestaurarEstadoActivo, so a line whose Estado is not omIntroducido raises before any
        ' rental asset state is restored.
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarEstado)
        deleteProcess.AddTask(Of DataRow)(AddressOf RestaurarEstadoActivo)
    End Sub
    <Task()> Public Shared Sub ComprobarEstado(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data("Estado") <> enumomEstado.omIntroducido Then ApplicationService.GenerateError("No se puede eliminar la línea porque esta Servida o Parcialmente Servida.")
    End Sub
    <Task()> Public Shared Sub RestaurarEstadoActivo(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only lines that carry a Lote touch the rental asset state; lines without one are deleted
        ' with no extra work.
        If Length(data("Lote")) > 0 Then
            Dim dEstado As New ProcesoAlquiler.dataEstadoActivo(data, True)
            ProcessServer.ExecuteTask(Of ProcesoAlquiler.dataEstadoActivo)(AddressOf ProcesoAlquiler.RestaurarEstadoActivoLineaMaterial, dEstado, services)
        End If
    End Sub
#End Region

#Region " Nuevo "
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' The new-row step only assigns the key; any other defaults come from the base
        ' registration.
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The key is taken from AdminData.GetAutoNumeric when the row is created, so it exists
        ' before any validation or rule runs.
        data("IDLineaMaterial") = AdminData.GetAutoNumeric
    End Sub
#End Region

#Region "Validar"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Runs after the base validation: obra first, then job, then the serial-number quantity
        ' check.
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDTrabajo)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCantidadNSerie)
    End Sub
    ''' <summary>
    ''' A line whose Lote matches a serial-number record for the same article as IDMaterial may hold
    ''' at most one unit. For example, QUnidad 2 raises an error, while 1 or an empty value (Nz
    ''' gives 0) passes. If the serial number is unknown or belongs to another article, the quantity
    ''' is not checked.
    ''' </summary>
    <Task()> Public Shared Sub ValidarCantidadNSerie(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("Lote")) > 0 Then
            Dim objNSerie As New Negocio.ArticuloNSerie
            Dim dtNSerie As DataTable = objNSerie.SelOnPrimaryKey(New StringFilterItem("NSerie", data("Lote")))

            If Not IsNothing(dtNSerie) AndAlso dtNSerie.Rows.Count > 0 AndAlso dtNSerie.Rows(0)("IDArticulo") = data("IDMaterial") Then
                If Nz(data("QUnidad"), 0) > 1 Then ApplicationService.GenerateError("Cantidad no válida.")
            End If
        End If
    End Sub
#End Region

#Region "Reglas de negocio"

    ''' <summary>
    ''' Maps each column to its change handler. Several columns share a handler that branches on
    ''' ColumnName: IDMaterial and Lote both go to CambioMaterial, and UDValoracion goes to
    ''' CambioDescuentos together with Dto1 to Dto3.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim rules As New BusinessRules

        rules.Add("CodTrabajo", AddressOf CambioTrabajo)  'Tarea
        rules.Add("IDMaterial", AddressOf CambioMaterial)
        rules.Add("IDProveedor", AddressOf CambioProveedor)
        rules.Add("Lote", AddressOf CambioMaterial)

        rules.Add("CCVenta", AddressOf CambioCuenta)
        rules.Add("CCCompra", AddressOf CambioCuenta)

        rules.Add("UDValoracion", AddressOf CambioDescuentos)
        rules.Add("QPrev", AddressOf CambioCantidades)
        rules.Add("QUnidad", AddressOf CambioCantidades)

        rules.Add("PrecioPrevMatA", AddressOf CambioPrecios)
        rules.Add("PrecioVentaA", AddressOf CambioPrecios)

        rules.Add("Dto1", AddressOf CambioDescuentos)
        rules.Add("Dto2", AddressOf CambioDescuentos)
        rules.Add("Dto3", AddressOf CambioDescuentos)
        rules.Add("DtoVenta1", AddressOf CambioDtosVenta)
        rules.Add("DtoVenta2", AddressOf CambioDtosVenta)
        rules.Add("DtoVenta3", AddressOf CambioDtosVenta)

        rules.Add("MargenPrev", AddressOf CambioMargen)
        rules.Add("Manual", AddressOf CambioManual)

        rules.Add("TipoFacturacion", AddressOf CambioTipoFacturacion)
        rules.Add("TipoFactAlquiler", AddressOf CambioTipoFacturacionAlquiler)

        Return rules
    End Function

    ''' <summary>
    ''' Runs only when the new code has a value and the row already holds an IDTrabajo. The job is
    ''' read from IDTrabajo, not from the typed code, and data.Value is never written here.
    ''' Facturable status is evaluated for every line, while the job copy happens for rental only.
    ''' </summary>
    <Task()> Public Shared Sub CambioTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso Length(data.Current("IDTrabajo")) > 0 Then
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.EvaluarFacturable, data.Current, services)

            ' (SOLO PARA TIPO DE MANTENIMIENTO: ALQUILER)
            If data.Context.ContainsKey("TipoMnto") AndAlso data.Context("TipoMnto") = enumTipoObra.omtmAlquiler Then
                Dim objCache As EntityInfoCache(Of ObraTrabajoInfo) = services.GetService(Of EntityInfoCache(Of ObraTrabajoInfo))()
                ' The job data comes from the shared ObraTrabajoInfo cache that the service
                ' provider supplies, not from a fresh query.
                Dim objTrabajo As ObraTrabajoInfo = objCache.GetEntity(data.Current("IDTrabajo"))

                data.Current("IDObra") = objTrabajo.IDObra
                data.Current("IDTipoObra") = objTrabajo.IDTipoObra
                data.Current("IDTipoTrabajo") = objTrabajo.IDTipoTrabajo
                data.Current("IDSubTipoTrabajo") = objTrabajo.IDSubTipoTrabajo
                data.Current("QPrevTrabajo") = objTrabajo.QPrev

                ' The planned quantity is the material's units times the job's planned quantity,
                ' e.g. 2 × 5 = 10. QPrevTrabajo is kept on the row for later recomputations.
                data.Current("QPrev") = Nz(data.Current("QUnidad"), 0) * objTrabajo.QPrev
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles both IDMaterial and Lote. An empty value only clears DescMaterial. A Lote is first
    ''' turned into its article. Either column then reloads article data, supplier units, missing
    ''' accounts and the sale tariff, fetches the purchase tariff when the cost is zero or empty,
    ''' and recomputes the planned amounts.
    ''' </summary>
    <Task()> Public Shared Sub CambioMaterial(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            data.current(data.columnname) = data.Value

            If data.ColumnName = "Lote" Then
                Dim objNSerie As New Negocio.ArticuloNSerie
                ' Searches the serial numbers with Filter; when several rows match, the first one
                ' supplies the article.
                Dim dtSerie As DataTable = objNSerie.Filter(New StringFilterItem("NSerie", data.Value), Nothing, Nothing)

                If dtSerie.Rows.Count > 0 Then
                    data.Current("IDMaterial") = dtSerie.Rows(0)("IDArticulo")
                Else
                    ApplicationService.GenerateError("No existe el Nº de Máquina")
                End If

                ' A machine line is always one unit, so QUnidad, QPrev and Cantidad are forced to
                ' 1. This is the same rule that ValidarCantidadNSerie and the rental check in
                ' CambioCantidades enforce.
                data.Current("QUnidad") = 1
                data.Current("QPrev") = 1
                data.Current("Cantidad") = data.Current("QUnidad")
            End If

            If (data.ColumnName = "IDMaterial" Or data.ColumnName = "Lote") AndAlso Length(data.Current("IDMaterial")) > 0 Then
                ' ObtenerDatosArticulo returns an accessor that replaces data.Current, so every
                ' later step must read data.Current again rather than keep an earlier reference.
                data.Current = ProcessServer.ExecuteTask(Of IPropertyAccessor, IPropertyAccessor)(AddressOf Articulo.ObtenerDatosArticulo, data.Current, services)
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecuperarInformacionArticuloProveedor, data, services)

                ' The active check applies only to a direct IDMaterial change; a material reached
                ' through a Lote is not checked here.
                If data.ColumnName = "IDMaterial" And Not data.Current("Activo") Then _
                    ApplicationService.GenerateError("El material | no está activo.", data.Value)

                ' Si el Material no tiene CContables, las tomamos del Proveedor
                ' y si el Proveedor tampoco las tiene ¿Y el Cliente?. No hace falta por que el Material siempre tiene en cuenta
                If Length(data.Current("CCVenta")) = 0 Or Length(data.Current("CCCompra")) = 0 Then
                    ' GetCuentasContables changes data.Current directly, so its return value is
                    ' not needed; it fills only the accounts that are still empty.
                    ProcessServer.ExecuteTask(Of BusinessRuleData, IPropertyAccessor)(AddressOf GetCuentasContables, data, services)
                End If

                ' (SOLO PARA TIPO DE MANTENIMIENTO: ALQUILER)
                If data.Context.ContainsKey("TipoMnto") AndAlso data.Context("TipoMnto") = enumTipoObra.omtmAlquiler Then
                    ' For rental, the billing type is settled from TipoFactAlquiler before the
                    ' rental tariff is looked up. Cantidad mirrors QUnidad because that tariff
                    ' step runs on it.
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf TipoFacturacionAlquiler, data.Current, services)
                    data.Current("Cantidad") = data.Current("QUnidad")
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GeneralObras.GetTarifaAlquiler, data, services)
                Else
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GeneralObras.GetTarifaCliente, data, services)
                End If
            End If

            ' Runs for both columns. The purchase tariff is fetched only when the cost is zero or
            ' null, so a cost that is already set survives a change of material.
            If Nz(data.Current("PrecioPrevMatA"), 0) = 0 Then ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GeneralObras.GetTarifaCompra, data, services)

            ' enumPrevisto makes CalcularImporte recompute the planned amounts from the row as it
            ' now stands.
            Dim cImporte As New GeneralObras.DatosCalcularImporte(data.Current, GeneralObras.enumTipoImporte.enumPrevisto)
            ProcessServer.ExecuteTask(Of GeneralObras.DatosCalcularImporte)(AddressOf GeneralObras.CalcularImporte, cImporte, services)
        Else
            data.Current("DescMaterial") = DBNull.Value
        End If
    End Sub

    ''' <summary>
    ''' With a supplier on the line, looks up the supplier-article record and copies its purchase
    ''' unit and valuation unit when they are set. Otherwise it falls back to the article's purchase
    ''' unit. The article id comes from IDMaterial when that column exists, else from IDArticulo.
    ''' With no supplier, the row is left as it is.
    ''' </summary>
    <Task()> Public Shared Sub RecuperarInformacionArticuloProveedor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Current("IDProveedor")) > 0 Then
            Dim objCache As EntityInfoCache(Of ArticuloProveedorInfo) = services.GetService(Of EntityInfoCache(Of ArticuloProveedorInfo))()
            Dim strIDArticulo As String = String.Empty
            If data.Current.ContainsKey("IDMaterial") Then
                strIDArticulo = data.Current("IDMaterial")
            ElseIf data.Current.ContainsKey("IDArticulo") Then
                strIDArticulo = data.Current("IDArticulo")
            End If
            Dim objArtProveedor As ArticuloProveedorInfo = objCache.GetEntity(data.Current("IDProveedor"), strIDArticulo)

            ' A record with an empty supplier or article key counts as not found and leads to the
            ' article fallback.
            If Not IsNothing(objArtProveedor) AndAlso Length(objArtProveedor.IDProveedor) > 0 AndAlso Length(objArtProveedor.IDArticulo) > 0 Then
                If Length(objArtProveedor.IdUDCompra) > 0 Then data.Current("IDUDCompra") = objArtProveedor.IdUDCompra
                ' A valuation unit of zero on the supplier record leaves the row's current
                ' UdValoracion untouched.
                If objArtProveedor.UdValoracion <> 0 Then data.Current("UdValoracion") = objArtProveedor.UdValoracion
            Else
                ' Miramos la Ud de Compraen el Artículo
                Dim objArticuloCache As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
                Dim objArticulo As ArticuloInfo = objArticuloCache.GetEntity(strIDArticulo)
                data.Current("IDUDCompra") = objArticulo.IdUDCompra
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting a supplier copies its payment, currency and VAT settings, then refreshes units,
    ''' accounts, the purchase price when it is zero, and the amounts. Clearing the supplier only
    ''' resets IDUDCompra to the article's purchase unit; the payment fields and accounts keep their
    ''' old values.
    ''' </summary>
    <Task()> Public Shared Sub CambioProveedor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            data.Current(data.ColumnName) = data.Value

            Dim objProveedorCache As EntityInfoCache(Of ProveedorInfo) = services.GetService(Of EntityInfoCache(Of ProveedorInfo))()
            Dim objProveedor As ProveedorInfo = objProveedorCache.GetEntity(data.Value)

            data.Current("IDFormaPago") = objProveedor.IDFormaPago
            data.Current("IDCondicionPago") = objProveedor.IDCondicionPago
            data.Current("IDDiaPago") = objProveedor.IDDiaPago
            data.Current("IDMoneda") = objProveedor.IDMoneda
            data.Current("IDTipoIva") = objProveedor.IDTipoIVA

            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecuperarInformacionArticuloProveedor, data, services)

            ' Unlike CambioMaterial, the accounts are always requested here, but
            ' GetCuentasContables still leaves any non-empty account alone.
            ProcessServer.ExecuteTask(Of BusinessRuleData, IPropertyAccessor)(AddressOf GetCuentasContables, data, services)

            If Nz(data.Current("PrecioPrevMatA"), 0) = 0 Then ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GeneralObras.GetTarifaCompra, data, services)

            Dim cImporte As New GeneralObras.DatosCalcularImporte(data.Current, GeneralObras.enumTipoImporte.enumPrevisto)
            ProcessServer.ExecuteTask(Of GeneralObras.DatosCalcularImporte)(AddressOf GeneralObras.CalcularImporte, cImporte, services)
        Else
            Dim objCache As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
            Dim strIDArticulo As String = String.Empty
            If data.Current.ContainsKey("IDMaterial") Then
                strIDArticulo = data.Current("IDMaterial")
            ElseIf data.Current.ContainsKey("IDArticulo") Then
                strIDArticulo = data.Current("IDArticulo")
            End If
            Dim objArticulo As ArticuloInfo = objCache.GetEntity(strIDArticulo)
            data.Current("IDUDCompra") = objArticulo.IdUDCompra
        End If
    End Sub

    ''' <summary>
    ''' Prepares the row and context that the shared TratarCContable tasks read: IDMaterial is
    ''' copied into IDArticulo, and the line's supplier goes into Context. Each account is filled
    ''' only when it is empty and the matching supplier or customer is known. The customer comes
    ''' from Context("IDCliente"), which the caller must supply.
    ''' </summary>
    <Task()> Public Shared Function GetCuentasContables(ByVal data As BusinessRuleData, ByVal services As ServiceProvider) As IPropertyAccessor
        If data.Current.ContainsKey("IDMaterial") AndAlso Length(data.Current("IDMaterial")) > 0 Then _
            data.Current("IDArticulo") = data.Current("IDMaterial")
        data.Context("IDProveedor") = data.Current("IDProveedor")
        ' Si el Material no tiene CContables, las tomamos del Proveedor
        ' y si el Proveedor tampoco las tiene ¿Y el Cliente?. No hace falta por que el Material siempre tiene en cuenta
        If Length(data.Current("CCCompra")) = 0 AndAlso Length(data.Context("IDProveedor")) > 0 Then
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ProcesoCompra.TratarCContable, data, services)
            ' Both TratarCContable tasks leave their result in CContable. The purchase account is
            ' copied out before the sales step reuses that column, so these two blocks must keep
            ' this order.
            data.Current("CCCompra") = data.Current("CContable")
        End If
        If Length(data.Current("CCVenta")) = 0 AndAlso Length(data.Context("IDCliente")) > 0 Then
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ProcesoComercial.TratarCContable, data, services)
            data.Current("CCVenta") = data.Current("CContable")
        End If
        Return data.Current
    End Function

    ''' <summary>
    ''' Stores the typed account first so that FormatoCuentaContable works on the new value.
    ''' </summary>
    <Task()> Public Shared Sub CambioCuenta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GeneralObras.FormatoCuentaContable, data, services)
    End Sub

    ''' <summary>
    ''' A numeric value is stored and the planned amounts are recomputed. A non-numeric value raises
    ''' an error. An empty value resets the column to 0, or to 1 for UDValoracion. The body is the
    ''' same as CambioDescuentos but is registered for the sales discounts.
    ''' </summary>
    <Task()> Public Shared Sub CambioDtosVenta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso IsNumeric(data.Value) Then
            data.current(data.columnname) = data.value

            ' A valuation unit of 0 is replaced by 1 before the amounts are computed, so the
            ' calculation never sees 0 there.
            If data.Current("UDValoracion") = 0 Then data.Current("UDValoracion") = 1

            Dim cImporte As New GeneralObras.DatosCalcularImporte(data.Current, GeneralObras.enumTipoImporte.enumPrevisto)
            ProcessServer.ExecuteTask(Of GeneralObras.DatosCalcularImporte)(AddressOf GeneralObras.CalcularImporte, cImporte, services)

        ElseIf Length(data.Value) > 0 AndAlso Not IsNumeric(data.Value) Then
            ApplicationService.GenerateError("Campo no numérico.")
        Else
            If data.ColumnName = "UDValoracion" Then data.current(data.columnname) = 1 Else data.current(data.columnname) = 0
        End If
    End Sub

    ''' <summary>
    ''' Used for the purchase discounts and UDValoracion. Clearing UDValoracion sets it to 1, and
    ''' entering 0 is turned into 1 by the next check, so this rule never leaves UDValoracion at
    ''' zero.
    ''' </summary>
    <Task()> Public Shared Sub CambioDescuentos(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso IsNumeric(data.Value) Then
            data.current(data.columnname) = data.value

            If data.Current("UDValoracion") = 0 Then data.Current("UDValoracion") = 1

            Dim cImporte As New GeneralObras.DatosCalcularImporte(data.Current, GeneralObras.enumTipoImporte.enumPrevisto)
            ProcessServer.ExecuteTask(Of GeneralObras.DatosCalcularImporte)(AddressOf GeneralObras.CalcularImporte, cImporte, services)

        ElseIf Length(data.Value) > 0 AndAlso Not IsNumeric(data.Value) Then
            ApplicationService.GenerateError("Campo no numérico.")
        Else
            If data.ColumnName = "UDValoracion" Then data.Current(data.ColumnName) = 1 Else data.Current(data.ColumnName) = 0
        End If
    End Sub

    ''' <summary>
    ''' Only numeric, non-empty values are handled; an empty value does nothing. A change to QUnidad
    ''' also recomputes QPrev. For example, QUnidad 3 with QPrevTrabajo 4 gives QPrev 12 when Manual
    ''' is off, and 3 when Manual is on. Tariffs and amounts are then refreshed.
    ''' </summary>
    <Task()> Public Shared Sub CambioCantidades(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                ' Only a negative QPrev is rejected; the message points to a negative price for
                ' credit lines. A negative QUnidad passes this check.
                If data.ColumnName = "QPrev" And data.Value < 0 Then ApplicationService.GenerateError("No se permiten valores Negativos en la Cantidad. Para introducir un Abono poner el precio en Negativo.")

                data.Current(data.columnname) = data.value

                ' QPrevTrabajo is read from the rule context here, while CambioTrabajo stores it
                ' on the row. The caller must therefore put it in the context, and IIf reads it
                ' even when Manual is true.
                If data.ColumnName = "QUnidad" Then data.Current("QPrev") = data.Current("QUnidad") * IIf(CBool(Nz(data.Current("Manual"), False)), 1, data.Context("QPrevTrabajo"))

                ' (SOLO PARA TIPO DE MANTENIMIENTO: ALQUILER)
                If data.Context.ContainsKey("TipoMnto") AndAlso data.Context("TipoMnto") = enumTipoObra.omtmAlquiler Then
                    ' A rental line that reserves a machine (has a Lote) must keep QUnidad at
                    ' exactly 1.
                    If data.Current("QUnidad") <> 1 And Length(data.Current("Lote")) > 0 Then ApplicationService.GenerateError("Cantidad no válida. Cuando se quiere reservar una Máquina la cantidad de la Línea tiene que ser la Unidad.")
                    data.Current("Cantidad") = data.Current("QUnidad")
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GeneralObras.GetTarifaAlquiler, data, services)
                Else
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GeneralObras.GetTarifaCliente, data, services)
                    ' Outside rental, both the customer and purchase tariffs are looked up again
                    ' for the new quantity, even when a cost is already set.
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GeneralObras.GetTarifaCompra, data, services)
                End If

                Dim cImporte As New GeneralObras.DatosCalcularImporte(data.Current, GeneralObras.enumTipoImporte.enumPrevisto)
                ProcessServer.ExecuteTask(Of GeneralObras.DatosCalcularImporte)(AddressOf GeneralObras.CalcularImporte, cImporte, services)

            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entering a sale price while the cost is zero or empty also sets the cost to it. For example,
    ''' with cost 0, a PrecioVentaA of 50 makes PrecioPrevMatA 50. Entering a positive cost
    ''' recomputes the sale price from it. A zero or negative cost is only stored. The amounts are
    ''' recomputed in every numeric case.
    ''' </summary>
    <Task()> Public Shared Sub CambioPrecios(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value

                If data.ColumnName = "PrecioVentaA" AndAlso Nz(data.Current("PrecioPrevMatA"), 0) = 0 Then
                    data.Current("PrecioPrevMatA") = data.Current("PrecioVentaA")
                ElseIf data.ColumnName = "PrecioPrevMatA" AndAlso Nz(data.Current("PrecioPrevMatA"), 0) > 0 Then
                    Dim cPrecio As New GeneralObras.datosCalculoPrecioVentaMateriales(data.Current, GeneralObras.enumTipoImporte.enumPrevisto)
                    ProcessServer.ExecuteTask(Of GeneralObras.datosCalculoPrecioVentaMateriales)(AddressOf GeneralObras.CalcularPrecioVentaMateriales, cPrecio, services)
                    data.Current("PrecioVentaA") = cPrecio.PrecioVentaA
                End If

                Dim cImporte As New GeneralObras.DatosCalcularImporte(data.Current, GeneralObras.enumTipoImporte.enumPrevisto)
                ProcessServer.ExecuteTask(Of GeneralObras.DatosCalcularImporte)(AddressOf GeneralObras.CalcularImporte, cImporte, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates the margin against the current cost before storing it, then derives the sale price
    ''' and the sale amount from cost, discounts and margin. It rounds through RedondeoImportesA
    ''' rather than calling CalcularImporte.
    ''' </summary>
    <Task()> Public Shared Sub CambioMargen(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                Dim cMargen As New Comunes.DatosValidarMargen(data.Value, Nz(data.Current("PrecioPrevMatA"), 0))
                ProcessServer.ExecuteTask(Of Comunes.DatosValidarMargen)(AddressOf Comunes.ValidarMargen, cMargen, services)

                data.current(data.columnname) = data.value
                ' The sale price is cleared before CalcularPrecioVentaMateriales runs, and then
                ' taken from that calculation's result.
                data.Current("PrecioVentaA") = 0
                Dim cPrecio As New GeneralObras.datosCalculoPrecioVentaMateriales(data.Current, GeneralObras.enumTipoImporte.enumPrevisto)
                ProcessServer.ExecuteTask(Of GeneralObras.datosCalculoPrecioVentaMateriales)(AddressOf GeneralObras.CalcularPrecioVentaMateriales, cPrecio, services)
                data.Current("PrecioVentaA") = cPrecio.PrecioVentaA

                ' Defaults for missing values: 0 for cost, quantity and discounts, and 1 for
                ' UdValoracion. CInt rounds a fractional valuation unit to a whole number.
                Dim cDto As New GeneralObras.datosAplicarDtos(CDbl(Nz(data.Current("PrecioPrevMatA"), 0)), CDbl(Nz(data.Current("QUnidad"), 0)), CInt(Nz(data.Current("UdValoracion"), 1)), CDbl(Nz(data.Current("Dto1"), 0)), CDbl(Nz(data.Current("Dto2"), 0)), CDbl(Nz(data.Current("Dto3"), 0)))
                ' AplicarDtos gives the discounted cost amount that the margin is applied to.
                Dim impPrevMatVentaAAux As Double = ProcessServer.ExecuteTask(Of GeneralObras.datosAplicarDtos, Double)(AddressOf GeneralObras.AplicarDtos, cDto, services)

                Dim dMargen As New Comunes.datosAplicarMargen(Nz(impPrevMatVentaAAux, 0), Nz(data.Current("MargenPrev"), 0))
                ProcessServer.ExecuteTask(Of Comunes.datosAplicarMargen)(AddressOf Comunes.AplicarMargen, dMargen, services)
                ' When AplicarMargen sets Cancel, ImpPrevMatVentaA keeps its previous value.
                If Not dMargen.Cancel Then data.Current("ImpPrevMatVentaA") = dMargen.Venta

                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes QPrev from the new Manual flag: QUnidad alone when it is true, otherwise QUnidad
    ''' × QPrevTrabajo from the context. For example, 2 × 5 gives 10 when it is false. It neither
    ''' stores data.Value into Manual nor recomputes amounts.
    ''' </summary>
    <Task()> Public Shared Sub CambioManual(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current("QPrev") = Nz(data.Current("QUnidad"), 0) * IIf(data.Value, 1, data.Context("QPrevTrabajo"))
    End Sub


    ''' <summary>
    ''' The first block reads the line's current TipoFacturacion, which is not yet overwritten. It
    ''' blocks leaving expedition or rental billing once Estado has left omIntroducido. The new
    ''' value is then checked: expedible marks the line Expedible and sets TipoFactAlquiler to
    ''' SinAlquiler, and switching to rental billing is refused when TipoFactAlquiler is
    ''' SinAlquiler.
    ''' </summary>
    <Task()> Public Shared Sub CambioTipoFacturacion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Current("TipoFacturacion")) > 0 Then
            If data.Current("TipoFacturacion") = enumomATipoFacturacionAlquiler.omTFAExpedicion OrElse _
               data.Current("TipoFacturacion") = enumomATipoFacturacionAlquiler.omTFAAlquiler Then
                If data.Current("Estado") <> enumomEstado.omIntroducido Then _
                    ApplicationService.GenerateError("No se puede modificar el campo Tipo de Facturación por haberse generado el albarán.")
            End If
        End If
        If data.Value = enumomTipoFacturacion.omExpedible Then
            data.Current("Expedible") = True
            If data.Current.ContainsKey("TipoFactAlquiler") Then _
                data.Current("TipoFactAlquiler") = enumTipoFacturacionAlquiler.omTFASinAlquiler
        ElseIf data.Value = enumomATipoFacturacionAlquiler.omTFAAlquiler Then
            If data.Current.ContainsKey("TipoFactAlquiler") AndAlso data.Current("TipoFactAlquiler") = enumTipoFacturacionAlquiler.omTFASinAlquiler Then _
                ApplicationService.GenerateError("No es posible cambiar el Tipo Facturación a Por Alquiler. El Tipo de Factura Alquiler de la Línea es Sin Alquiler.")
        End If
    End Sub

    ''' <summary>
    ''' Stores the new rental billing type first, so that TipoFacturacionAlquiler checks and derives
    ''' from it.
    ''' </summary>
    <Task()> Public Shared Sub CambioTipoFacturacionAlquiler(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.current(data.columnname) = data.value
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf TipoFacturacionAlquiler, data.Current, services)
    End Sub

    ''' <summary>
    ''' Runs only when the row has both billing columns. It first blocks changes after the delivery
    ''' note exists (Estado not omIntroducido). Then, unless the line is Servido, it derives
    ''' TipoFacturacion from TipoFactAlquiler: SinAlquiler gives expedition, and any other value
    ''' gives rental. A Servido line cannot be set to SinAlquiler.
    ''' </summary>
    <Task()> Public Shared Sub TipoFacturacionAlquiler(ByVal current As IPropertyAccessor, ByVal services As ServiceProvider)
        If current.ContainsKey("TipoFacturacion") AndAlso current.ContainsKey("TipoFactAlquiler") Then
            ' A null TipoFacturacion becomes 0 and matches no case, so only the Estado checks
            ' below apply.
            Select Case CInt(Nz(current("TipoFacturacion"), 0))
                Case enumomATipoFacturacionAlquiler.omTFAAlquiler
                    If current("Estado") <> enumomEstado.omIntroducido AndAlso _
                       current("TipoFactAlquiler") = enumTipoFacturacionAlquiler.omTFASinAlquiler Then _
                           ApplicationService.GenerateError("El Tipo de Factura Alquiler no se puede cambiar a Sin Alquiler por haberse generado el albarán de tipo de facturación por alquiler.")
                Case enumomATipoFacturacionAlquiler.omTFAExpedicion
                    If current("Estado") <> enumomEstado.omIntroducido Then _
                        ApplicationService.GenerateError("El Tipo de Factura Alquiler no se puede modificar por habersegenerado el albarán de tipo de facturación por expedición.")
            End Select

            If current("Estado") = enumomEstado.omServido Then
                If current("TipoFactAlquiler") = enumTipoFacturacionAlquiler.omTFASinAlquiler Then
                    ApplicationService.GenerateError("No es posible cambiar el Tipo Factura Alquiler a  Sin Alquiler. El Material está en Estado Servido.  ")
                End If
            Else
                If current("TipoFactAlquiler") = enumTipoFacturacionAlquiler.omTFASinAlquiler Then
                    current("TipoFacturacion") = CInt(enumomATipoFacturacionAlquiler.omTFAExpedicion)
                Else
                    current("TipoFacturacion") = CInt(enumomATipoFacturacionAlquiler.omTFAAlquiler)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Goes over the added or modified job rows. Only modified rows whose QPrev changed do any
    ''' work, since added rows fail the RowState test. For each non-manual material of such a job,
    ''' it recomputes QPrev, refreshes tariffs and amounts, and sets up the recalculation of the
    ''' document's totals.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularCantidadesMateriales(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        'Buscamos si se han Modificado o Añadido nuevos trabajos

        ' Añadimos todas las Líneas de Materiales del objeto Previsto 
        '  correspondientes a las lineas de trabajo pendientes de guardar
        ' En este momento recalculamos la Cantidad y el Precio de Venta del Material
        ' (recalculamos los Importes del Material en la Grabación)

        ' Esta solución vale para seguir generando Albarán de Trabajo, 
        ' Situar las Líneas de Albarán de Trabajo en el Doc. de Previsto 
        '   y luego generar el Albarán de Proveedor.

        Dim blnModificado As Boolean = False
        ' Added Or ModifiedOriginal returns both newly added and modified job rows in a single
        ' pass.
        For Each drTrabajo As DataRow In doc.dtTrabajos.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)

            ' The Original version exists only for modified rows, so the RowState test must come
            ' first; AndAlso keeps QPrev from being read on added rows.
            If drTrabajo.RowState = DataRowState.Modified AndAlso drTrabajo("QPrev") <> drTrabajo("QPrev", DataRowVersion.Original) Then
                Dim strFiltro As New Filter
                strFiltro.Add(New NumberFilterItem("IDTrabajo", drTrabajo("IDTrabajo")))
                ' Rental documents add an IsNull condition on Lote to the job filter before the
                ' materials are selected.
                If doc.Alquiler Then strFiltro.Add(New IsNullFilterItem("Lote", True))

                ' The filter is composed into an ADO expression string so that DataTable.Select
                ' can run it on the in-memory materials.
                For Each drMaterial As DataRow In doc.dtMateriales.Select(strFiltro.Compose(New AdoFilterComposer))
                    ' Manual lines keep their quantity. Other lines follow the job: QUnidad 2 with
                    ' a job QPrev changed from 3 to 6 gives a QPrev of 12.
                    If Not drMaterial("Manual") Then
                        blnModificado = True
                        drMaterial("QPrev") = drMaterial("QUnidad") * drTrabajo("QPrev")
                        Dim oVData As New BusinessData
                        ' The tariff context is built from the document header's customer and
                        ' start date, since no rule context exists here.
                        oVData("IDCliente") = doc.HeaderRow("IDCliente")
                        oVData("Fecha") = doc.HeaderRow("FechaInicio")
                        ' DataRowPropertyAccessor wraps the row, so tariff and amount writes land
                        ' directly in dtMateriales.
                        Dim oProp As IPropertyAccessor = New DataRowPropertyAccessor(drMaterial)
                        Dim oDatos As New BusinessRuleData() With {.Current = oProp, .Context = oVData}
                        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GeneralObras.GetTarifaCliente, oDatos, services)
                        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GeneralObras.GetTarifaCompra, oDatos, services)

                        Dim cImporte As New GeneralObras.DatosCalcularImporte(oProp, GeneralObras.enumTipoImporte.enumPrevisto)
                        ProcessServer.ExecuteTask(Of GeneralObras.DatosCalcularImporte)(AddressOf GeneralObras.CalcularImporte, cImporte, services)

                        ' Runs for each changed material line and passes the job id, so the
                        ' document totals are set to be recalculated for that job.
                        Dim cRecalculo As New GeneralObras.DatosRecalcularImportes(doc, doc.dtMateriales.TableName, drTrabajo("IDTrabajo"))
                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, cRecalculo, services)
                    End If
                Next
            End If
        Next
    End Sub

    '''<summary>
    ''' Genera una Referencia de Material en la Tabla Maestra de Artículos a partir de un
    ''' DataTable con los datos necesarios.
    '''</summary>
    <Task()> Public Shared Sub GenerarMaterialesNoExistentes(ByVal data As DataTable, ByVal services As ServiceProvider)
        ' Null or empty input does nothing. Otherwise each row whose IDMaterial has no article
        ' becomes a copy of the template article named by ParametroObra.BC3MaterialPredeterminado,
        ' and all new articles are saved in a single Update.
        If Not data Is Nothing AndAlso data.Rows.Count > 0 Then
            Dim oArticulo As New Articulo
            'Recuperamos un artículo tipo con información Genérica del cual copiaremos para añadir los nuevos
            Dim Rfuente As DataRow = oArticulo.GetItemRow(services.GetService(Of ParametroObra)().BC3MaterialPredeterminado)
            Dim mode As DataRow
            ' AddNew supplies an empty article table with the right schema, used to collect the
            ' new rows.
            Dim dt As DataTable = oArticulo.AddNew
            For Each mode In data.Select
                'Si el artículo no existe, lo creamos
                Dim dtArticulo As DataTable = oArticulo.SelOnPrimaryKey(mode("IDMaterial"))
                If dtArticulo Is Nothing OrElse dtArticulo.Rows.Count = 0 Then
                    Dim drNew As DataRow = dt.NewRow
                    ' Copying ItemArray carries every column of the template into the new article;
                    ' only IDArticulo is replaced afterwards.
                    drNew.ItemArray = Rfuente.ItemArray
                    drNew("IDArticulo") = mode("IDMaterial")
                    dt.Rows.Add(drNew)
                End If
            Next
            ' A single Update after the loop saves every collected row; if no article was missing,
            ' the table is empty.
            oArticulo.Update(dt)
        End If
    End Sub


#End Region


End Class
