' Business logic for the lines of a purchase offer, stored in the entity named by cnEntidad, where
' each line holds one supplier's or contact's quote for the offer's article. Registered tasks set
' defaults on new lines, block deletion of lines already in progress, and require exactly one of
' supplier or contact. Business rules react to column edits on data.Current (the line), reading
' offer-level values from data.Context, and chain through ApplyBusinessRule: a supplier sets the
' purchase unit, the unit recomputes QCompra, and the price rule recomputes Importe. A line moves
' through Enviado, Confirmado and Adjudicado, and each rule checks the earlier states. The shared
' batch methods load a DocumentoOferta per offer, apply the same rules to its lines with the
' header row as context, and save the whole document.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

''' <summary>
''' The shared task methods serve both as registered process tasks and as business rules; the batch
''' methods create an instance only to call ApplyBusinessRule or to query.
''' </summary>
Public Class OfertaLinea
    Inherits BusinessHelper
    ''' <summary>
    ''' Passed to the base constructor and also used as the source name in the DataEngine filters of
    ''' the batch methods.
    ''' </summary>
    Private Const cnEntidad As String = "tbOfertaLinea"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    <Serializable()> _
    Public Class DataOferta
        Public IDLineaOferta As Integer
        Public Precio As Double
    End Class

    <Serializable()> _
    Public Class DataOfertaProveedor
        Public IDOferta() As String = {}
        Public IDProveedor() As String = {}
    End Class

#Region " AddNew "

    ''' <summary>
    ''' Base tasks run first, then the defaults below are written over the new row.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPredeterminados)
    End Sub

    ''' <summary>
    ''' Gives the new line its own numeric key and starts it unsent, unconfirmed and unawarded, with
    ''' zero price, amount and discounts. ADDProveedores copies these starting values through
    ''' AddNewForm.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDLineaOferta") = AdminData.GetAutoNumeric
        data("Confirmado") = False
        data("Adjudicado") = False
        data("Enviado") = False
        data("PrecioOfertado") = 0
        data("Importe") = 0
        data("Dto1") = 0
        data("Dto2") = 0
        data("Dto3") = 0
    End Sub

#End Region

#Region " Delete "

    ''' <summary>
    ''' The state check is added before the base delete tasks, so a line in any of the three states
    ''' raises before those tasks run.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        deleteProcess.AddTask(Of DataRow)(AddressOf DeleteOferta)
        MyBase.RegisterDeleteTasks(deleteProcess)
    End Sub

    ''' <summary>
    ''' A line that has been sent, confirmed or awarded cannot be deleted. GenerateError raises,
    ''' which ends the delete process.
    ''' </summary>
    <Task()> Public Shared Sub DeleteOferta(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data("Enviado") Or data("Confirmado") Or data("Adjudicado") Then ApplicationService.GenerateError("La Oferta no se puede borrar. No se puede borrar una Oferta que contenga Lineas enviadas.")
    End Sub

#End Region

#Region " Validate "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidaDatosObligatorios)
    End Sub

    ''' <summary>
    ''' Exactly one of IDProveedor and IDEmpresa must be filled: both empty or both filled raises.
    ''' CambioProveedor and CambioEmpresa clear the other field during editing, so lines edited
    ''' through the rules normally pass.
    ''' </summary>
    <Task()> Public Shared Sub ValidaDatosObligatorios(ByVal dr As DataRow, ByVal services As ServiceProvider)
        If Length(dr("IDProveedor")) = 0 And Length(dr("IDEmpresa")) = 0 Then
            ApplicationService.GenerateError("Debe introducir un Proveedor o un Contacto.")
        ElseIf Length(dr("IDProveedor")) > 0 And Length(dr("IDEmpresa")) > 0 Then
            ApplicationService.GenerateError("Ha introducido un Proveedor y un Contacto. Indique únicamente uno de ellos.")
        End If
    End Sub

#End Region

