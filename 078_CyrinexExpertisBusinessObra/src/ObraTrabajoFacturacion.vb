' Creates, recalculates and deletes the billing due entries held in tbObraTrabajoFacturacion.
' Entries are generated from labour, expense, material, rental, workshop and delivery-note lines.
' Each generator builds rows on a table from AddNew, fills payment and currency data from the
' project header or source row with customer fallbacks, and runs the IDArticulo and PrecioVtoA
' business rules so GeneralObras computes the amounts. It then saves with UpdateTable and stamps
' the source lines as billed with the new IDVencimiento. The nested serializable classes carry
' parameters between tasks run through ProcessServer.ExecuteTask, and deleting an unbilled entry
' releases the source control lines it had claimed.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports expertkernel = Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio.ProcesoComercial


Partial Public Class ObraTrabajoFacturacion
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name handed to the BusinessHelper base in New, so GetItemRow, AddNew, Filter and
    ''' Delete on instances of this class act on tbObraTrabajoFacturacion.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraTrabajoFacturacion"

#Region " EntityInfo "
    ''' <summary>
    ''' Parameters for DeleteVencimientos. IDObra, IDTipoVencimiento and the unbilled flag always
    ''' restrict the delete, and ClaseVencimiento decides whether IDTrabajo or IDLinea adds a
    ''' further restriction.
    ''' </summary>
    <Serializable()> _
    Public Class DatosDeleteVtos
        Public IDObra As Integer
        Public IDTrabajo As Integer
        ''' <summary>
        ''' Meaning depends on ClaseVencimiento: it is matched against IDLineaMaterial, IDLineaMod,
        ''' IDLineaCentro, IDLineaGasto or IDLineaVarios. It is ignored for the internal class,
        ''' which filters by IDTrabajo instead.
        ''' </summary>
        Public IDLinea As Integer
        Public ClaseVencimiento As Integer
        Public IDTipoVencimiento As Integer
        Public Sub New()
        End Sub

        Public Sub New(ByVal IDObra As Integer, ByVal IDTrabajo As Integer, ByVal IDLinea As Integer, ByVal ClaseVencimiento As Integer, ByVal IDTipoVencimiento As Integer)
            Me.IDObra = IDObra
            Me.IDTrabajo = IDTrabajo
            Me.IDLinea = IDLinea
            Me.ClaseVencimiento = ClaseVencimiento
            Me.IDTipoVencimiento = IDTipoVencimiento
        End Sub
    End Class

    ''' <summary>
    ''' Input and working state for GenerarHitosFacturacion. The public fields describe the cadence
    ''' and the owning line. The Friend fields are filled while generating and read back to decide
    ''' what gets saved.
    ''' </summary>
    <Serializable()> _
   Public Class DatosGenerarHitos
        ''' <summary>
        ''' GenerarHitosFacturacion does nothing, and returns Nothing, unless this table is set and
        ''' has at least one row.
        ''' </summary>
        Public dtCadencia As DataTable
        ''' <summary>
        ''' Saved as ObraTrabajoTipoFacturacion rows, but only when dtVtos was also produced. If
        ''' left Nothing, only the due entries are stored.
        ''' </summary>
        Public dtNewCadencia As DataTable
        Public IDObra As Integer
        Public IDTrabajo As Integer
        Public IDArticulo As String
        Public IDLinea As Integer
        Public DescLinea As String
        Public ClaseVencimiento As enumottfClaseVencimiento
        Public ImporteEfecto As Nullable(Of Double)

        ''' <summary>
        ''' Holds the entries built by AddHitosFacturacion. GenerarHitosFacturacion saves and
        ''' returns this table, and when it stays Nothing nothing is written.
        ''' </summary>
        Friend dtVtos As DataTable
        ''' <summary>
        ''' Starts False. GenerarHitosFacturacion sets it to True before handing the object to
        ''' AddHitosFacturacion.
        ''' </summary>
        Friend DeleteVencimientos As Boolean = False

        Public Sub New()
        End Sub

        Public Sub New(ByVal dtCadencia As DataTable, ByVal IDObra As Integer, ByVal IDTrabajo As Integer, ByVal IDArticulo As String, _
                       ByVal IDLinea As Integer, ByVal DescLinea As String, _
                       ByVal ClaseVencimiento As enumottfClaseVencimiento)
            Me.dtCadencia = dtCadencia
            Me.IDObra = IDObra
            Me.IDTrabajo = IDTrabajo
            Me.IDArticulo = IDArticulo
            Me.IDLinea = IDLinea
            Me.DescLinea = DescLinea
            Me.ClaseVencimiento = ClaseVencimiento
        End Sub

    End Class

    ''' <summary>
    ''' Key pair used by GetImporteTotalGeneracionVencimientos to filter
    ''' vCIObraHitosPeriodificables. IDTrabajo alone is reused for the ObraTrabajo fallback.
    ''' </summary>
    <Serializable()> _
    Public Class dataGetImporteTotalGeneracionVencimientos
        Public IDTrabajo As Integer
        Public IDTipoVencimiento As Integer

        Public Sub New(ByVal IDTrabajo As Integer, ByVal IDTipoVencimiento As Integer)
            Me.IDTrabajo = IDTrabajo
            Me.IDTipoVencimiento = IDTipoVencimiento
        End Sub
    End Class

    ''' <summary>
    ''' Source rows plus the due date stamped on every entry created from them. The MOD, expense,
    ''' material and workshop generators use FechaVto. GenerarVencimientosAlbaran ignores it and
    ''' computes a date per line.
    ''' </summary>
    <Serializable()> _
   Public Class DatosGenerarVencimientos

        Public dt As DataTable
        Public FechaVto As Date


        Public Sub New(ByVal dt As DataTable, ByVal FechaVto As Date)
            Me.dt = dt
            Me.FechaVto = FechaVto
        End Sub

    End Class

    ''' <summary>
    ''' Built from one labour source row to tell ComponerDescVencimientoMOD whether hours are summed
    ''' per work or per project. It also names the key column and value for that filter.
    ''' </summary>
    Public Class DatosMOD
        Public dt As DataTable
        Public Field As String
        Public IDField As Integer
        Public Descripcion As String
        Public TieneTrabajo As Boolean = True
        ''' <summary>
        ''' A row whose IDTrabajo is null is treated as project-level. For example, IDTrabajo null
        ''' and IDObra 12 give Field "IDObra", IDField 12, TieneTrabajo False and Descripcion left
        ''' Nothing. IDTrabajo 7 gives Field "IDTrabajo", IDField 7 and the work description.
        ''' </summary>
        Public Sub New(ByVal dt As DataTable, ByVal row As DataRow)
            MyBase.new()
            Me.dt = dt
            If Nz(row("IDTrabajo"), -1) = -1 Then
                Me.Field = "IDObra"
                Me.TieneTrabajo = False
            Else
                Me.Field = "IDTrabajo"
                Me.Descripcion = row("DescTrabajo") & String.Empty
            End If
            ' Read after Field is chosen, so IDField always holds the key of the level the
            ' description will be built for.
            Me.IDField = CInt(row(Me.Field))
        End Sub
    End Class

    ''' <summary>
    ''' Rental source rows plus a filter. GenerarVencimientosAlquiler composes the filter into an
    ''' ADO expression for DataTable.Select, and an empty filter selects every row.
    ''' </summary>
    <Serializable()> _
  Public Class DatosGenerarVencimientosAlquiler

        Public dt As DataTable
        Public f As expertkernel.Filter


        Public Sub New(ByVal dt As DataTable, ByVal filtro As expertkernel.Filter)
            Me.dt = dt
            Me.f = filtro
        End Sub

    End Class

    ''' <summary>
    ''' Input for CalcularFechaVencimientoHitoAlbaran. DiaFacturacion only takes effect in the range
    ''' 1 to 31, and any other value returns FechaCalculo unchanged.
    ''' </summary>
    <Serializable()> _
    Public Class dataCalculoFechaVtoHitoAlbaran
        Public FechaCalculo As Date
        Public DiaFacturacion As Integer
        Public Sub New(ByVal FechaCalculo As Date, ByVal DiaFacturacion As Integer)
            Me.FechaCalculo = FechaCalculo
            Me.DiaFacturacion = DiaFacturacion
        End Sub
    End Class

    ''' <summary>
    ''' Owner keys, line, class and a required amount describing one periodic milestone proposal.
    ''' Unlike DatosGenerarHitos, ImporteEfecto here cannot be null.
    ''' </summary>
    <Serializable()> _
    Public Class dataPropuestaHitosPeriodificables
        Public IDTipoVencimiento As Integer
        Public IDObra As Integer
        Public IDTrabajo As Integer
        Public IDArticulo As String
        Public IDLinea As Integer
        Public DescLinea As String
        Public ClaseVencimiento As enumottfClaseVencimiento
        Public ImporteEfecto As Double

        Public Sub New(ByVal IDTipoVencimiento As Integer, ByVal IDObra As Integer, ByVal IDTrabajo As Integer, ByVal IDArticulo As String, _
                       ByVal IDLinea As Integer, ByVal DescLinea As String, _
                       ByVal ClaseVencimiento As enumottfClaseVencimiento, ByVal ImporteEfecto As Double)
            Me.IDTipoVencimiento = IDTipoVencimiento
            Me.IDObra = IDObra
            Me.IDTrabajo = IDTrabajo
            Me.IDArticulo = IDArticulo
            Me.IDLinea = IDLinea
            Me.DescLinea = DescLinea
            Me.ClaseVencimiento = ClaseVencimiento
            Me.ImporteEfecto = ImporteEfecto
        End Sub
    End Class

    ''' <summary>
    ''' Result pair saved by GuardarHitosFacturacionPeriodificables. Either table may be Nothing or
    ''' empty, and is then skipped.
    ''' </summary>
    <Serializable()> _
    Public Class dataResultPropuestaHitosPeriodificables
        Public dtHitosPropuestos As DataTable
        Public dtCadencia As DataTable
        Public Sub New(ByVal dtHitosPropuestos As DataTable, ByVal dtCadencia As DataTable)
            Me.dtHitosPropuestos = dtHitosPropuestos
            Me.dtCadencia = dtCadencia
        End Sub
    End Class

#End Region

#Region "Nuevo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Base tasks run first, then FillDefaultValues, so each row created through the add-new
    ''' process receives its primary key.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub

    ''' <summary>
    ''' The key comes from AdminData.GetAutoNumeric, the same generator the generation methods below
    ''' call directly for the rows they add with NewRow.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDVencimiento") = AdminData.GetAutoNumeric
    End Sub

#End Region