#Region " BusinessRules "

    ''' <summary>
    ''' Each column maps to the rule run when it changes. The price and the three discounts share
    ''' CambioPrecios, so any of them recomputes Importe.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim brs As BusinessRules

        brs = New BusinessRules
        brs.Add("IDFormaPago", AddressOf CambioFormaPago)
        brs.Add("IDCondicionPago", AddressOf CambioCondicionPago)
        brs.Add("IDDiaPago", AddressOf CambioDiaPago)
        brs.Add("IDUDCompra", AddressOf CambioUDCompra)
        brs.Add("IDCondicionEnvio", AddressOf CambioCondicionEnvio)
        brs.Add("IDFormaEnvio", AddressOf CambioFormaEnvio)

        brs.Add("IDProveedor", AddressOf CambioProveedor)
        brs.Add("IDEmpresa", AddressOf CambioEmpresa)
        brs.Add("IDContacto", AddressOf CambioContacto)

        brs.Add("PrecioOfertado", AddressOf CambioPrecios)
        brs.Add("Dto1", AddressOf CambioPrecios)
        brs.Add("Dto2", AddressOf CambioPrecios)
        brs.Add("Dto3", AddressOf CambioPrecios)


        brs.Add("Enviado", AddressOf CambioEnviado)
        brs.Add("Confirmado", AddressOf CambioConfirmado)
        brs.Add("Adjudicado", AddressOf CambioAdjudicado)
        brs.Add("QCompra", AddressOf CambioCantidadCompra)
        Return brs
    End Function

    ''' <summary>
    ''' An empty value is accepted, which lets the user clear the field. A non-empty one must exist
    ''' as a payment method key.
    ''' </summary>
    <Task()> Public Shared Sub CambioFormaPago(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dt As DataTable
        If Length(data.Value) > 0 Then
            dt = New Negocio.FormaPago().SelOnPrimaryKey(data.Value)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                ApplicationService.GenerateError("La forma de pago no existe.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioCondicionPago(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Only the errors raised by ValidaCondicionPago matter here; the table it returns is
        ' discarded.
        If Length(data.Value) > 0 Then ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Negocio.CondicionPago.ValidaCondicionPago, data.Value, services)
    End Sub

    ''' <summary>
    ''' Same pattern as CambioFormaPago: empty clears, a non-empty payment day must exist.
    ''' </summary>
    <Task()> Public Shared Sub CambioDiaPago(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dt As DataTable
        If Length(data.Value) > 0 Then
            dt = New Negocio.DiaPago().SelOnPrimaryKey(data.Value)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                ApplicationService.GenerateError("El día de pago no existe.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' After the unit is validated, QCompra is recomputed for it. The PrecioOfertado rule is then
    ''' re-applied with the current price so Importe follows the new quantity. ApplyBusinessRule
    ''' returns the updated row, which replaces data.Current.
    ''' </summary>
    <Task()> Public Shared Sub CambioUDCompra(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Negocio.UdMedida.ValidaUDMedida, data.Value, services)
            ' RecalcularQCompra receives the same data, so data.ColumnName is still IDUDCompra
            ' when it runs.
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularQCompra, data, services)

            Dim rn As New OfertaLinea
            data.Current = rn.ApplyBusinessRule("PrecioOfertado", data.Current("PrecioOfertado"), data.Current, data.Context)
        End If
    End Sub

    ''' <summary>
    ''' The triggering value is written into the row first, so that when the trigger is IDUDCompra
    ''' the new unit is read below. Factor comes from ArticuloUnidadAB between the article's
    ''' IDUDInterna (from context) and the line's IDUDCompra, and QCompra = Factor × QOferta. For
    ''' example, factor 12 and QOferta 5 give QCompra 60. A null factor or QOferta counts as 0.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularQCompra(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim Factor As Double
        Dim fc As Negocio.ArticuloUnidadAB.DatosFactorConversion

        data.Current(data.ColumnName) = data.Value
        ' With no purchase unit, Factor and QCompra are left unchanged.
        If Length(data.Current("IDUDCompra")) > 0 Then
            fc = New Negocio.ArticuloUnidadAB.DatosFactorConversion
            fc.IDArticulo = CStr(data.Context("IDArticulo"))
            fc.IDUdMedidaA = CStr(data.Context("IDUDInterna"))
            fc.IDUdMedidaB = CStr(data.Current("IDUDCompra"))
            fc.UnoSiNoExiste = False
            Factor = ProcessServer.ExecuteTask(Of Negocio.ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf Negocio.ArticuloUnidadAB.FactorDeConversion, fc, services)
            data.Current("Factor") = Factor
            data.Current("QCompra") = Nz(data.Current("Factor"), 0) * Nz(data.Context("QOferta"), 0)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern: empty clears, a non-empty shipping condition must exist.
    ''' </summary>
    <Task()> Public Shared Sub CambioCondicionEnvio(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dt As DataTable

        If Length(data.Value) > 0 Then
            dt = New Negocio.CondicionEnvio().SelOnPrimaryKey(data.Value)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                ApplicationService.GenerateError("La condición de envío no existe.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern: empty clears, a non-empty shipping method must exist.
    ''' </summary>
    <Task()> Public Shared Sub CambioFormaEnvio(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dt As DataTable
        If Length(data.Value) > 0 Then
            dt = New Negocio.FormaEnvio().SelOnPrimaryKey(data.Value)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                ApplicationService.GenerateError("La forma de envío no existe.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires IDArticulo in the context. The supplier's description and reference for the article
    ''' come from vRefArticuloProveedor when a row exists; a missing row raises nothing. The contact
    ''' fields are cleared to keep the one-of rule. The purchase unit is the supplier-article unit
    ''' when set, otherwise the header's IDUDCompra. The IDUDCompra rule then runs, cascading to
    ''' QCompra and Importe. An empty value changes nothing.
    ''' </summary>
    <Task()> Public Shared Sub CambioProveedor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim Cache As Business.General.EntityInfoCache(Of Negocio.ArticuloProveedorInfo)
        Dim Articulo As Negocio.ArticuloProveedorInfo
        Dim dt As DataTable
        Dim f As Filter
        Dim rn As OfertaLinea

        If Length(data.Value) > 0 Then
            f = New Filter
            f.Add(New StringFilterItem("IDArticulo", data.Context("IDArticulo")))
            f.Add(New StringFilterItem("IDProveedor", data.Value))
            dt = New Engine.BE.DataEngine().Filter("vRefArticuloProveedor", f)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                data.Current("DescProveedor") = dt.Rows(0)("DescProveedor")
                data.Current("IDRefProv") = dt.Rows(0)("RefProveedor")
            End If


            data.Current("IDEmpresa") = DBNull.Value
            data.Current("DescEmpresa") = DBNull.Value

            Cache = services.GetService(Of Business.General.EntityInfoCache(Of Negocio.ArticuloProveedorInfo))()

            ' The cache entry is looked up by supplier and article together.
            Articulo = Cache.GetEntity(data.Value, data.Context("IDArticulo"))
            If Not Articulo Is Nothing Then
                If Length(Articulo.IDUDCompra) Then
                    data.Current("IDUDCompra") = Articulo.IDUDCompra
                Else
                    data.Current("IDUDCompra") = data.Context("IDUDCompra")
                End If
            Else
                data.Current("IDUDCompra") = data.Context("IDUDCompra")
            End If
            rn = New OfertaLinea
            data.Current = rn.ApplyBusinessRule("IDUDCompra", data.Current("IDUDCompra"), data.Current, data.Context)
        End If
    End Sub

    ''' <summary>
    ''' A contact that does not exist raises. A known one copies its description and clears the
    ''' supplier fields, the mirror of CambioProveedor.
    ''' </summary>
    <Task()> Public Shared Sub CambioEmpresa(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim bh As BusinessHelper

        If Length(data.Value) > 0 Then
            bh = BusinessHelper.CreateBusinessObject("Empresa")
            dt = bh.SelOnPrimaryKey(data.Value)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                data.Current("DescEmpresa") = dt.Rows(0)("DescEmpresa")
                data.Current("IDProveedor") = DBNull.Value
                data.Current("DescProveedor") = DBNull.Value
            Else
                ApplicationService.GenerateError("El contacto no existe.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting a contact clears IDProveedor. An empty value leaves the line unchanged.
    ''' </summary>
    <Task()> Public Shared Sub CambioContacto(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            data.Current("IDProveedor") = DBNull.Value
        End If

    End Sub

    ''' <summary>
    ''' A non-empty value must be numeric and is stored before anything is computed. The currency is
    ''' the line's IDMoneda, else the supplier's currency from the cache, else MonedaA, and is
    ''' looked up for FechaOferta (Date.MinValue when null). The price is rounded to the currency's
    ''' price decimals. Importe is computed from QCompra, price and up to three discounts, with null
    ''' discounts taken as 0. An empty value only sets Importe to 0, without storing anything.
    ''' </summary>
    <Task()> Public Shared Sub CambioPrecios(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim MonedaInfo As Business.General.MonedaInfo
        Dim Precio As DataPrecio
        Dim IProveedor As Negocio.ProveedorInfo
        Dim EnvioCache As Business.General.EntityInfoCache(Of Negocio.ProveedorInfo)

        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then

                data.Current(data.ColumnName) = data.Value

                Dim MonedaCache As Business.General.MonedaCache = services.GetService(Of Business.General.MonedaCache)()

                If data.Current.ContainsKey("IDMoneda") AndAlso Length(data.Current("IDMoneda")) > 0 Then
                    MonedaInfo = MonedaCache.GetMoneda(data.Current("IDMoneda"), Nz(data.Context("FechaOferta"), Date.MinValue))
                ElseIf data.Current.ContainsKey("IDProveedor") AndAlso Length(data.Current("IDProveedor")) > 0 Then
                    EnvioCache = services.GetService(Of Business.General.EntityInfoCache(Of Negocio.ProveedorInfo))()
                    IProveedor = EnvioCache.GetEntity(data.Current("IDProveedor"))
                    MonedaInfo = MonedaCache.GetMoneda(IProveedor.IDMoneda, Nz(data.Context("FechaOferta"), Date.MinValue))
                Else
                    MonedaInfo = MonedaCache.MonedaA
                End If

                ' The price is rounded even when a discount column triggered the rule, so every
                ' path leaves PrecioOfertado at the currency's precision.
                data.Current("PrecioOfertado") = xRound(data.Current("PrecioOfertado"), MonedaInfo.NDecimalesPrecio)

                ' Option Compare Text makes this comparison case-insensitive. Only a price edit,
                ' not a discount edit, can confirm. A non-zero price on a sent line sets
                ' Confirmado directly and calls Confirmar instead of the CambioConfirmado rule, so
                ' the header's payment and shipping values overwrite the line's.
                If data.ColumnName = "PrecioOfertado" Then
                    If Nz(data.Current("Enviado"), False) And data.Value <> 0 Then
                        data.Current("Confirmado") = True
                        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Confirmar, data, services)
                    End If
                End If

                Precio = New DataPrecio
                Precio.Cantidad = data.Current("QCompra")
                ' UDValoracion 1 means the price applies per single unit of QCompra.
                Precio.UDValoracion = 1
                Precio.Precio = data.Current("PrecioOfertado")
                Precio.Dto1 = Nz(data.Current("Dto1"), 0)
                Precio.Dto2 = Nz(data.Current("Dto2"), 0)
                Precio.Dto3 = Nz(data.Current("Dto3"), 0)
                Precio.NDecimales = MonedaInfo.NDecimalesImporte
                data.Current("Importe") = ProcessServer.ExecuteTask(Of DataPrecio, Double)(AddressOf General.CalcularImporte, Precio, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        Else
            data.Current("Importe") = 0
        End If
    End Sub

    ''' <summary>
    ''' Marking a line sent is refused while it is confirmed or awarded, or while the header's
    ''' Estado is 2. Unmarking requires a supplier or contact on the line. No field is changed here:
    ''' the rule only checks.
    ''' </summary>
    <Task()> Public Shared Sub CambioEnviado(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Nz(data.Value, False) Then
            If data.Current("Confirmado") Or data.Current("Adjudicado") Then
                ApplicationService.GenerateError("Debe desmarcar antes la línea como confirmada y adjudicada.")
            ElseIf data.Context.ContainsKey("Estado") AndAlso data.Context("Estado") = 2 Then
                ApplicationService.GenerateError("Esta oferta está adjudicada. Debe desmarcar primero el proveedor al que está adjudicada.")
            End If
        Else
            If Length(data.Current("IDProveedor")) = 0 And Length(data.Current("IDEmpresa")) = 0 Then
                ApplicationService.GenerateError("Debe introducir un Proveedor o un Contacto.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unconfirming wipes the payment, shipping, price, delivery date and supplier offer number.
    ''' Confirming stamps today's date and fills only the empty fields, first from the header
    ''' context, then payment fields from the supplier master, then shipping fields from the
    ''' parameters. Confirmar instead overwrites payment and shipping from the context.
    ''' </summary>
    <Task()> Public Shared Sub CambioConfirmado(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim p As Negocio.Proveedor
        Dim dt As DataTable
        Dim Params As Business.General.Parametro

        If Not Nz(data.Value, False) Then
            data.Current("IDDiaPago") = DBNull.Value
            data.Current("IDFormaPago") = DBNull.Value
            data.Current("IDCondicionPago") = DBNull.Value
            data.Current("IDFormaEnvio") = DBNull.Value
            data.Current("IDCondicionEnvio") = DBNull.Value
            ' The price is set directly rather than through the PrecioOfertado rule.
            data.Current("PrecioOfertado") = 0
            data.Current("FechaEntr") = DBNull.Value
            data.Current("SuNumOferta") = DBNull.Value
        Else
            data.Current("FechaConf") = Today
            If Length(data.Current("FechaEntr")) = 0 Then data.Current("FechaEntr") = data.Context("FechaEntrega")

            If Length(data.Current("IDFormaPago")) = 0 Then data.Current("IDFormaPago") = data.Context("IDFormaPago")
            If Length(data.Current("IDCondicionPago")) = 0 Then data.Current("IDCondicionPago") = data.Context("IDCondicionPago")
            If Length(data.Current("IDDiaPago")) = 0 Then data.Current("IDDiaPago") = data.Context("IDDiaPago")
            If Length(data.Current("IDFormaEnvio")) = 0 Then data.Current("IDFormaEnvio") = data.Context("IDFormaEnvio")
            If Length(data.Current("IDCondicionEnvio")) = 0 Then data.Current("IDCondicionEnvio") = data.Context("IDCondicionEnvio")

            ' The supplier master is consulted only when a supplier is set, so a contact-only line
            ' can keep blank payment fields.
            If Length(data.Current("IDFormaPago")) = 0 OrElse Length(data.Current("IDCondicionPago")) = 0 OrElse Length(data.Current("IDDiaPago")) = 0 Then
                If Length(data.Current("IDProveedor")) > 0 Then
                    p = New Negocio.Proveedor
                    dt = p.SelOnPrimaryKey(data.Current("IDProveedor"))
                    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                        If Length(data.Current("IDFormaPago")) = 0 Then data.Current("IDFormaPago") = dt.Rows(0)("IDFormaPago")
                        If Length(data.Current("IDCondicionPago")) = 0 Then data.Current("IDCondicionPago") = dt.Rows(0)("IDCondicionPago")
                        If Length(data.Current("IDDiaPago")) = 0 Then data.Current("IDDiaPago") = dt.Rows(0)("IDDiaPago")
                    End If
                End If
            End If

            ' If either shipping field is still empty, both are replaced by the parameter
            ' defaults, so a filled one is overwritten as well.
            If Length(data.Current("IDFormaEnvio")) = 0 OrElse Length(data.Current("IDCondicionEnvio")) = 0 Then
                Params = New Business.General.Parametro
                data.Current("IDFormaEnvio") = Params.FormaEnvio
                data.Current("IDCondicionEnvio") = Params.CondicionEnvio
            End If

        End If
    End Sub

    ''' <summary>
    ''' Awarding requires the line to be both sent and confirmed and to have a supplier, so
    ''' contact-only lines cannot be awarded. Removing the award is not checked.
    ''' </summary>
    <Task()> Public Shared Sub CambioAdjudicado(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Nz(data.Value, False) Then
            If Not data.Current("Enviado") Or Not data.Current("Confirmado") Then
                ApplicationService.GenerateError("Debe marcar antes la línea como enviada y confirmada.")
            ElseIf Length(data.Current("IDProveedor")) = 0 Then
                ApplicationService.GenerateError("Únicamente se pueden Adjudicar Ofertas que tengan asignadas un Proveedor.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' A non-numeric quantity raises. Otherwise the quantity is stored and, when the header has
    ''' QOferta, Factor becomes QOferta / QCompra; for example, QOferta 10 and QCompra 5 give Factor
    ''' 2. The currency choice and the Importe computation then match CambioPrecios, but the price
    ''' is not rounded here.
    ''' </summary>
    <Task()> Public Shared Sub CambioCantidadCompra(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim MonedaInfo As Business.General.MonedaInfo
        Dim Precio As DataPrecio
        Dim IProveedor As Negocio.ProveedorInfo
        Dim EnvioCache As Business.General.EntityInfoCache(Of Negocio.ProveedorInfo)

        If Not IsNumeric(data.Value) Then
            ApplicationService.GenerateError("La cantidad de Compra debe ser un valor numérico.")
        Else
            data.Current(data.ColumnName) = data.Value
            If data.Context.ContainsKey("QOferta") AndAlso Length(data.Context("QOferta")) > 0 Then
                data.Current("Factor") = data.Context("QOferta") / data.Current("QCompra")
            End If

            Dim MonedaCache As Business.General.MonedaCache = services.GetService(Of Business.General.MonedaCache)()

            If data.Current.ContainsKey("IDMoneda") AndAlso Length(data.Current("IDMoneda")) > 0 Then
                MonedaInfo = MonedaCache.GetMoneda(data.Current("IDMoneda"), Nz(data.Context("FechaOferta"), Date.MinValue))
            ElseIf data.Current.ContainsKey("IDProveedor") AndAlso Length(data.Current("IDProveedor")) > 0 Then
                EnvioCache = services.GetService(Of Business.General.EntityInfoCache(Of Negocio.ProveedorInfo))()
                IProveedor = EnvioCache.GetEntity(data.Current("IDProveedor"))
                MonedaInfo = MonedaCache.GetMoneda(IProveedor.IDMoneda, Nz(data.Context("FechaOferta"), Date.MinValue))
            Else
                MonedaInfo = MonedaCache.MonedaA
            End If

            Precio = New DataPrecio
            Precio.Cantidad = data.Current("QCompra")
            Precio.UDValoracion = 1
            Precio.Precio = data.Current("PrecioOfertado")
            Precio.Dto1 = Nz(data.Current("Dto1"), 0)
            Precio.Dto2 = Nz(data.Current("Dto2"), 0)
            Precio.Dto3 = Nz(data.Current("Dto3"), 0)
            Precio.NDecimales = MonedaInfo.NDecimalesImporte
            data.Current("Importe") = ProcessServer.ExecuteTask(Of DataPrecio, Double)(AddressOf General.CalcularImporte, Precio, services)
        End If
    End Sub
#End Region

#Region " Otros "

    ''' <summary>
    ''' Stamps today's confirmation date, fills the delivery date and purchase unit only when empty,
    ''' and overwrites the payment and shipping fields with the header values. The same supplier and
    ''' parameter fallbacks as CambioConfirmado then fill what is still empty. It does not set
    ''' Confirmado itself; CambioPrecios sets it before calling.
    ''' </summary>
    <Task()> Public Shared Sub Confirmar(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim p As Negocio.Proveedor
        Dim dt As DataTable
        Dim Params As Business.General.Parametro
        data.Current("FechaConf") = Today
        If Length(data.Current("FechaEntr")) = 0 Then data.Current("FechaEntr") = data.Context("FechaEntrega")
        data.Current("IDFormaPago") = data.Context("IDFormaPago")
        data.Current("IDCondicionPago") = data.Context("IDCondicionPago")
        data.Current("IDDiaPago") = data.Context("IDDiaPago")
        If Length(data.Current("IDUDCompra")) = 0 Then data.Current("IDUDCompra") = data.Context("IDUDCompra")
        data.Current("IDFormaEnvio") = data.Context("IDFormaEnvio")
        data.Current("IDCondicionEnvio") = data.Context("IDCondicionEnvio")

        If Length(data.Current("IDFormaPago")) = 0 OrElse Length(data.Current("IDCondicionPago")) = 0 OrElse Length(data.Current("IDDiaPago")) = 0 Then
            If Length(data.Current("IDProveedor")) > 0 Then
                p = New Negocio.Proveedor
                dt = p.SelOnPrimaryKey(data.Current("IDProveedor"))
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    If Length(data.Current("IDFormaPago")) = 0 Then data.Current("IDFormaPago") = dt.Rows(0)("IDFormaPago")
                    If Length(data.Current("IDCondicionPago")) = 0 Then data.Current("IDCondicionPago") = dt.Rows(0)("IDCondicionPago")
                    If Length(data.Current("IDDiaPago")) = 0 Then data.Current("IDDiaPago") = dt.Rows(0)("IDDiaPago")
                End If
            End If
        End If

        If Length(data.Current("IDFormaEnvio")) = 0 OrElse Length(data.Current("IDCondicionEnvio")) = 0 Then
            Params = New Business.General.Parametro
            data.Current("IDFormaEnvio") = Params.FormaEnvio
            data.Current("IDCondicionEnvio") = Params.CondicionEnvio
        End If
    End Sub

    ''' <summary>
    ''' Sets Enviado directly on every row and saves with UpdateTable. The CambioEnviado checks are
    ''' not run. A Nothing or empty table does nothing.
    ''' </summary>
    <Task()> Public Shared Sub EnviarOfertas(ByVal dtLineasOfertas As DataTable, ByVal services As ServiceProvider)
        If Not dtLineasOfertas Is Nothing AndAlso dtLineasOfertas.Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In dtLineasOfertas.Rows
                dr("Enviado") = True
            Next
            BusinessHelper.UpdateTable(dtLineasOfertas)
        End If
    End Sub

    ''' <summary>
    ''' The Integer ids are copied into an Object array because InListFilterItem takes one. The
    ''' query keeps lines filtered on IDProveedor nullness and Confirmado True. For each line, its
    ''' whole offer is loaded, the Adjudicado rule runs on that line with the header as context, the
    ''' offer state is updated and the document is saved. Two lines of the same offer therefore load
    ''' and save that offer twice.
    ''' </summary>
    <Task()> Public Shared Sub AdjudicarOfertas(ByVal LineasOfertas() As Integer, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim drOferta As DataRow
        Dim rn As OfertaLinea
        Dim doc As DocumentoOferta
        Dim BDC As BusinessData
        Dim drLinea As DataRow

        If LineasOfertas.Length > 0 Then
            Dim aLineasOfertas(LineasOfertas.Length - 1) As Object
            LineasOfertas.CopyTo(aLineasOfertas, 0)

            Dim f As New Filter
            f.Add(New InListFilterItem("IDLineaOferta", aLineasOfertas))
            f.Add(New IsNullFilterItem("IDProveedor", False))
            f.Add(New BooleanFilterItem("Confirmado", True))
            dt = New Engine.BE.DataEngine().Filter(cnEntidad, f)
        End If

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            For Each drOferta In dt.Rows
                'Cargamos la oferta de la que forma parte la línea a adjudicar.
                doc = New DocumentoOferta({drOferta("IDOferta")})
                BDC = New BusinessData(doc.HeaderRow)
                rn = New OfertaLinea
                ' IdLineaOferta is numeric, so it is concatenated into the Select expression
                ' without quotes.
                Dim drLineas() As DataRow = doc.dtLinea.Select("IdLineaOferta =" & drOferta("IdLineaOferta"))
                For Each drLinea In drLineas
                    rn.ApplyBusinessRule("Adjudicado", True, drLinea, BDC)
                    ' Runs once per matching line, after that line's award rule, so the offer
                    ' state sees the new award before the save.
                    ProcessServer.ExecuteTask(Of DocumentoOferta)(AddressOf ProcesoOfertaCompra.TratarEstadoOferta, doc, services)
                Next
                ProcessServer.ExecuteTask(Of DocumentoOferta)(AddressOf Business.General.Comunes.UpdateDocument, doc, services)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Only lines that are sent and not yet confirmed are kept. The hashtable collects each
    ''' distinct IDOferta once, so each offer is loaded, confirmed and saved a single time. The
    ''' Select sort does not fix the processing order, since Hashtable key order is unspecified.
    ''' </summary>
    <Task()> Public Shared Sub ConfirmarOfertas(ByVal LineasOfertas() As Integer, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim dr As DataRow
        Dim rn As OfertaLinea
        Dim f As New Filter
        Dim f1 As Filter
        Dim doc As DocumentoOferta
        Dim sIDOferta As String
        Dim drLinea As DataRow
        Dim BDC As BusinessData
        Dim ht As Hashtable

        If LineasOfertas.Length > 0 Then
            Dim aLineasOfertas(LineasOfertas.Length - 1) As Object
            LineasOfertas.CopyTo(aLineasOfertas, 0)

            f.Add(New InListFilterItem("IDLineaOferta", aLineasOfertas))
            f.Add(New BooleanFilterItem("Enviado", True))
            f.Add(New BooleanFilterItem("Confirmado", False))

            dt = New Engine.BE.DataEngine().Filter(cnEntidad, f)
        End If

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

            ht = New Hashtable
            For Each dr In dt.Select(Nothing, "IDOferta")
                If Not ht.ContainsKey(dr("IDOferta")) Then
                    ht.Add(dr("IDOferta"), Nothing)
                End If
            Next

            rn = New OfertaLinea
            For Each sIDOferta In ht.Keys
                doc = New DocumentoOferta({sIDOferta})
                f1 = New Filter
                f1.Add(New StringFilterItem("IDOferta", sIDOferta))
                ' The original filter is nested inside f1, so the in-memory Select applies the
                ' same id list and state conditions plus the offer id, and only the requested
                ' lines of that offer are confirmed.
                f1.Add(f)
                BDC = New BusinessData(doc.HeaderRow)
                For Each drLinea In doc.dtLinea.Select(f1.Compose(New AdoFilterComposer))
                    ' Goes through the Confirmado rule, so only empty fields are filled from the
                    ' header.
                    rn.ApplyBusinessRule("Confirmado", True, drLinea, BDC)
                Next
                ProcessServer.ExecuteTask(Of DocumentoOferta)(AddressOf Business.General.Comunes.UpdateDocument, doc, services)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Hashtable.Add throws on a duplicate IDLineaOferta in data. An empty array yields no query
    ''' and no change. Lines are grouped by offer as in ConfirmarOfertas. Each line is copied into a
    ''' BusinessData, which gets the new price and a QCompra recomputed from the header's QOferta
    ''' and the unit factor. The PrecioOfertado rule then runs on the copy, rounding, possibly
    ''' confirming and recomputing Importe, and every column is copied back before the offer is
    ''' saved.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPrecios(ByVal data() As DataOferta, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim i As Integer
        Dim aLineasOfertas(data.Length - 1) As Object
        Dim ht As New Hashtable
        Dim f As Filter
        For i = 0 To data.Length - 1
            aLineasOfertas(i) = data(i).IDLineaOferta
            ht.Add(data(i).IDLineaOferta, data(i))
        Next

        f = New Filter
        If aLineasOfertas.Length > 0 Then
            f.Add(New InListFilterItem("IDLineaOferta", aLineasOfertas))
            dt = New Engine.BE.DataEngine().Filter(cnEntidad, f)
        End If

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim ht2 As New Hashtable
            For Each dr As DataRow In dt.Select(Nothing, "IDOferta")
                If Not ht2.ContainsKey(dr("IDOferta")) Then
                    ht2.Add(dr("IDOferta"), Nothing)
                End If
            Next

            Dim ci As Business.General.EntityInfoCache(Of Negocio.ArticuloInfo) = services.GetService(Of Business.General.EntityInfoCache(Of Negocio.ArticuloInfo))()
            Dim n As OfertaLinea = New OfertaLinea
            For Each sIDOferta As String In ht2.Keys
                Dim doc As New DocumentoOferta({sIDOferta})
                Dim f2 As New Filter
                f2.Add(New StringFilterItem("IDOferta", sIDOferta))
                f2.Add(f)
                Dim BDC As BusinessData = New BusinessData(doc.HeaderRow)
                For Each drLinea As DataRow In doc.dtLinea.Select(f2.Compose(New AdoFilterComposer))
                    Dim Context As BusinessData = New BusinessData(drLinea)
                    ' The hashtable maps the line id back to its DataOferta, giving the requested
                    ' price for this line.
                    Context("PrecioOfertado") = DirectCast(ht(drLinea("IDLineaOferta")), OfertaLinea.DataOferta).Precio
                    Dim ai As Negocio.ArticuloInfo = ci.GetEntity(doc.HeaderRow("IDArticulo"))
                    ' The line's purchase unit is used, falling back to the header's IDUdCompra
                    ' when the line's is null. The last argument is True here, while
                    ' RecalcularQCompra passes False.
                    Dim fc As New Negocio.ArticuloUnidadAB.DatosFactorConversion(doc.HeaderRow("IDArticulo"), ai.IDUDInterna, Nz(Context("IDUdCompra"), doc.HeaderRow("IDUdCompra")), True)
                    Dim Factor As Double = ProcessServer.ExecuteTask(Of Negocio.ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf Negocio.ArticuloUnidadAB.FactorDeConversion, fc, services)
                    ' For example, QOferta 4 with factor 6 gives QCompra 24.
                    Dim QCompra As Double = doc.HeaderRow("QOferta") * Factor
                    Context("QCompra") = QCompra
                    n.ApplyBusinessRule("PrecioOfertado", Context("PrecioOfertado"), Context, BDC)
                    ' The rule worked on a copy, so every column of the line table is written back
                    ' into the real row for the save.
                    For Each dc As DataColumn In doc.dtLinea.Columns
                        drLinea(dc.ColumnName) = Context(dc.ColumnName)
                    Next
                Next

                ProcessServer.ExecuteTask(Of DocumentoOferta)(AddressOf Business.General.Comunes.UpdateDocument, doc, services)
            Next
        End If
    End Sub

    ''' <summary>
    ''' For each offer and each supplier, a new line is created only when no stored line already
    ''' pairs them. The check queries the database, and new rows are saved only after the inner
    ''' loop, so a supplier listed twice in Data.IDProveedor gets a line each time.
    ''' </summary>
    <Task()> Public Shared Sub ADDProveedores(ByVal Data As DataOfertaProveedor, ByVal services As ServiceProvider)
        Dim n As OfertaLinea = New OfertaLinea
        Dim d As OfertaCabecera = New OfertaCabecera
        Dim f As New Filter
        For Each sIDOferta As String In Data.IDOferta
            Dim doc As New DocumentoOferta({sIDOferta})
            For Each sProveedor As String In Data.IDProveedor
                f.Clear()
                f.Add("IDoferta", FilterOperator.Equal, sIDOferta)
                f.Add("IDProveedor", FilterOperator.Equal, sProveedor)
                If New OfertaLinea().Filter(f).Rows.Count = 0 Then
                    Dim dr As DataRow = doc.dtLinea.NewRow
                    ' The new row starts from the values of the first AddNewForm row, then gets
                    ' the offer's id, delivery date and quantity.
                    dr.ItemArray = n.AddNewForm.Rows(0).ItemArray

                    dr("IDOferta") = sIDOferta

                    Dim OfertaDr As DataRow = d.GetItemRow({sIDOferta})
                    dr("FechaEntr") = OfertaDr("FechaEntrega")
                    ' QCompra starts as the header's QOferta. The IDProveedor rule below
                    ' recomputes it once a purchase unit is set.
                    dr("QCompra") = OfertaDr("QOferta")

                    ' The context carries only IDArticulo, the one context value CambioProveedor
                    ' reads directly.
                    Dim BizC As BusinessData = New BusinessData
                    BizC("IDArticulo") = OfertaDr("IDarticulo")

                    ' Runs the full supplier chain on the detached row before it is added to the
                    ' line table.
                    n.ApplyBusinessRule("IDProveedor", sProveedor, dr, BizC)
                    doc.dtLinea.Rows.Add(dr)
                End If
            Next
            ' Each offer is saved in its own transaction, header table and lines together through
            ' OfertaCabecera.Update. This runs for every offer, even when no line was added.
            ProcessServer.ExecuteTask(Of Object)(AddressOf Business.General.Comunes.BeginTransaction, Nothing, services)
            Dim Trans As New UpdatePackage
            Trans.Add(doc.HeaderRow.Table)
            Trans.Add(doc.dtLinea)
            d.Update(Trans)
            ProcessServer.ExecuteTask(Of Boolean)(AddressOf Business.General.Comunes.CommitTransaction, True, services)
        Next
    End Sub


#End Region

End Class