#Region "Business Rules"

    ''' <summary>
    ''' Maps each edited column to its handler. Quantity, company-currency price and discount edits
    ''' go to CalcularImporte, and PrecioVto goes to the customer-currency variant. Amount edits
    ''' first derive a unit price and then run the matching price calculation. Currency and rate
    ''' edits only refresh rates or round.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules

        Dim BRules As New BusinessRules
        BRules.Add("FechaVencimiento", New Task(Of BusinessRuleData)(AddressOf CambioFechaVencimiento))
        BRules.Add("IDArticulo", New Task(Of BusinessRuleData)(AddressOf CambioArticulo))
        BRules.Add("QInterna", New Task(Of BusinessRuleData)(AddressOf CalcularImporte))
        BRules.Add("QTiempo", New Task(Of BusinessRuleData)(AddressOf CalcularImporte))
        BRules.Add("PrecioVto", New Task(Of BusinessRuleData)(AddressOf CalcularImporteMonedaCliente))
        BRules.Add("PrecioVtoA", New Task(Of BusinessRuleData)(AddressOf CalcularImporte))
        BRules.Add("Dto1", New Task(Of BusinessRuleData)(AddressOf CalcularImporte))
        BRules.Add("Dto2", New Task(Of BusinessRuleData)(AddressOf CalcularImporte))
        BRules.Add("Dto3", New Task(Of BusinessRuleData)(AddressOf CalcularImporte))

        BRules.Add("ImpVencimiento", New Task(Of BusinessRuleData)(AddressOf CambioImporteMonedaCliente))
        BRules.Add("ImpVencimientoA", New Task(Of BusinessRuleData)(AddressOf CambioImporte))
        BRules.Add("IDTipoIVA", New Task(Of BusinessRuleData)(AddressOf CambioImporte))

        BRules.Add("IDMoneda", New Task(Of BusinessRuleData)(AddressOf CambioMoneda))
        BRules.Add("CambioA", New Task(Of BusinessRuleData)(AddressOf CambioCambioAB))
        BRules.Add("CambioB", New Task(Of BusinessRuleData)(AddressOf CambioCambioAB))

        Return BRules

    End Function

    ''' <summary>
    ''' An empty date passes validation. CambioMoneda is then called with the same data, so
    ''' ColumnName is FechaVencimiento and it writes the new date and refetches CambioA and CambioB
    ''' for it. With an empty date both rates are cleared and the date column is not written by this
    ''' rule.
    ''' </summary>
    <Task()> Public Shared Sub CambioFechaVencimiento(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso Not IsDate(data.Value) Then ApplicationService.GenerateError("Fecha Vencimiento no válida.")
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioMoneda, data, services)
    End Sub

    ''' <summary>
    ''' The new article is written before anything else so the accounting and tax tasks read it from
    ''' data.Current. An empty article leaves IDCContable and IDTipoIva untouched. The default
    ''' account is the article's CCVenta, with a customer-based fallback only when a customer is
    ''' present in the context.
    ''' </summary>
    <Task()> Public Shared Sub CambioArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        If Length(data.Value) > 0 Then

            Dim Articulo As ArticuloInfo
            Dim Cache As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))

            Articulo = Cache.GetEntity(data.Value)

            data.Current("IDCContable") = Articulo.CCVenta

            ' Si no tenemos cuenta contable...
            If Length(data.Current("IDCContable")) = 0 AndAlso Length(data.Context("IDCliente")) > 0 Then
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ProcesoComercial.TratarCContable, data, services)
                ' Las sacamos de la tabla de persistencia de la función
                If data.Current.ContainsKey("CContable") Then data.Current("IDCContable") = data.Current("CContable")
            End If
            ' Formato Cuenta Contable
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GeneralObras.FormatoCuentaContable, data, services)

            ' Si tenemos al Cliente...
            If Length(data.Context("IDCliente")) > 0 Then
                ' Información del IVA Default del Artículo
                Dim odata As New ProcesoComercial.DataIvaArticuloCliente
                odata.IDCliente = data.Context("IDCliente")
                odata.IDArticulo = data.Value
                data.Current("IDTipoIva") = ProcessServer.ExecuteTask(Of ProcesoComercial.DataIvaArticuloCliente, String)(AddressOf ProcesoComercial.GetIva, odata, services)
            End If

        End If


    End Sub

    ''' <summary>
    ''' The changed value is stored first, then DatosCalcularImporte is built in Hitos mode over the
    ''' current row and GeneralObras.CalcularImporte writes the derived amounts back. Null price or
    ''' quantity count as 0, and only QInterna is passed as Cantidad.
    ''' </summary>
    <Task()> Public Shared Sub CalcularImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        Dim odata As New GeneralObras.DatosCalcularImporte(data.Current, GeneralObras.enumTipoImporte.enumHitos)

        ' Factor de Conversión de Tipos de IVA
        If Length(data.Current("IDTipoIva")) > 0 Then
            Dim TipoIVA As TipoIvaInfo
            Dim Cache As EntityInfoCache(Of TipoIvaInfo) = services.GetService(Of EntityInfoCache(Of TipoIvaInfo))
            TipoIVA = Cache.GetEntity(data.Current("IDTipoIva"))
            ' The IVA percentage becomes a multiplier. For example, a tax type with Factor 21
            ' gives 0.21, and with no IDTipoIva the Factor field is left at its default.
            odata.Factor = TipoIVA.Factor / 100
        End If

        odata.PrecioVentaA = Nz(data.Current("PrecioVtoA"), 0)
        odata.Cantidad = Nz(data.Current("QInterna"), 0)

        ProcessServer.ExecuteTask(Of GeneralObras.DatosCalcularImporte)(AddressOf GeneralObras.CalcularImporte, odata, services)

    End Sub

    <Task()> Public Shared Sub CambioImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' An empty value makes the rule do nothing at all, and even the edited column is not
        ' written.
        If Length(data.Value) > 0 Then
            data.Current(data.ColumnName) = data.Value
            ' The new amount divided by QInterna becomes the unit price and is recalculated against QInterna. For
            ' example, 500 with QInterna 1 stays 500. IDTipoIVA is also routed here, so a tax
            ' change also resets PrecioVtoA to the current ImpVencimientoA per unit.
            data.Current("PrecioVtoA") = data.Current("ImpVencimientoA")
            ' Guards against dividing by zero, so with QInterna 0 or null the whole amount is kept
            ' as the unit price. For example, an amount of 500 with QInterna 4 gives PrecioVtoA
            ' 125, which CalcularImporte multiplies back by 4.
            If Nz(data.Current("QInterna"), 0) <> 0 Then data.Current("PrecioVtoA") = data.Current("ImpVencimientoA") / data.Current("QInterna")
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularImporte, data, services)
        End If

    End Sub

    ''' <summary>
    ''' Customer-currency counterpart of CalcularImporte. HitosEnMonedaCliente is set and PrecioVto
    ''' is supplied both as Precio and as PrecioVentaA, together with the current ImpVencimiento.
    ''' GeneralObras.CalcularImporte then derives the remaining values from them.
    ''' </summary>
    <Task()> Public Shared Sub CalcularImporteMonedaCliente(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        Dim odata As New GeneralObras.DatosCalcularImporte(data.Current, GeneralObras.enumTipoImporte.enumHitos)
        odata.HitosEnMonedaCliente = True

        ' Factor de Conversión de Tipos de IVA
        If Length(data.Current("IDTipoIva")) > 0 Then
            Dim TipoIVA As TipoIvaInfo
            Dim Cache As EntityInfoCache(Of TipoIvaInfo) = services.GetService(Of EntityInfoCache(Of TipoIvaInfo))
            TipoIVA = Cache.GetEntity(data.Current("IDTipoIva"))
            odata.Factor = TipoIVA.Factor / 100
        End If

        odata.Precio = Nz(data.Current("PrecioVto"), 0)
        odata.Importe = Nz(data.Current("ImpVencimiento"), 0)

        odata.PrecioVentaA = Nz(data.Current("PrecioVto"), 0)

        odata.Cantidad = Nz(data.Current("QInterna"), 0)

        ProcessServer.ExecuteTask(Of GeneralObras.DatosCalcularImporte)(AddressOf GeneralObras.CalcularImporte, odata, services)

    End Sub

    <Task()> Public Shared Sub CambioImporteMonedaCliente(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            data.Current(data.ColumnName) = data.Value
            ' This is the customer-currency version of CambioImporte. The amount becomes
            ' PrecioVto, per unit of QInterna, before the recalculation.
            data.Current("PrecioVto") = data.Current("ImpVencimiento")
            ' Same zero guard as CambioImporte. For example, ImpVencimiento 300 with QInterna 3
            ' gives PrecioVto 100, and with QInterna 0 PrecioVto becomes 300.
            If Nz(data.Current("QInterna"), 0) <> 0 Then data.Current("PrecioVto") = data.Current("ImpVencimiento") / data.Current("QInterna")
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularImporteMonedaCliente, data, services)
        End If

    End Sub

    ''' <summary>
    ''' Both rates are cleared first, so a currency without a due date, or an empty value, never
    ''' leaves the rates of the previous currency or date behind. Rates are fetched from MonedaCache
    ''' only when both IDMoneda and FechaVencimiento are filled.
    ''' </summary>
    <Task()> Public Shared Sub CambioMoneda(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current("CambioA") = DBNull.Value
        data.Current("CambioB") = DBNull.Value

        If Length(data.Value) > 0 Then

            data.Current(data.ColumnName) = data.Value

            If Length(data.Current("IDMoneda")) > 0 And Length(data.Current("FechaVencimiento")) > 0 Then

                Dim odata As MonedaInfo
                Dim Cache As MonedaCache = services.GetService(Of MonedaCache)

                odata = Cache.GetMoneda(CStr(data.Current("IDMoneda")), CDate(data.Current("FechaVencimiento")))

                data.Current("CambioA") = odata.CambioA
                data.Current("CambioB") = odata.CambioB

            End If

        End If

    End Sub

    ''' <summary>
    ''' A rate change only re-rounds the stored prices and amounts and does not recompute them. The
    ''' EnMonedaA context flag selects rounding in company currency or in customer currency for the
    ''' hito fields.
    ''' </summary>
    <Task()> Public Shared Sub CambioCambioAB(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value
        If CBool(data.Context("EnMonedaA")) Then
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoPreciosA, data.Current, services)
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
        Else
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoPreciosHitosMonedaCliente, data.Current, services)
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesMonedaCliente, data.Current, services)
        End If

    End Sub

    ''' <summary>
    ''' Loads the entry by key and runs the billed check and the release of rental or maintenance
    ''' links before deleting. A billed entry raises an error in ComprobarTipoFactura, so Delete is
    ''' never reached for it.
    ''' </summary>
    <Task()> Public Shared Sub DeleteHito(ByVal IDVencimiento As Integer, ByVal services As ServiceProvider)

        Dim bp As New ObraTrabajoFacturacion
        Dim Row As DataRow = bp.GetItemRow(IDVencimiento)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf ComprobarTipoFactura, Row, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf ComprobarAlquiler, Row, services)
        bp.Delete(Row)
    End Sub

    ''' <summary>
    ''' The base delete tasks run first. The billed check is registered before ComprobarAlquiler, so
    ''' a billed rental or maintenance entry fails before its links are touched.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarTipoFactura)
        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarAlquiler)
    End Sub

    ''' <summary>
    ''' Unbilled entries free the control lines that point to them according to TipoFactura. MOD,
    ''' expense and material each have their own reset, and every other type does nothing here. A
    ''' billed entry stops the deletion with an error.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarTipoFactura(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Not data("Facturado") Then
            Select Case CInt(data("TipoFactura"))
                Case enumotfTipoFactura.enumotfMOD
                    ProcessServer.ExecuteTask(Of Integer)(AddressOf ActualizarMODControl, data("IDVencimiento"), services)
                Case enumotfTipoFactura.enumotfGastos
                    ProcessServer.ExecuteTask(Of Integer)(AddressOf ActualizarGastoControl, data("IDVencimiento"), services)
                Case enumotfTipoFactura.enumotfMaterial
                    ProcessServer.ExecuteTask(Of Integer)(AddressOf ActualizarMaterialControl, data("IDVencimiento"), services)
            End Select
        Else
            ApplicationService.GenerateError("No se puede borrar esta línea. Está Facturada.")
        End If
    End Sub

    ''' <summary>
    ''' Keys of 0 or less are ignored. Every ObraMODControl line pointing to this entry loses the
    ''' link and is marked unbilled, so GenerarVencimientosMOD can pick it up again.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarMODControl(ByVal IDVencimiento As Integer, ByVal services As ServiceProvider)
        If IDVencimiento > 0 Then
            Dim dt As DataTable
            dt = New ObraMODControl().Filter(New NumberFilterItem("IDVencimiento", IDVencimiento))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim dr As DataRow
                For Each dr In dt.Rows
                    dr("IDVencimiento") = DBNull.Value
                    dr("Facturado") = False
                Next
                UpdateTable(dt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same reset as for labour, applied to ObraGastoControl, and it also clears Pagado on each
    ''' released expense line.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarGastoControl(ByVal IDVencimiento As Integer, ByVal services As ServiceProvider)
        If IDVencimiento > 0 Then
            Dim obj As New ObraGastoControl
            Dim dt As DataTable
            dt = obj.Filter(New FilterItem("IDVencimiento", FilterOperator.Equal, IDVencimiento))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim dr As DataRow
                For Each dr In dt.Rows
                    dr("IDVencimiento") = DBNull.Value
                    dr("Facturado") = False
                    dr("Pagado") = False
                Next
                UpdateTable(dt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same reset as for labour, applied to ObraMaterialControl lines linked to the entry.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarMaterialControl(ByVal IDVencimiento As Integer, ByVal services As ServiceProvider)
        If IDVencimiento > 0 Then
            Dim obj As New ObraMaterialControl
            Dim dt As DataTable
            dt = obj.Filter(New FilterItem("IDVencimiento", FilterOperator.Equal, IDVencimiento))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim dr As DataRow
                For Each dr In dt.Rows
                    dr("IDVencimiento") = DBNull.Value
                    dr("Facturado") = False
                Next
                UpdateTable(dt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rental entries only flag the delete context through DeleteProcessContext.Deleted. Entries
    ''' linked to a maintenance control get an UPDATE that marks every tbMntoOTControlLinea row with
    ''' that IDMntoOtControl as unbilled and drops its IDVencimiento.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarAlquiler(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' El procedimiento almacenado del borrado de vencimientos 
        ' eliminará los vtos de alquiler de los albaranes

        If data("TipoFactura") = enumotfTipoFactura.enumotfAlquiler Then
            Dim dContext As DeleteProcessContext = services.GetService(Of DeleteProcessContext)()
            dContext.Deleted = True
        ElseIf Length(data("IDMntoOtControl")) > 0 Then
            Dim strUpdate As String = "update tbMntoOTControlLinea set Facturado = 0, IDVencimiento= null where " & AdminData.ComposeFilter(New NumberFilterItem("IDMntoOtControl", data("IDMntoOtControl")))
            AdminData.Execute(strUpdate, ExecuteCommand.Execute)
        End If

    End Sub

    ''' <summary>
    ''' Runs spDeleteVencimientosPN with the process identifier. An empty identifier skips the call
    ''' entirely.
    ''' </summary>
    <Task()> Public Shared Sub DeleteVencimientosAlquiler(ByVal IDProcess As String, ByVal services As ServiceProvider)

        If Length(IDProcess) > 0 Then
            AdminData.ExecuteNonQuery("spDeleteVencimientosPN", False, New Object() {IDProcess})
        End If

    End Sub

#End Region

#Region "Business Validate"

    ''' <summary>
    ''' After the base checks, each saved row must pass the GeneralObras checks on IDObra and
    ''' IDTrabajo.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDTrabajo)
    End Sub

#End Region

#Region "Métodos Públicos"

    ''' <summary>
    ''' Pivots ImpVencimientoA by month of FechaVencimiento into columns 1 to 12 per customer,
    ''' project and year, with Saldo as the sum of the twelve. For example, entries of 100 in
    ''' January and 50 in March of one year for one project give [1]=100, [3]=50 and Saldo 150. The
    ''' inner join with tbMaestroArticulo leaves out entries whose article is not in that table.
    ''' </summary>
    <Task()> Public Shared Function ObtenerFacturacionPorEjercicio(ByVal strWhere As String, ByVal services As ServiceProvider) As DataTable

        Dim strFrom As String
        Dim strSelect As String

        strSelect = "tbMaestroCliente.IDCliente, tbMaestroCliente.DescCliente, tbObraCabecera.IDObra,"
        strSelect += " YEAR(tbObraTrabajoFacturacion.FechaVencimiento) AS Año,"
        strSelect += " SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 1 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END) AS [1],"
        strSelect += " SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 2 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END) AS [2],"
        strSelect += " SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 3 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END) AS [3],"
        strSelect += " SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 4 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END) AS [4],"
        strSelect += " SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 5 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END) AS [5],"
        strSelect += " SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 6 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END) AS [6],"
        strSelect += " SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 7 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END) AS [7],"
        strSelect += " SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 8 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END) AS [8],"
        strSelect += " SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 9 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END) AS [9],"
        strSelect += " SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 10 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END) AS [10],"
        strSelect += " SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 11 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END) AS [11],"
        strSelect += " SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 12 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END) AS [12],"
        strSelect += " SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 1 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END)"
        strSelect += " + SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 2 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END)"
        strSelect += " + SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 3 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END)"
        strSelect += " + SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 4 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END)"
        strSelect += " + SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 5 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END)"
        strSelect += " + SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 6 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END)"
        strSelect += " + SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 7 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END)"
        strSelect += " + SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 8 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END)"
        strSelect += " + SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 9 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END)"
        strSelect += " + SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 10 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END)"
        strSelect += " + SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 11 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END)"
        strSelect += " + SUM(CASE month(tbObraTrabajoFacturacion.FechaVencimiento) WHEN 12 THEN tbObraTrabajoFacturacion.ImpVencimientoA ELSE 0 END)"
        strSelect += " AS Saldo"

        strFrom = "tbObraTrabajoFacturacion INNER JOIN"
        strFrom += " tbObraCabecera ON tbObraTrabajoFacturacion.IDObra = tbObraCabecera.IDObra INNER JOIN"
        strFrom += " tbMaestroCliente ON tbObraCabecera.IDCliente = tbMaestroCliente.IDCliente INNER JOIN"
        strFrom += " tbMaestroArticulo ON tbObraTrabajoFacturacion.IDArticulo = tbMaestroArticulo.IDArticulo"

        ' GROUP BY is appended directly to the caller's text, so strWhere must be a bare condition
        ' with no grouping or ordering of its own. DescCliente is grouped because it is selected.
        strWhere += " GROUP BY tbMaestroCliente.IDCliente, tbMaestroCliente.DescCliente,"
        strWhere += " YEAR(tbObraTrabajoFacturacion.FechaVencimiento),tbObraCabecera.IDObra"

        Return New DataEngine().Filter(strFrom, strSelect, strWhere)

    End Function

    ''' <summary>
    ''' Builds the filter on IDObra, unbilled and IDTipoVencimiento, then adds one column chosen by
    ''' ClaseVencimiento. An unlisted class adds nothing and removes every unbilled entry of that
    ''' type in the project. The raw DELETE does not go through the registered delete tasks, so
    ''' control lines pointing to the removed entries are not reset here.
    ''' </summary>
    <Task()> Public Shared Sub DeleteVencimientos(ByVal data As DatosDeleteVtos, ByVal services As ServiceProvider)

        Dim oFilter As New Filter
        oFilter.Add(New NumberFilterItem("IDObra", data.IDObra))
        oFilter.Add(New BooleanFilterItem("Facturado", False))
        oFilter.Add(New NumberFilterItem("IDTipoVencimiento", data.IDTipoVencimiento))

        Select Case data.ClaseVencimiento
            Case enumottfClaseVencimiento.enumInterno
                oFilter.Add(New NumberFilterItem("IDTrabajo", data.IDTrabajo))
            Case enumottfClaseVencimiento.enumMaterial
                oFilter.Add(New NumberFilterItem("IDLineaMaterial", data.IDLinea))
            Case enumottfClaseVencimiento.enumMOD
                oFilter.Add(New NumberFilterItem("IDLineaMod", data.IDLinea))
            Case enumottfClaseVencimiento.enumCentro
                oFilter.Add(New NumberFilterItem("IDLineaCentro", data.IDLinea))
            Case enumottfClaseVencimiento.enumGasto
                oFilter.Add(New NumberFilterItem("IDLineaGasto", data.IDLinea))
            Case enumottfClaseVencimiento.enummfVarios
                oFilter.Add(New NumberFilterItem("IDLineaVarios", data.IDLinea))
        End Select


        Dim strDELETEvto As String = "DELETE FROM tbObraTrabajoFacturacion WHERE " + AdminData.ComposeFilter(oFilter)
        AdminData.Execute(strDELETEvto, ExecuteCommand.Execute)
    End Sub

    ''' <summary>
    ''' Sets DeleteVencimientos and delegates construction of the entries to AddHitosFacturacion. It
    ''' then saves data.dtVtos, and data.dtNewCadencia when present, and returns the entries. With
    ''' no cadence rows, or when no entries table comes back, it returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function GenerarHitosFacturacion(ByVal data As DatosGenerarHitos, ByVal services As ServiceProvider) As DataTable
        If Not IsNothing(data.dtCadencia) AndAlso data.dtCadencia.Rows.Count > 0 Then
            data.DeleteVencimientos = True
            ProcessServer.ExecuteTask(Of DatosGenerarHitos)(AddressOf AddHitosFacturacion, data, services)
            If Not data.dtVtos Is Nothing Then
                UpdateTable(data.dtVtos)

                If Not data.dtNewCadencia Is Nothing Then
                    ' The table is renamed to the ObraTrabajoTipoFacturacion type name before
                    ' UpdateTable, so it is identified as that entity rather than as due entries.
                    data.dtNewCadencia.TableName = GetType(ObraTrabajoTipoFacturacion).Name
                    UpdateTable(data.dtNewCadencia)
                End If

                Return data.dtVtos
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns ImporteTotalTrabajoA of the first matching row of vCIObraHitosPeriodificables, else
    ''' ImpPrevQTrabajoVentaA of the work, else 0. For example, a work missing from the view with a
    ''' planned sale of 1200 returns 1200.
    ''' </summary>
    <Task()> Public Shared Function GetImporteTotalGeneracionVencimientos(ByVal data As dataGetImporteTotalGeneracionVencimientos, ByVal services As ServiceProvider) As Double
        Dim Dt As DataTable
        Dim Importe As Double = 0


        Dim Filtro As New Filter
        Filtro.Add(New NumberFilterItem("IDTrabajo", data.IDTrabajo))
        Filtro.Add(New NumberFilterItem("IDTipoVencimiento", data.IDTipoVencimiento))

        Dt = New DataEngine().Filter("vCIObraHitosPeriodificables", Filtro, "ImporteTotalTrabajoA")

        If Dt.Rows.Count > 0 Then
            Importe = Dt.Rows(0)("ImporteTotalTrabajoA")
        Else
            ' Si no está en la vista es un Trabajo de Documentos en Borrador y cogemos el Precio de Venta Previsto del Trabajo
            Dt = New ObraTrabajo().Filter(New NumberFilterItem("IDTrabajo", data.IDTrabajo), , "ImpPrevQTrabajoVentaA")
            If Dt.Rows.Count > 0 Then
                Importe = Dt.Rows(0)("ImpPrevQTrabajoVentaA")
            End If
        End If

        Return Importe
    End Function

    ''' <summary>
    ''' Creates one due entry per work, or per project for rows with no work, priced at the sum of
    ''' ImpVencimientoA of all rows of that group with QInterna 1. For example, three rows of work 5
    ''' with 100, 200 and 50 produce one entry priced 350, and all three ObraMODControl lines are
    ''' marked billed with its IDVencimiento. Source lines are saved inside the loop and the entries
    ''' once at the end.
    ''' </summary>
    <Task()> Public Shared Sub GenerarVencimientosMOD(ByVal data As DatosGenerarVencimientos, ByVal services As ServiceProvider)
        If Not IsNothing(data.dt) AndAlso data.dt.Rows.Count > 0 Then
            Dim Parametro As ParametroObra = services.GetService(Of ParametroObra)()
            Dim ArticuloFacturacion As String = Parametro.ArticuloFacturacionProyectos
            Dim obj As New ObraMODControl
            Dim bp As New ObraTrabajoFacturacion
            ' Collects the entries created for each group until the final UpdateTable.
            Dim dtNew As DataTable = bp.AddNew
            ' Only the keys matter: IDTrabajo, or the negated IDObra for project-level rows. This
            ' keeps a work and a project with the same number from colliding.
            Dim dicTrabajos As New Dictionary(Of Integer, Integer)
            Dim IDVto As Integer
            Dim rowOBC As DataRow
            Dim rowNew As DataRow
            Dim dtBorrado As DataTable
            Dim objCliente As ClienteInfo
            Dim CacheCliente As EntityInfoCache(Of ClienteInfo)
            Dim DocBusinessData As BusinessData
            Dim oFilter As Filter
            Dim IdClienteBanco As Integer
            AdminData.BeginTx()
            ' Rows are read in IDTrabajo and IDObra order so that rows of the same work come one after
            ' another. Rows after the first of a work reuse the IDVto of the entry created for
            ' that work, so they all point to one due entry.
            For Each rowOBC In data.dt.Select("", "IDTrabajo, IDObra")

                ' The ObraMODControl line behind this source row. It provides the ids for a new
                ' entry and is marked billed at the end of the iteration.
                dtBorrado = obj.SelOnPrimaryKey(rowOBC("IDLineaMODControl"))
                rowNew = Nothing

                ' One due entry is created per work. Rows with no work are keyed by their
                ' negated IDObra and are billed at project level.
                Dim ClaveTrabajo As Integer = Nz(rowOBC("IDTrabajo"), -1)
                If ClaveTrabajo = -1 Then ClaveTrabajo = -CInt(rowOBC("IDObra"))
                If Not dicTrabajos.ContainsKey(ClaveTrabajo) Then
                    dicTrabajos.Add(ClaveTrabajo, ClaveTrabajo)
                    rowNew = dtNew.NewRow
                    IDVto = AdminData.GetAutoNumeric
                    rowNew("IDVencimiento") = IDVto
                    rowNew("IDLineaMOD") = dtBorrado.Rows(0)("IDLineaMOD")
                    rowNew("IDTrabajo") = dtBorrado.Rows(0)("IDTrabajo")
                    rowNew("IDObra") = dtBorrado.Rows(0)("IDObra")
                    rowNew("FechaVencimiento") = data.FechaVto
                    rowNew("IDArticulo") = ArticuloFacturacion
                    DocBusinessData = New BusinessData
                    DocBusinessData("IDCliente") = rowOBC("IDCliente")
                    ' Runs CambioArticulo with the customer in context, which sets the accounting
                    ' account and an article-based IDTipoIva. The row it returns replaces rowNew.
                    rowNew = bp.ApplyBusinessRule("IDArticulo", rowNew("IDArticulo"), rowNew, DocBusinessData)

                    Dim Cache As EntityInfoCache(Of ObraCabeceraInfo) = services.GetService(Of EntityInfoCache(Of ObraCabeceraInfo))
                    Dim objObra As ObraCabeceraInfo = Cache.GetEntity(rowNew("IDObra"))

                    ' Project header values overwrite the row, including the IDTipoIva the article
                    ' rule had just set. The customer data below only fills what the header left
                    ' blank.
                    rowNew("IDFormaPago") = objObra.IDFormaPago
                    rowNew("IDCondicionPago") = objObra.IDCondicionPago
                    rowNew("IDDiaPago") = objObra.IDDiaPago
                    rowNew("IDMoneda") = objObra.IDMoneda
                    rowNew("CambioA") = objObra.CambioA
                    rowNew("CambioB") = objObra.CambioB
                    rowNew("IDTipoIva") = objObra.IDTipoIva
                    rowNew("SeguroCambio") = objObra.SeguroCambio

                    Dim oDataModulos As New DatosMOD(data.dt, rowOBC)
                    rowNew("DescVencimiento") = ProcessServer.ExecuteTask(Of DatosMOD, String)(AddressOf ComponerDescVencimientoMOD, oDataModulos, services)

                    ' Datos del Cliente
                    CacheCliente = services.GetService(Of EntityInfoCache(Of ClienteInfo))
                    objCliente = CacheCliente.GetEntity(rowOBC("IDCliente"))

                    ' Customer fallbacks apply field by field and only to empty values.
                    If Length(rowNew("IDFormaPago")) = 0 Then rowNew("IDFormaPago") = objCliente.FormaPago
                    If Length(rowNew("IDCondicionPago")) = 0 Then rowNew("IDCondicionPago") = objCliente.CondicionPago
                    If Length(rowNew("IDDiaPago")) = 0 Then rowNew("IDDiaPago") = objCliente.DiaPago
                    If Length(rowNew("IDTipoIva")) = 0 Then rowNew("IDTipoIva") = objCliente.TipoIVA

                    ' The customer's default bank is stored only when a positive id comes back.
                    IdClienteBanco = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf ClienteBanco.GetBancoPredeterminado, rowOBC("IDCliente"), services)
                    If IdClienteBanco > 0 Then rowNew("IdClienteBanco") = IdClienteBanco
                    rowNew("TipoFactura") = enumotfTipoFactura.enumotfMOD

                    ' Describes the same group as the dictionary key. For project-level rows the
                    ' IsNull condition keeps rows of that project's works out of the sum.
                    oFilter = New Filter
                    If Nz(rowOBC("IDTrabajo"), -1) = -1 Then
                        oFilter.Add(New NumberFilterItem("IDObra", rowOBC("IDObra")))
                        oFilter.Add(New IsNullFilterItem("IDTrabajo", True))
                    Else
                        oFilter.Add(New NumberFilterItem("IDTrabajo", rowOBC("IDTrabajo")))
                    End If

                    rowNew("QInterna") = 1
                    ' Sums over all of data.dt, not only the rows seen so far, so the first row of
                    ' a group already prices the whole group.
                    Dim CoefPrecio As Double = data.dt.Compute("SUM(ImpVencimientoA)", oFilter.Compose(New AdoFilterComposer))
                    rowNew("PrecioVtoA") = CoefPrecio
                    ' The PrecioVtoA rule runs CalcularImporte, which derives the amounts from the
                    ' summed price and QInterna 1.
                    rowNew = bp.ApplyBusinessRule("PrecioVtoA", rowNew("PrecioVtoA"), rowNew)
                    dtNew.Rows.Add(rowNew)
                End If

                ' Runs for every source row. A row that did not open a new group gets the IDVto of
                ' the last entry created, which belongs to its group only because of the sort
                ' order. With that sort, null IDTrabajo rows come first, ordered by IDObra.
                dtBorrado.Rows(0)("Facturado") = enummcFacturado.enummcFacturado
                dtBorrado.Rows(0)("IDVencimiento") = IDVto
                UpdateTable(dtBorrado)
            Next
            UpdateTable(dtNew)
        End If
    End Sub

    ''' <summary>
    ''' Sums the group's invoiced hours when the HorasFactMod column exists and totals more than 0,
    ''' otherwise its actual hours. For example, invoiced hours totalling 0 and actual hours 8 for
    ''' work "Montaje" give "8 horas del Trabajo Montaje". Project-level groups take DescObra from
    ''' the project cache.
    ''' </summary>
    <Task()> Public Shared Function ComponerDescVencimientoMOD(ByVal data As DatosMOD, ByVal services As ServiceProvider) As String
        Dim oFilter As New Filter
        If Not data.TieneTrabajo Then oFilter.Add(New IsNullFilterItem("IDTrabajo", True))
        oFilter.Add(New NumberFilterItem(data.Field, data.IDField))
        Dim strFilter As String = oFilter.Compose(New AdoFilterComposer)
        Dim numHoras As Double
        If data.dt.Columns.Contains("HorasFactMod") AndAlso data.dt.Compute("SUM(HorasFactMod)", strFilter) > 0 Then
            numHoras = data.dt.Compute("SUM(HorasFactMOD)", strFilter)
        Else
            numHoras = data.dt.Compute("SUM(HorasRealMOD)", strFilter)
        End If

        If data.TieneTrabajo Then
            Return CStr(numHoras) & " horas del Trabajo " & data.Descripcion
        Else
            Dim Cache As EntityInfoCache(Of ObraCabeceraInfo) = services.GetService(Of EntityInfoCache(Of ObraCabeceraInfo))
            Dim objProyecto As ObraCabeceraInfo = Cache.GetEntity(data.IDField)
            Return CStr(numHoras) & " horas del Proyecto " & objProyecto.DescObra
        End If
    End Function

    ''' <summary>
    ''' Works like GenerarVencimientosMOD: one entry per work or project-level group, with QInterna
    ''' 1 and the group total as price. Every ObraGastoControl line is stamped with the IDVto of its
    ''' group's entry. The description is built here from the work or project text in the source
    ''' row.
    ''' </summary>
    <Task()> Public Shared Sub GenerarVencimientosGastos(ByVal data As DatosGenerarVencimientos, ByVal services As ServiceProvider)
        If Not IsNothing(data.dt) AndAlso data.dt.Rows.Count > 0 Then

            Dim Parametro As ParametroObra = services.GetService(Of ParametroObra)()
            Dim ArticuloFacturacion As String = Parametro.ArticuloFacturacionProyectos

            Dim obj As New ObraGastoControl
            Dim bp As New ObraTrabajoFacturacion
            Dim dtNew As DataTable

            dtNew = bp.AddNew
            Dim dicTrabajos As New Dictionary(Of Integer, Integer)

            Dim IDVto As Integer
            Dim rowOBC As DataRow
            Dim rowNew As DataRow
            Dim dtBorrado As DataTable
            Dim objCliente As ClienteInfo
            Dim CacheCliente As EntityInfoCache(Of ClienteInfo)
            Dim DocBusinessData As BusinessData
            Dim oFilter As Filter
            Dim IdClienteBanco As Integer
            Dim ImpGastoFact As Double

            AdminData.BeginTx()
            For Each rowOBC In data.dt.Select("", "IDTrabajo, IDObra")
                ' The expense control line behind the source row, used for the ids and marked
                ' billed at the end of each iteration.
                dtBorrado = obj.SelOnPrimaryKey(rowOBC("IDLineaGastoControl"))
                rowNew = Nothing

                Dim ClaveTrabajo As Integer = Nz(rowOBC("IDTrabajo"), -1)
                If ClaveTrabajo = -1 Then ClaveTrabajo = -CInt(rowOBC("IDObra"))
                If Not dicTrabajos.ContainsKey(ClaveTrabajo) Then

                    dicTrabajos.Add(ClaveTrabajo, ClaveTrabajo)
                    rowNew = dtNew.NewRow
                    IDVto = AdminData.GetAutoNumeric
                    rowNew("IDVencimiento") = IDVto
                    rowNew("IDLineaGasto") = dtBorrado.Rows(0)("IDLineaGasto")
                    rowNew("IDTrabajo") = dtBorrado.Rows(0)("IDTrabajo")
                    rowNew("IDObra") = dtBorrado.Rows(0)("IDObra")
                    rowNew("FechaVencimiento") = data.FechaVto
                    rowNew("IDArticulo") = ArticuloFacturacion

                    DocBusinessData = New BusinessData
                    DocBusinessData("IDCliente") = rowOBC("IDCliente")
                    rowNew = bp.ApplyBusinessRule("IDArticulo", rowNew("IDArticulo"), rowNew, DocBusinessData)

                    Dim Cache As EntityInfoCache(Of ObraCabeceraInfo) = services.GetService(Of EntityInfoCache(Of ObraCabeceraInfo))
                    Dim objObra As ObraCabeceraInfo = Cache.GetEntity(rowNew("IDObra"))

                    rowNew("IDFormaPago") = objObra.IDFormaPago
                    rowNew("IDCondicionPago") = objObra.IDCondicionPago
                    rowNew("IDDiaPago") = objObra.IDDiaPago
                    rowNew("IDMoneda") = objObra.IDMoneda
                    rowNew("CambioA") = objObra.CambioA
                    rowNew("CambioB") = objObra.CambioB
                    rowNew("IDTipoIva") = objObra.IDTipoIva
                    rowNew("SeguroCambio") = objObra.SeguroCambio

                    ' Datos del Cliente
                    CacheCliente = services.GetService(Of EntityInfoCache(Of ClienteInfo))()
                    objCliente = CacheCliente.GetEntity(rowOBC("IDCliente"))

                    If Length(rowNew("IDFormaPago")) = 0 Then rowNew("IDFormaPago") = objCliente.FormaPago
                    If Length(rowNew("IDCondicionPago")) = 0 Then rowNew("IDCondicionPago") = objCliente.CondicionPago
                    If Length(rowNew("IDDiaPago")) = 0 Then rowNew("IDDiaPago") = objCliente.DiaPago
                    If Length(rowNew("IDTipoIva")) = 0 Then rowNew("IDTipoIva") = objCliente.TipoIVA

                    IdClienteBanco = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf ClienteBanco.GetBancoPredeterminado, rowOBC("IDCliente"), services)
                    If IdClienteBanco > 0 Then rowNew("IdClienteBanco") = IdClienteBanco
                    rowNew("TipoFactura") = enumotfTipoFactura.enumotfGastos
                    rowNew("QInterna") = 1

                    oFilter = New Filter
                    If Nz(rowOBC("IDTrabajo"), -1) = -1 Then
                        oFilter.Add(New NumberFilterItem("IDObra", rowOBC("IDObra")))
                        oFilter.Add(New IsNullFilterItem("IDTrabajo", True))
                        rowNew("DescVencimiento") = "Gastos del Proyecto " & rowOBC("DescObra")
                    Else
                        oFilter.Add(New NumberFilterItem("IDTrabajo", rowOBC("IDTrabajo")))
                        rowNew("DescVencimiento") = "Gastos del Trabajo " & rowOBC("DescTrabajo")
                    End If

                    Dim strFilter As String = oFilter.Compose(New AdoFilterComposer)
                    ImpGastoFact = 0
                    ' The invoiced total wins unless the column is missing or its sum is 0. For
                    ' example, ImpFactGastoA totalling 0 and ImpVencimientoA totalling 420 price
                    ' the entry at 420.
                    If data.dt.Columns.Contains("ImpFactGastoA") Then ImpGastoFact = data.dt.Compute("SUM(ImpFactGastoA)", strFilter)
                    If ImpGastoFact = 0 Then ImpGastoFact = data.dt.Compute("SUM(ImpVencimientoA)", strFilter)

                    rowNew("PrecioVtoA") = ImpGastoFact

                    rowNew = bp.ApplyBusinessRule("PrecioVtoA", rowNew("PrecioVtoA"), rowNew)
                    dtNew.Rows.Add(rowNew)
                End If

                dtBorrado.Rows(0)("Facturado") = enummcFacturado.enummcFacturado
                dtBorrado.Rows(0)("IDVencimiento") = IDVto
                UpdateTable(dtBorrado)
            Next
            UpdateTable(dtNew)
        End If
    End Sub

    ''' <summary>
    ''' Creates one entry per material source row with no grouping. The article is the material
    ''' itself, and price, discounts and quantity come from the control line. Each entry and its
    ''' control line are saved inside the loop.
    ''' </summary>
    <Task()> Public Shared Sub GenerarVencimientosMaterial(ByVal data As DatosGenerarVencimientos, ByVal services As ServiceProvider)

        If Not IsNothing(data.dt) AndAlso data.dt.Rows.Count > 0 Then
            Dim obj As New ObraMaterialControl
            Dim bp As New ObraTrabajoFacturacion
            Dim rowNew As DataRow
            Dim dtBorrado As DataTable
            Dim objCliente As ClienteInfo
            Dim CacheCliente As EntityInfoCache(Of ClienteInfo)
            Dim dtNew As DataTable

            AdminData.BeginTx()
            ' Instancia ObraMaterialControl
            For Each rowOBC As DataRow In data.dt.Select("", "IDTrabajo")
                dtBorrado = obj.SelOnPrimaryKey(rowOBC("IDLineaMaterialControl"))

                ' Instancia el Objeto Actual
                dtNew = bp.AddNew
                rowNew = dtNew.NewRow

                Dim IDVto As Integer = AdminData.GetAutoNumeric
                rowNew("IDVencimiento") = IDVto
                rowNew("IDLineaMaterial") = dtBorrado.Rows(0)("IDLineaMaterial")
                rowNew("IDTrabajo") = dtBorrado.Rows(0)("IDTrabajo")
                rowNew("IDObra") = dtBorrado.Rows(0)("IDObra")
                rowNew("DescVencimiento") = rowOBC("DescMaterial")
                rowNew("FechaVencimiento") = data.FechaVto
                rowNew("IDArticulo") = dtBorrado.Rows(0)("IDMaterial")


                Dim DocBusinessData As New BusinessData
                DocBusinessData("IDCliente") = rowOBC("IDCliente")
                rowNew = bp.ApplyBusinessRule("IDArticulo", rowNew("IDArticulo"), rowNew, DocBusinessData)

                ' Busca los Datos de la Obra
                Dim Cache As EntityInfoCache(Of ObraCabeceraInfo) = services.GetService(Of EntityInfoCache(Of ObraCabeceraInfo))
                Dim objObra As ObraCabeceraInfo = Cache.GetEntity(rowNew("IDObra"))


                rowNew("IDFormaPago") = objObra.IDFormaPago
                rowNew("IDCondicionPago") = objObra.IDCondicionPago
                rowNew("IDDiaPago") = objObra.IDDiaPago
                rowNew("IDMoneda") = objObra.IDMoneda
                rowNew("CambioA") = objObra.CambioA
                rowNew("CambioB") = objObra.CambioB

                ' Información del IVA Default del Artículo
                Dim odata As New ProcesoComercial.DataIvaArticuloCliente
                odata.IDCliente = rowOBC("IDCliente")
                odata.IDArticulo = dtBorrado.Rows(0)("IDMaterial")
                ' IVA is resolved again from customer and material and replaces any value set by
                ' the article rule. The customer's default type is used only if this comes back
                ' empty.
                rowNew("IDTipoIva") = ProcessServer.ExecuteTask(Of ProcesoComercial.DataIvaArticuloCliente, String)(AddressOf ProcesoComercial.GetIva, odata, services)

                rowNew("SeguroCambio") = objObra.SeguroCambio

                ' Datos del Cliente
                CacheCliente = services.GetService(Of EntityInfoCache(Of ClienteInfo))
                objCliente = CacheCliente.GetEntity(rowOBC("IDCliente"))

                If Length(rowNew("IDFormaPago")) = 0 Then rowNew("IDFormaPago") = objCliente.FormaPago
                If Length(rowNew("IDCondicionPago")) = 0 Then rowNew("IDCondicionPago") = objCliente.CondicionPago
                If Length(rowNew("IDDiaPago")) = 0 Then rowNew("IDDiaPago") = objCliente.DiaPago
                If Length(rowNew("IDTipoIva")) = 0 Then rowNew("IDTipoIva") = objCliente.TipoIVA
                Dim IdClienteBanco As Integer = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf ClienteBanco.GetBancoPredeterminado, rowOBC("IDCliente"), services)
                If IdClienteBanco > 0 Then rowNew("IdClienteBanco") = IdClienteBanco
                rowNew("TipoFactura") = enumotfTipoFactura.enumotfMaterial
                ' Sale price, the three discounts and QReal as QInterna are copied before the
                ' PrecioVtoA rule, so CalcularImporte computes the amount from all of them.
                rowNew("PrecioVtoA") = dtBorrado.Rows(0)("PrecioVentaA")
                rowNew("Dto1") = dtBorrado.Rows(0)("DtoVenta1")
                rowNew("Dto2") = dtBorrado.Rows(0)("DtoVenta2")
                rowNew("Dto3") = dtBorrado.Rows(0)("DtoVenta3")
                rowNew("QInterna") = dtBorrado.Rows(0)("QReal")

                rowNew = bp.ApplyBusinessRule("PrecioVtoA", rowNew("PrecioVtoA"), rowNew)
                dtNew.Rows.Add(rowNew)

                UpdateTable(dtNew)

                ' Marca el Material Facturado
                dtBorrado.Rows(0)("Facturado") = enummcFacturado.enummcFacturado

                ' Asigna el IDvencimiento
                dtBorrado.Rows(0)("IDVencimiento") = IDVto

                UpdateTable(dtBorrado)
            Next


        End If
    End Sub

    ''' <summary>
    ''' Creates one rental entry per source row that matches the filter. Every entry is stamped with
    ''' one MarcaVencimientos value, and spActualizarAlbaranVenta is called with that mark and 1
    ''' once all are saved. Customer-currency price and amount come from the source row, and
    ''' company-currency values are derived with CambioA and rounded to the currency's decimals.
    ''' </summary>
    <Task()> Public Shared Sub GenerarVencimientosAlquiler(ByVal data As DatosGenerarVencimientosAlquiler, ByVal services As ServiceProvider)

        Dim PorceImpuesto As Double

        Dim objParametro As New Cyrinex.Expertis.Business.General.Parametro
        Dim IDConcepto As String = objParametro.ConceptoAlquiler

        Dim bp As New ObraTrabajoFacturacion
        Dim dtNew As DataTable = bp.AddNew
        Dim strFiltro As String = String.Empty
        ' With no filter items the expression stays empty and Select returns every row.
        If data.f.Count > 0 Then strFiltro = data.f.Compose(New AdoFilterComposer)

        ' One mark for the whole run, so spActualizarAlbaranVenta can find all entries created
        ' here.
        Dim IdMarca As Integer = AdminData.GetAutoNumeric

        Dim cacheMoneda As MonedaCache
        Dim monAct As MonedaInfo
        cacheMoneda = services.GetService(Of MonedaCache)()
        monAct = cacheMoneda.MonedaA

        AdminData.BeginTx()

        For Each rowOBC As DataRow In data.dt.Select(strFiltro, "IDObra, CodTrabajo, IDAlbaran, IDLineaAlbaran, IDLineaAlbaranRetorno")

            Dim IDVto As Integer
            Dim rowNew As DataRow
            rowNew = dtNew.NewRow

            IDVto = AdminData.GetAutoNumeric
            rowNew("IDVencimiento") = IDVto


            ' Material line links are kept only for positive ids.
            If Nz(rowOBC("IDLineaMaterial"), 0) > 0 Then rowNew("IDLineaMaterial") = rowOBC("IDLineaMaterial")
            rowNew("IDTrabajo") = rowOBC("IDTrabajo")
            rowNew("IDObra") = rowOBC("IDObra")
            rowNew("FechaVencimiento") = rowOBC("FechaVencimiento")
            rowNew("FechaDesdeAlquiler") = rowOBC("FechaDesdeFacturar")
            rowNew("IDFormaPago") = rowOBC("IDFormaPago")
            rowNew("IDCondicionPago") = rowOBC("IDCondicionPago")
            rowNew("IDDiaPago") = rowOBC("IDDiaPago")
            ' The customer is looked up only when at least one payment field is blank, and then
            ' each blank field is filled separately.
            If Length(rowNew("IDFormaPago")) = 0 Or (Length(rowNew("IDCondicionPago")) = 0) Or (Length(rowNew("IDDiaPago")) = 0) Then
                ' Datos del Cliente
                Dim cache As EntityInfoCache(Of ClienteInfo) = services.GetService(Of EntityInfoCache(Of ClienteInfo))
                Dim objCliente As ClienteInfo = cache.GetEntity(rowOBC("IDCliente"))
                If Length(rowNew("IDFormaPago")) = 0 Then rowNew("IDFormaPago") = objCliente.FormaPago
                If Length(rowNew("IDCondicionPago")) = 0 Then rowNew("IDCondicionPago") = objCliente.CondicionPago
                If Length(rowNew("IDDiaPago")) = 0 Then rowNew("IDDiaPago") = objCliente.DiaPago
            End If

            ' The bank on the source row wins, and the customer's default is used only when none
            ' is set.
            If Length(rowOBC("IDClienteBanco")) = 0 Then
                Dim IdClienteBanco As Integer = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf ClienteBanco.GetBancoPredeterminado, rowOBC("IDCliente"), services)
                If IdClienteBanco > 0 Then rowNew("IDClienteBanco") = IdClienteBanco
            Else
                rowNew("IDClienteBanco") = rowOBC("IDClienteBanco")
            End If


            rowNew("DescVencimiento") = rowOBC("DescArticulo")
            rowNew("ConsumoAlquiler") = rowOBC("ConsumoAlquiler")
            rowNew("Regalo") = Nz(rowOBC("Regalo"), False)

            ' When the project bills minimum days and the rental ended before the billing end, the
            ' rental end is kept. Otherwise the billing end is used. For example, with the flag
            ' set, a rental ending on the 10th and billing to the 31st gives the 10th.
            If rowOBC("FactDiasMinimosObra") And rowOBC("FechaHastaAlquiler") < rowOBC("FechaHastaFacturar") Then
                rowNew("FechaHastaAlquiler") = rowOBC("FechaHastaAlquiler")
            Else
                rowNew("FechaHastaAlquiler") = rowOBC("FechaHastaFacturar")
            End If

            rowNew("IDArticulo") = rowOBC("IDArticulo")

            Dim DocBusinessData As New BusinessData
            DocBusinessData("IDCliente") = rowOBC("IDCliente")
            ' The article rule runs before the currency and tax fields are copied. The source
            ' row's IDMoneda, rates and IDTipoIva then replace what the rule set.
            rowNew = bp.ApplyBusinessRule("IDArticulo", rowNew("IDArticulo"), rowNew, DocBusinessData)

            rowNew("IDMoneda") = rowOBC("IDMoneda")
            rowNew("CambioA") = rowOBC("CambioA")
            rowNew("CambioB") = rowOBC("CambioB")

            rowNew("IDCentroGestion") = rowOBC("IDCentroGestion")
            ' Return note and return line are copied only when they are present and positive.
            If Length(rowOBC("IDAlbaranRetorno")) > 0 AndAlso rowOBC("IDAlbaranRetorno") > 0 Then rowNew("IDAlbaranRetorno") = rowOBC("IDAlbaranRetorno")
            If Length(rowOBC("IDLineaAlbaranRetorno")) > 0 AndAlso rowOBC("IDLineaAlbaranRetorno") > 0 Then rowNew("IDLineaAlbaranRetorno") = rowOBC("IDLineaAlbaranRetorno")


            rowNew("IDAlbaranVentaOrigen") = rowOBC("IDAlbaran")
            rowNew("IDLineaAlbaranVentaOrigen") = rowOBC("IDLineaAlbaran")
            If CBool(rowOBC("Especial")) Then rowNew("CerrarAlbaranAlquiler") = 1

            rowNew("Seguimiento") = rowOBC("Seguimiento")
            rowNew("IDTipoIva") = rowOBC("IDTipoIva")
            rowNew("Lote") = rowOBC("Lote")

            rowNew("TipoFactura") = enumotfTipoFactura.enumotfAlquiler
            rowNew("TipoFactAlquiler") = rowOBC("TipoFactAlquiler")

            Dim cacheArt As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
            Dim art As ArticuloInfo = cacheArt.GetEntity(rowOBC("IDArticulo"))


            ' The article's concept wins, and the ConceptoAlquiler parameter is used when the
            ' article has none.
            rowNew("IDConcepto") = IIf(Length(art.IDConcepto) > 0, art.IDConcepto, IDConcepto)
            rowNew("DescConcepto") = "Facturación del " & rowOBC("FechaDesdeFacturar") & " hasta el " & rowOBC("FechaHastaFacturar")

            rowNew("Dto1") = rowOBC("Dto1")
            rowNew("Dto2") = rowOBC("Dto2")
            rowNew("Dto3") = rowOBC("Dto3")


            If rowNew("TipoFactura") = enumTipoFacturacionAlquiler.enumDiaAlquiler Then
                rowNew("QTiempo") = 1
            Else
                rowNew("QTiempo") = rowOBC("QTiempo")
            End If

            rowNew("QInterna") = rowOBC("QInterna")
            rowNew("QAFacturar") = rowOBC("QAFacturar")

            rowNew("QTiempoIncidencias") = Nz(rowOBC("QTiempoIncidencias"), 0)


            ' Ajustes e incidencias
            rowNew("PrecioVto") = rowOBC("Precio")
            ' el importe vencimiento también lo cambio para genere los totales del albarán de alquiler 
            ' con el ajuste en lugar de generarlos con el ajuste sobre el importe del albarán de alquiler ya calculado
            rowNew("ImpVencimiento") = rowOBC("Importe")
            ' Currency data for the entry's currency at its due date, used for the number of
            ' decimals in all rounding below.
            Dim mon As MonedaInfo = cacheMoneda.GetMoneda(CStr(rowNew("IDMoneda")), CDate(rowNew("FechaVencimiento")))
            ' For example, PrecioVto 10 with CambioA 1.1 and two decimals gives PrecioVtoA 11.00.
            rowNew("PrecioVtoA") = xRound(rowNew("PrecioVto") * rowNew("CambioA"), mon.NDecimalesImporte)

            ' The rule recomputes the amounts from the price. ImpVencimientoA is then overwritten
            ' with the converted source Importe, so the company-currency amount follows the source
            ' amount. Moving this assignment above the rule would let the rule replace it.
            rowNew = bp.ApplyBusinessRule("PrecioVtoA", rowNew("PrecioVtoA"), rowNew)
            rowNew("ImpVencimientoA") = xRound(rowOBC("Importe") * rowNew("CambioA"), mon.NDecimalesImporte)

            PorceImpuesto = 0
            If Length(rowNew("IdTIpoIva")) > 0 Then
                Dim cache As EntityInfoCache(Of TipoIvaInfo) = services.GetService(Of EntityInfoCache(Of TipoIvaInfo))
                Dim infoTipoIva As TipoIvaInfo = cache.GetEntity(rowNew("IDTipoIva"))
                PorceImpuesto = infoTipoIva.Factor / 100
            End If
            ' For example, ImpVencimientoA 200 with a tax Factor of 21 gives ImpIVAA 42 and
            ' ImpTotalA 242.
            rowNew("ImpIVAA") = xRound(rowNew("ImpVencimientoA") * PorceImpuesto, mon.NDecimalesImporte)
            rowNew("ImpTotalA") = rowNew("ImpVencimientoA") + rowNew("ImpIVAA")


            ' Guards the mark so a non-positive autonumeric is never stored.
            If IdMarca > 0 Then rowNew("MarcaVencimientos") = IdMarca

            dtNew.Rows.Add(rowNew)
        Next

        ' Nothing is saved and the stored procedure is not called when no row matched.
        If Not dtNew Is Nothing AndAlso dtNew.Rows.Count > 0 Then
            UpdateTable(dtNew)

            ' Actualizar marca con la función
            AdminData.ExecuteNonQuery("spActualizarAlbaranVenta", False, New Object() {IdMarca, 1})
        End If


    End Sub

    ''' <summary>
    ''' For each OT in data.dt, reads its billable lines from vfrmOTVencimientos ordered by IDOT and
    ''' Tipo, and creates a workshop due entry per line. The exception is labour: all labour lines
    ''' of an OT are merged into one entry. Each created entry marks its own MntoOTControlLinea line
    ''' billed. After saving, every OT touched is flagged fully billed when none of its control
    ''' lines remain unbilled.
    ''' </summary>
    <Task()> Public Shared Sub GenerarVencimientosTaller(ByVal data As DatosGenerarVencimientos, ByVal services As ServiceProvider)
        Dim TipoMODOT As String
        Dim TipoMaterialOT As String
        Dim TipoGASTOOT As String
        Dim desVto As String = String.Empty
        Dim IDArticulo As String = String.Empty
        Dim objParametro As New Parametro
        Dim cache As EntityInfoCache(Of ArticuloInfo)
        TipoMODOT = objParametro.ArticuloFacturacionMOD
        TipoMaterialOT = objParametro.ArticuloFacturacionContrata
        TipoGASTOOT = objParametro.ArticuloFacturacionGastos


        Dim obj As New ObraTrabajoFacturacion
        Dim dtNew As DataTable = obj.AddNew
        Dim dtOTCL As BusinessHelper = BusinessHelper.CreateBusinessObject("MntoOTControlLinea")
        Dim OT As New Hashtable

        ' Moneda Activa
        Dim cacheMoneda As MonedaCache
        Dim monAct As MonedaInfo
        cacheMoneda = services.GetService(Of MonedaCache)()
        monAct = cacheMoneda.MonedaA

        ' Comma list of control ids absorbed into a merged labour entry. It lives outside the OT
        ' loop, so it accumulates across all OTs of the run.
        Dim strIDMtoOTLinea As String = String.Empty

        AdminData.BeginTx()
        Dim IDVto As Integer
        For Each rowOBC As DataRow In data.dt.Rows
            ' Obtiene las Líneas para Facturar
            Dim dtBorrado As DataTable = New DataEngine().Filter("vfrmOTVencimientos", New NumberFilterItem("IDOT", rowOBC("IDOT")), , "IDOT, Tipo")

            Dim dvBorrado As New DataView(dtBorrado)
            If Not dtBorrado Is Nothing AndAlso dtBorrado.Rows.Count > 0 Then

                Dim mfTipoAnterior As Boolean = False
                ' Reset per OT, so only the first labour line met in each OT opens the merge.
                Dim TipoAnterior As Integer = -1

                For Each rowControles As DataRow In dtBorrado.Rows
                    Dim contador As Integer = 1
                    Dim horas As Double = 0
                    Dim importe As Double = 0
                    Dim precio As Double = CDbl(rowControles("PrecioVentaA"))


                    ' True on the first labour line of the OT. It then sums TiempoOperario and
                    ' ImporteVentaA over every labour line of the OT and adds all their ids except
                    ' the first to the skip list. For example, lines of 2, 3 and 1 hours worth 60,
                    ' 90 and 30 give one entry with 6 hours and 180.
                    If (rowControles("Tipo") <> TipoAnterior Or (rowControles("Tipo") = TipoAnterior And rowControles("PrecioVentaA") <> precio)) And rowControles("Tipo") = enumOTTipoLineasPrev.MODData Then
                        TipoAnterior = rowControles("Tipo")
                        If rowControles("Tipo") = enumOTTipoLineasPrev.MODData Then dvBorrado.RowFilter = "Tipo= " & enumOTTipoLineasPrev.MODData Else dvBorrado.RowFilter = "Tipo= " & enumOTTipoLineasPrev.MaterialContrata & " and PrecioVentaA=" & Trim(Str(rowControles("PrecioVentaA")))
                        contador = dvBorrado.Count
                        Dim primero As Boolean = True
                        For Each rowContador As DataRowView In dvBorrado
                            ' The first line of the view is left out of the list because the
                            ' current line creates the merged entry itself.
                            If Len(strIDMtoOTLinea) = 0 And primero = False Then strIDMtoOTLinea = rowContador("IdMntoOTControl")
                            If Len(strIDMtoOTLinea) > 0 And primero = False Then strIDMtoOTLinea = strIDMtoOTLinea & "," & rowContador("IdMntoOTControl")
                            horas = horas + rowContador("TiempoOperario")
                            importe = importe + rowContador("ImporteVentaA")
                            primero = False
                        Next
                        mfTipoAnterior = True
                    Else
                        mfTipoAnterior = False
                    End If

                    ' Both sides are wrapped in commas so the test matches whole ids only. For
                    ' example, id 12 is not found inside "112,130".
                    If InStr("," & strIDMtoOTLinea & ",", "," & rowControles("IdMntoOTControl") & ",", CompareMethod.Text) = 0 Then
                        Dim rowNew As DataRow = dtNew.NewRow
                        IDVto = AdminData.GetAutoNumeric
                        rowNew("IDVencimiento") = IDVto
                        ' Merged entries and labour, expense and contract lines use the article
                        ' parameters read at the start. Any other type keeps the line's own
                        ' article.
                        If mfTipoAnterior Then
                            If rowControles("Tipo") = enumOTTipoLineasPrev.MODData Then
                                IDArticulo = TipoMODOT
                            ElseIf rowControles("Tipo") = enumOTTipoLineasPrev.MaterialContrata Then
                                IDArticulo = TipoMaterialOT
                            End If
                        Else
                            If rowControles("Tipo") = enumOTTipoLineasPrev.MODData Then
                                IDArticulo = TipoMODOT
                            ElseIf rowControles("Tipo") = enumOTTipoLineasPrev.Gastos Then
                                IDArticulo = TipoGASTOOT
                            ElseIf rowControles("Tipo") = enumOTTipoLineasPrev.MaterialContrata Then
                                IDArticulo = TipoMaterialOT
                            Else
                                IDArticulo = rowControles("IDArticulo") & String.Empty
                            End If
                        End If

                        cache = services.GetService(Of EntityInfoCache(Of ArticuloInfo))
                        Dim articulo As ArticuloInfo = cache.GetEntity(IDArticulo)
                        desVto = rowControles("DescVencimiento") & String.Empty
                        Dim FactorConversionUnidadInternaVenta As Double
                        Dim qInternaArticulo As Double

                        ' Converts the consumed quantity from the article's sales unit to its
                        ' internal unit. For example, a factor of 1000 and QConsumida 2 give 2000.
                        FactorConversionUnidadInternaVenta = ProcessServer.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf ArticuloUnidadAB.FactorDeConversion, New ArticuloUnidadAB.DatosFactorConversion(IDArticulo, articulo.IDUDVenta, articulo.IDUDInterna, True), services)
                        qInternaArticulo = FactorConversionUnidadInternaVenta * rowControles("QConsumida")


                        ' Si tenemos el concepto lo traemos en la cuenta contable...
                        If Length(rowControles("IDConcepto")) > 0 Then
                            Dim CConcepto As New Concepto
                            Dim dtCuentaContable As DataTable = CType(CConcepto, BusinessHelper).SelOnPrimaryKey(rowControles("IDConcepto"))
                            If Not dtCuentaContable Is Nothing AndAlso dtCuentaContable.Rows.Count > 0 Then
                                rowNew("IDConcepto") = dtCuentaContable.Rows(0)("IDConcepto")
                                rowNew("DescConcepto") = dtCuentaContable.Rows(0)("DescConcepto")
                            End If
                        End If

                        ' Labour keeps the summed importe. Materials use QConsumida times
                        ' PrecioVenta. Contract and expense lines use ImporteVentaA and raise a
                        ' zero internal quantity to 1. Other types leave importe at 0.
                        Select Case CInt(rowControles("Tipo"))
                            Case enumOTTipoLineasPrev.MODData
                            Case enumOTTipoLineasPrev.Materiales
                                importe = Nz(rowControles("QConsumida"), 0) * Nz(rowControles("PrecioVenta"), 0)
                            Case enumOTTipoLineasPrev.MaterialContrata
                                If qInternaArticulo = 0 Then qInternaArticulo = 1
                                importe = Nz(rowControles("ImporteVentaA"), 0)
                            Case enumOTTipoLineasPrev.Gastos
                                If qInternaArticulo = 0 Then qInternaArticulo = 1
                                importe = Nz(rowControles("ImporteVentaA"), 0)
                        End Select

                        Dim PorceImpuesto As Double
                        If Length(rowControles("IdTIpoIva")) > 0 Then
                            Dim cache1 As EntityInfoCache(Of TipoIvaInfo) = services.GetService(Of EntityInfoCache(Of TipoIvaInfo))
                            Dim infoTipoIva As TipoIvaInfo = cache1.GetEntity(rowControles("IDTipoIva"))
                            PorceImpuesto = infoTipoIva.Factor / 100
                        End If
                        rowNew("DescVencimiento") = desVto
                        ' Only a line billed alone keeps the link to its maintenance control,
                        ' which ComprobarAlquiler uses when the entry is deleted.
                        If contador = 1 Then rowNew("IDMntoOTControl") = rowControles("IDMntoOTControl")

                        rowNew("IDOT") = rowControles("IDOT")
                        rowNew("NrOT") = rowControles("NrOT")
                        rowNew("IDObra") = rowControles("IDObra")
                        rowNew("IDTrabajo") = rowControles("IDTrabajo")
                        rowNew("FechaVencimiento") = data.FechaVto
                        rowNew("IDArticulo") = IDArticulo
                        rowNew("IDTipoIva") = rowControles("IDTipoIva")
                        rowNew("IDFormaPago") = rowControles("IDFormaPago")
                        rowNew("IDMoneda") = rowControles("IDMoneda")
                        rowNew("CambioA") = rowControles("CambioA")
                        rowNew("CambioB") = rowControles("CambioB")
                        rowNew("IDClienteBanco") = rowControles("IDClienteBanco")
                        rowNew("ImpVencimientoA") = importe

                        ' Here IVA is ImpVencimientoA times the factor without rounding.
                        rowNew("ImpIvaA") = rowNew("ImpVencimientoA") * PorceImpuesto
                        rowNew("ImpTotalA") = rowNew("ImpVencimientoA") + rowNew("ImpIvaA")
                        ' Single lines bill the consumed quantity and the converted internal
                        ' quantity. Merged labour bills the summed hours as both.
                        If Not mfTipoAnterior Then
                            rowNew("QAFacturar") = rowControles("QConsumida")
                            rowNew("QInterna") = qInternaArticulo
                        Else
                            rowNew("QAFacturar") = horas
                            rowNew("QInterna") = horas
                        End If

                        rowNew("QTiempo") = 1
                        rowNew("TipoFactura") = enumotfTipoFactura.enumotfTaller
                        rowNew("IDConcepto") = rowControles("IDConcepto")

                        ' For the four listed types this description replaces the one taken from
                        ' the Concepto lookup.
                        Select Case CInt(rowControles("Tipo"))
                            Case enumOTTipoLineasPrev.MODData
                                rowNew("DescConcepto") = "Facturacion de OT's; Mano Obra " & rowControles("DescVencimiento") & "- H=" & horas & ", I=" & importe
                            Case enumOTTipoLineasPrev.Materiales
                                rowNew("DescConcepto") = "Facturacion de OT's; Materiales " & rowControles("DescVencimiento") & "- Q= " & rowControles("QConsumida") & ", P=" & rowControles("PrecioVenta")
                            Case enumOTTipoLineasPrev.Gastos
                                rowNew("DescConcepto") = "Facturacion de OT's; Gastos " & importe
                            Case enumOTTipoLineasPrev.MaterialContrata
                                rowNew("DescConcepto") = "Facturacion de OT's; Contratas " & importe
                        End Select


                        rowNew("TipoFactAlquiler") = rowControles("TipoFactAlquiler")
                        rowNew("Dto1") = rowControles("Dto1")
                        rowNew("Dto2") = rowControles("Dto2")
                        rowNew("Dto3") = rowControles("Dto3")
                        rowNew("IdCentroGestion") = rowControles("IdCentroGestion")
                        rowNew("IDAlmacen") = rowControles("IDAlmacen")
                        rowNew("IDCondicionPago") = rowControles("IDCondicionPago")
                        rowNew("IDDiaPago") = rowControles("IDDiaPago")
                        rowNew("PrecioVto") = rowControles("PrecioVenta")
                        rowNew("PrecioVtoA") = rowControles("PrecioVentaA")
                        rowNew("QTiempoIncidencias") = 0
                        rowNew("FechaHastaAlquiler") = rowControles("FechaHastaAlquiler")
                        rowNew("Lote") = rowControles("Lote")
                        rowNew("ConsumoAlquiler") = 0
                        rowNew("Regalo") = rowControles("Regalo")

                        Dim mon As MonedaInfo = cacheMoneda.GetMoneda(CStr(rowNew("IDMoneda")), CDate(rowNew("FechaVencimiento")))
                        rowNew("PrecioVtoA") = xRound(rowNew("PrecioVto") * rowNew("CambioA"), mon.NDecimalesImporte)

                        ' The price is converted with CambioA and rounded before the PrecioVtoA
                        ' rule, so CalcularImporte works from that rounded price and the QInterna
                        ' set above.
                        rowNew = obj.ApplyBusinessRule("PrecioVtoA", rowNew("PrecioVtoA"), rowNew)
                        dtNew.Rows.Add(rowNew)

                        ' Marks only the current control line billed and stores the entry's id on
                        ' it. Each OT that had a line marked is remembered for the final status
                        ' check.
                        Dim dtlinea As DataTable = dtOTCL.SelOnPrimaryKey(rowControles("IDMntoOTControl"))

                        If Not dtlinea Is Nothing AndAlso dtlinea.Rows.Count > 0 Then
                            dtlinea.Rows(0)("Facturado") = enumgcFacturado.enumgcFacturado
                            dtlinea.Rows(0)("IDVencimiento") = rowNew("IDVencimiento")

                            UpdateTable(dtlinea)

                            ' para marcar que ha pasado por aquí una línea de la OT
                            If Not OT.ContainsKey(rowControles("IDOT")) Then OT(rowControles("IDOT")) = rowControles("IDOT")

                        End If
                    End If


                Next
            End If

        Next
        ' All workshop entries are saved together after every OT has been processed.
        UpdateTable(dtNew)

        ' Chequemos si una OT ha sufrido por completo facturación por completo
        If Not OT Is Nothing Then
            Dim oen As IDictionaryEnumerator = OT.GetEnumerator

            ' The enumerator is advanced by hand once per stored OT. For each OT, an empty result
            ' for unbilled lines leads to a primary-key lookup with that IDOT on the same object,
            ' and its EstadoFactura is set to fully billed.
            For cont As Integer = 1 To OT.Count

                oen.MoveNext()
                Dim f As New Filter
                f.Add(New NumberFilterItem("IDOT", oen.Key))
                f.Add(New BooleanFilterItem("Facturado", False))

                Dim dtNoFac As DataTable = dtOTCL.Filter(f)

                If dtNoFac Is Nothing OrElse dtNoFac.Rows.Count = 0 Then
                    dtNoFac = dtOTCL.SelOnPrimaryKey(oen.Key)
                    If Not (dtNoFac Is Nothing OrElse dtNoFac.Rows.Count = 0) Then
                        dtNoFac.Rows(0)("EstadoFactura") = enumOtEstadoFact.enumTodasFact

                        UpdateTable(dtNoFac)

                    End If
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Creates one sales due entry per delivery-note line. The due date comes from the rental or
    ''' delivery date adjusted to the billing day. Payment and tax data come from the project with
    ''' customer fallbacks. ActualizarAlbaranes then updates the originating lines.
    ''' </summary>
    <Task()> Public Shared Sub GenerarVencimientosAlbaran(ByVal data As DatosGenerarVencimientos, ByVal services As ServiceProvider)
        If Not IsNothing(data.dt) AndAlso data.dt.Rows.Count > 0 Then

            Dim bp As New ObraTrabajoFacturacion
            Dim dtNew As DataTable = bp.AddNew
            For Each rowALBL As DataRow In data.dt.Select
                ' Nuevo Vencimiento
                Dim rowNew As DataRow = dtNew.NewRow
                rowNew("IDVencimiento") = AdminData.GetAutoNumeric
                rowNew("DescVencimiento") = rowALBL("DescArticulo")


                rowNew("IDLineaMaterial") = rowALBL("IDLineaMaterial")
                rowNew("IDTrabajo") = rowALBL("IDTrabajo")
                rowNew("IDObra") = rowALBL("IDObra")

                ' Recalculo de la fecha de vencimiento
                Dim data2 As New dataCalculoFechaVtoHitoAlbaran(CDate(Nz(rowALBL("FechaAlquiler"), rowALBL("FechaAlbaran"))), CInt(Nz(rowALBL("DiaFacturacion"), 0)))
                rowNew("FechaVencimiento") = ProcessServer.ExecuteTask(Of dataCalculoFechaVtoHitoAlbaran, Date)(AddressOf CalcularFechaVencimientoHitoAlbaran, data2, services)


                rowNew("IDArticulo") = rowALBL("IDArticulo")
                rowNew("IDMoneda") = rowALBL("IDMoneda")
                rowNew("IDCentroGestion") = rowALBL("IDCentroGestion")
                rowNew("IDAlmacen") = rowALBL("IDAlmacen")

                rowNew("IDAlbaranVentaOrigen") = rowALBL("IDAlbaran")
                rowNew("IDLineaAlbaranVentaOrigen") = rowALBL("IDLineaAlbaran")

                ' Datos de la Obra
                Dim Cache As EntityInfoCache(Of ObraCabeceraInfo) = services.GetService(Of EntityInfoCache(Of ObraCabeceraInfo))
                Dim objObra As ObraCabeceraInfo = Cache.GetEntity(rowNew("IDObra"))
                rowNew("IDFormaPago") = objObra.IDFormaPago
                rowNew("IDCondicionPago") = objObra.IDCondicionPago
                rowNew("IDDiaPago") = objObra.IDDiaPago
                rowNew("CambioA") = objObra.CambioA
                rowNew("CambioB") = objObra.CambioB
                rowNew("IDTipoIva") = objObra.IDTipoIva

                ' Datos del Cliente
                Dim CacheCliente As EntityInfoCache(Of ClienteInfo) = services.GetService(Of EntityInfoCache(Of ClienteInfo))
                Dim objCliente As ClienteInfo = CacheCliente.GetEntity(rowALBL("IDCliente"))

                If Length(rowNew("IDFormaPago")) = 0 Then rowNew("IDFormaPago") = objCliente.FormaPago
                If Length(rowNew("IDCondicionPago")) = 0 Then rowNew("IDCondicionPago") = objCliente.CondicionPago
                If Length(rowNew("IDDiaPago")) = 0 Then rowNew("IDDiaPago") = objCliente.DiaPago
                If Length(rowNew("IDTipoIva")) = 0 Then rowNew("IDTipoIva") = objCliente.TipoIVA
                Dim IdClienteBanco As Integer = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf ClienteBanco.GetBancoPredeterminado, rowALBL("IDCliente"), services)
                If IdClienteBanco > 0 Then rowNew("IDClienteBanco") = IdClienteBanco
                rowNew("TipoFactura") = enumotfTipoFactura.enumotfVentas
                ' Si es regalo no facturamos
                rowNew("QInterna") = IIf(CBool(rowALBL("Regalo")), 0, rowALBL("QServida"))
                rowNew("Dto1") = rowALBL("Dto1")
                rowNew("Dto2") = rowALBL("Dto2")
                rowNew("Dto3") = rowALBL("Dto3")
                rowNew("PrecioVtoA") = rowALBL("PrecioA")
                rowNew = bp.ApplyBusinessRule("PrecioVtoA", rowNew("PrecioVtoA"), rowNew)
                dtNew.Rows.Add(rowNew)
                UpdateTable(dtNew)
            Next
            UpdateTable(dtNew)

            ' Actualizamos los albaranes de venta
            ProcessServer.ExecuteTask(Of System.Data.DataTable)(AddressOf ActualizarAlbaranes, dtNew, services)

        End If
    End Sub

    ''' <summary>
    ''' Moves the date to the billing day of its month, capped at the month's last day, and to the
    ''' next month when that day is already past. For example, day 20 with billing day 19 gives the
    ''' 19th of the next month. The 31st with billing day 30 gives the 30th of the next month, or
    ''' its last day if shorter. Day 25 with billing day 25 stays unchanged.
    ''' </summary>
    <Task()> Public Shared Function CalcularFechaVencimientoHitoAlbaran(ByVal data As dataCalculoFechaVtoHitoAlbaran, ByVal services As ServiceProvider) As Date

        Dim auxFecha As Date = data.FechaCalculo
        If data.DiaFacturacion > 0 AndAlso data.DiaFacturacion < 32 Then

            ' establece la fecha al día de facturación (o al último día del mes si éste es más corto)
            auxFecha = New Date(data.FechaCalculo.Year, data.FechaCalculo.Month, Math.Min(data.DiaFacturacion, Date.DaysInMonth(data.FechaCalculo.Year, data.FechaCalculo.Month)))
            ' si la fecha obtenida (día de facturación) es menor que el se pasa de vencimientos, le añade un mes
            ' Ej: Alquiler del 20 al 19... si viene el día 20, la fecha vto será el día 19
            If data.FechaCalculo > auxFecha Then
                auxFecha = auxFecha.AddMonths(1)
            End If

        End If

        Return auxFecha

    End Function

    ''' <summary>
    ''' Walks the due entries grouped by originating delivery-note line and updates each line once
    ''' per consecutive run. It sets QFacturada to the entry's QInterna and EstadoFactura by rental
    ''' mode. Any referenced return line is reset to not billed.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarAlbaranes(ByVal data As System.Data.DataTable, ByVal services As ServiceProvider)

        If Not IsNothing(data) AndAlso data.Rows.Count > 0 Then

            Dim objALBVL As New AlbaranVentaLinea
            Dim dtALBVL As DataTable
            Dim IdLineaALB As Integer

            ' Actualizaos los albaranes de venta
            Dim strSort As String = "IDLineaAlbaranVentaOrigen,IDLineaAlbaranRetorno"
            ' Si hay aiguna Línea de Albarán con IDLineaAlbaranVentaOrigen vacío es porque viene del proceso
            ' de facturación de albaranes de obra (ya que solo en él se aplica el importe de la línea del vto
            ' a la línea del albarán). La ordenación es por el albarán de Venta
            Dim dv As DataView = data.DefaultView
            ' If any entry lacks an originating line, the sort is dropped and rows are visited in
            ' table order, so the same line may be updated more than once.
            dv.RowFilter = New IsNullFilterItem("IDLineaAlbaranVentaOrigen").Compose(New AdoFilterComposer)
            If dv.Count <> 0 Then strSort = String.Empty

            For Each Rowlinea As DataRow In data.Select("", strSort)

                If IdLineaALB <> Rowlinea("IDLineaAlbaranVentaOrigen") Then

                    IdLineaALB = Rowlinea("IDLineaAlbaranVentaOrigen")
                    dtALBVL = objALBVL.SelOnPrimaryKey(IdLineaALB)


                    If Not IsNothing(dtALBVL) AndAlso dtALBVL.Rows.Count > 0 Then
                        ' Defaults to not billed. The state becomes fully billed only for rentals
                        ' not billed per day that have no return line.
                        dtALBVL.Rows(0)("EstadoFactura") = enumavlEstadoFactura.enumavlEstadoSinFacturarConduces
                        dtALBVL.Rows(0)("QFacturada") = Rowlinea("QInterna")
                        If Length(Rowlinea("TipoFactAlquiler")) > 0 Then
                            If CBool(Rowlinea("TipoFactAlquiler") = enumTipoFacturacionAlquiler.enumDiaAlquiler) And Length(Rowlinea("IDLineaAlbaranRetorno")) > 0 Then
                                dtALBVL.Rows(0)("EstadoFactura") = enumavlEstadoFactura.enumavlEstadoSinFacturarConduces
                            ElseIf CBool(Rowlinea("TipoFactAlquiler") <> enumTipoFacturacionAlquiler.enumDiaAlquiler) And Length(Rowlinea("IDLineaAlbaranRetorno")) = 0 Then
                                dtALBVL.Rows(0)("EstadoFactura") = enumavlEstadoFactura.enumavlEstadoCompletamenteFacturado
                            End If
                        End If
                        objALBVL.Update(dtALBVL)


                    End If
                    IdLineaALB = Rowlinea("IDLineaAlbaranVentaOrigen")
                End If
                ' Evaluated for every entry, so a return line shared by several entries is reset
                ' once per entry.
                If Length(Rowlinea("IDLineaAlbaranRetorno")) > 0 Then
                    Dim IDLineaAlbRet As Integer = Rowlinea("IDLineaAlbaranRetorno")
                    Dim dtALlineaRET As DataTable
                    dtALlineaRET = objALBVL.SelOnPrimaryKey(IDLineaAlbRet)
                    If Not IsNothing(dtALlineaRET) AndAlso dtALlineaRET.Rows.Count > 0 Then
                        dtALlineaRET.Rows(0)("EstadoFactura") = enumavlEstadoFactura.enumavlEstadoSinFacturarConduces
                        objALBVL.Update(dtALlineaRET)
                    End If
                End If
            Next

        End If


    End Sub

    ''' <summary>
    ''' Renames each table to its entity's type name before UpdateTable and saves the cadence before
    ''' the proposed milestones. A table that is Nothing or empty is skipped.
    ''' </summary>
    <Task()> Public Shared Sub GuardarHitosFacturacionPeriodificables(ByVal data As dataResultPropuestaHitosPeriodificables, ByVal services As ServiceProvider)
        ' guarda cadencia
        If Not data.dtCadencia Is Nothing AndAlso data.dtCadencia.Rows.Count > 0 Then
            data.dtCadencia.TableName = GetType(ObraTrabajoTipoFacturacion).Name
            UpdateTable(data.dtCadencia)
        End If

        If Not data.dtHitosPropuestos Is Nothing AndAlso data.dtHitosPropuestos.Rows.Count > 0 Then
            data.dtHitosPropuestos.TableName = GetType(ObraTrabajoFacturacion).Name
            UpdateTable(data.dtHitosPropuestos)
        End If
    End Sub

#End Region
End Class
