''' <summary>
''' The analytic distribution of the accounts of the chart (tbPlanContableAnalitica): for an
''' exercise and account, the cost centres and the percentage of each posted amount each takes.
''' </summary>
Public Class PlanContableAnalitico
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbPlanContableAnalitica"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>The help rows of the bank reconciliation (tbAyudaConciliacionBancaria): the pairs the user matched.</summary>
Public Class AyudaConciliacionBancaria
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbAyudaConciliacionBancaria"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>
''' The concepts of the bank statements (CSB 43) of each own bank (tbCSB43BancoPropioConceptos):
''' for a common and own concept, the entry type, counterpart account and description the
''' movement is posted with, over those of the common concept.
''' </summary>
Public Class CSB43BancoPropioConceptos
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCSB43BancoPropioConceptos"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>
''' The purchase invoice of the bank's charges for returning collections: its supplier, number,
''' date, price and VAT type, the exercises and bank of the return and the returned collections.
''' </summary>
<Serializable()> Public Class DataPrcFacturacionDevolucion
    Public GenerarFactura As Boolean
    Public IDProveedor As String
    Public NFacturaGenerada As String
    Public FechaApunte As Date
    Public DescApunte As String
    Public Precio As Double
    Public IDTipoIVA As String
    Public TipoIVA As String
    Public IDEjercicio As String
    Public IDEjercicioTributario As String
    Public IDBancoPropio As String
    Public AgruparPorBanco As Boolean
    Public DatosDevolucion As DataTable
End Class

''' <summary>
''' Creates the purchase invoice of the bank's charges for returning collections: the invoice of
''' the supplier (its number, the entry date, currency A) and its one line (the description and
''' the price). Returns the invoice created (its ID and number).
''' </summary>
Public Class PrcFacturacionDevolucion
    Inherits Process(Of DataPrcFacturacionDevolucion, CreateElement)

    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcFacturacionDevolucion, CreateElement)(AddressOf CrearFactura)
    End Sub

    <Task()> Public Shared Function CrearFactura(ByVal data As DataPrcFacturacionDevolucion, ByVal services As ServiceProvider) As CreateElement
        Dim monedaA As MonedaInfo = services.GetService(Of MonedaCache)().MonedaA
        Dim cabeceras As New FacturaCompraCabecera
        Dim dtCab As DataTable = cabeceras.AddNew
        Dim cab As DataRow = dtCab.NewRow
        Dim IDFactura As Integer = AdminData.GetAutoNumeric
        cab("IDFactura") = IDFactura
        cab("NFactura") = data.NFacturaGenerada
        cab("FechaFactura") = data.FechaApunte
        cab("IDProveedor") = data.IDProveedor
        cab("IDMoneda") = monedaA.ID
        cab("CambioA") = monedaA.CambioA
        cab("CambioB") = monedaA.CambioB
        cab("Estado") = enumContabilizado.NoContabilizado
        dtCab.Rows.Add(cab)

        Dim lineas As New FacturaCompraLinea
        Dim dtLin As DataTable = lineas.AddNew
        Dim lin As DataRow = dtLin.NewRow
        lin("IDLineaFactura") = AdminData.GetAutoNumeric
        lin("IDFactura") = IDFactura
        lin("DescArticulo") = data.DescApunte
        lin("Cantidad") = 1
        lin("Precio") = data.Precio
        lin("Importe") = data.Precio
        lin("ImporteA") = xRound(data.Precio * monedaA.CambioA, monedaA.NDecimalesImporte)
        lin("ImporteB") = xRound(data.Precio * monedaA.CambioB, services.GetService(Of MonedaCache)().MonedaB.NDecimalesImporte)
        dtLin.Rows.Add(lin)

        Dim up As New UpdatePackage
        up.Add(dtCab)
        up.Add(dtLin)
        BusinessHelper.UpdatePackage(up)
        Return New CreateElement(IDFactura, data.NFacturaGenerada)
    End Function
End Class

Partial Public Class EjercicioContable

    ''' <summary>
    ''' The balance at the VAT settlement date of the output VAT accounts (those of the VAT types,
    ''' CContableRepercutido) in the exercise's journal, as a positive amount (SaldoRepercutido).
    ''' </summary>
    <Task()> Public Shared Sub SaldoCuentasIvaRepercutido(ByVal data As CierreIVAInfo, ByVal services As ServiceProvider)
        data.SaldoRepercutido = -SaldoCuentasIva(data, "CContableRepercutido")
    End Sub

    ''' <summary>
    ''' The balance at the VAT settlement date of the input VAT accounts (those of the VAT types,
    ''' CContableSoportado) in the exercise's journal (SaldoSoportado).
    ''' </summary>
    <Task()> Public Shared Sub SaldoCuentasIvaSoportado(ByVal data As CierreIVAInfo, ByVal services As ServiceProvider)
        data.SaldoSoportado = SaldoCuentasIva(data, "CContableSoportado")
    End Sub

    Private Shared Function SaldoCuentasIva(ByVal data As CierreIVAInfo, ByVal ColumnaCuenta As String) As Double
        Dim cuentas As New List(Of Object)
        For Each dr As DataRow In New TipoIva().Filter().Rows
            If Length(dr(ColumnaCuenta)) > 0 AndAlso Not cuentas.Contains(dr(ColumnaCuenta) & String.Empty) Then cuentas.Add(dr(ColumnaCuenta) & String.Empty)
        Next
        If cuentas.Count = 0 Then Return 0
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        f.Add(New InListFilterItem("IDCContable", cuentas.ToArray, FilterType.String))
        f.Add(New DateFilterItem("FechaApunte", FilterOperator.LessThanOrEqual, data.FechaHastaIVA))
        Dim dt As DataTable = New DataEngine().Filter("tbDiarioContable", f, "ImpApunteA")
        Dim saldo As Double
        For Each dr As DataRow In dt.Rows
            saldo += Nz(dr("ImpApunteA"), 0)
        Next
        Return saldo
    End Function

End Class

Partial Public Class ContabilizacionFacturaVenta
    ''' <summary>
    ''' Undoes the posting of the sales invoices selected: their entries leave the journal of the
    ''' exercise (and of its tax exercise, unless that one is closed), and each invoice takes the
    ''' state its remaining entries give.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarFacturas(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        Descontabilizacion.Facturas(data, New FacturaVentaCabecera, enumDiarioTipoApunte.FacturaVenta, services)
    End Sub
End Class

Partial Public Class ContabilizacionFacturaComp
    ''' <summary>
    ''' Undoes the posting of the purchase invoices selected: their entries leave the journal of
    ''' the exercise (and of its tax exercise, unless that one is closed), and each invoice takes
    ''' the state its remaining entries give.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarFacturas(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        Descontabilizacion.Facturas(data, New FacturaCompraCabecera, enumDiarioTipoApunte.diarioFacturaCompra, services)
    End Sub
End Class

Partial Public Class ContabilizacionFianzaAlquiler
    ''' <summary>
    ''' Undoes the posting of the rental deposits: the collections' entries leave the journal of
    ''' their exercise (and of its tax exercise), and each collection takes the state its remaining
    ''' entries give and the new situation.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarFianzaAlquiler(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        If data Is Nothing OrElse data.ElementosDescontabilizar Is Nothing Then Exit Sub
        Dim ids As New List(Of Object)
        For Each dr As DataRow In data.ElementosDescontabilizar.Rows
            Descontabilizacion.BorrarApuntes(dr("IDEjercicio") & String.Empty, dr("IDCobro"), enumDiarioTipoApunte.CobroFianzaAlq, services)
            If data.ElementosDescontabilizar.Columns.Contains("IDEjercicioTributario") Then
                Descontabilizacion.BorrarApuntes(dr("IDEjercicioTributario") & String.Empty, dr("IDCobro"), enumDiarioTipoApunte.CobroFianzaAlq, services)
            End If
            If Not ids.Contains(dr("IDCobro")) Then ids.Add(dr("IDCobro"))
        Next
        If ids.Count = 0 Then Exit Sub
        Dim dtCobros As DataTable = New Cobro().Filter(New InListFilterItem("IDCobro", ids.ToArray, FilterType.Numeric))
        For Each rwCobro As DataRow In dtCobros.Rows
            Dim estado As New Comunes.DataValidarEstado(rwCobro("IDCobro"), enumDiarioTipoApunte.CobroFianzaAlq)
            estado.Descontabilizar = True
            rwCobro("Contabilizado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, estado, services)
            If data.NuevaSituacion.HasValue Then rwCobro("Situacion") = data.NuevaSituacion.Value
        Next
        BusinessHelper.UpdateTable(dtCobros)
    End Sub
End Class

''' <summary>The undoing of postings shared by the documents.</summary>
Friend Class Descontabilizacion

    ''' <summary>Removes from the exercise's journal the lines of a document posted with the entry type (nothing when no exercise).</summary>
    Friend Shared Sub BorrarApuntes(ByVal IDEjercicio As String, ByVal IDDocumento As Object, ByVal TipoApunte As enumDiarioTipoApunte, ByVal services As ServiceProvider)
        If Length(IDEjercicio) = 0 OrElse Length(IDDocumento) = 0 Then Exit Sub
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDDocumento", IDDocumento))
        f.Add(New NumberFilterItem("IDTipoApunte", TipoApunte))
        ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, New DiarioContable.DataDeleteWhereFilter(IDEjercicio, f), services)
    End Sub

    Friend Shared Sub Facturas(ByVal data As DataDescontabilizacion, ByVal Facturas As BusinessHelper, ByVal TipoApunte As enumDiarioTipoApunte, ByVal services As ServiceProvider)
        If data.ElementosDescontabilizar Is Nothing OrElse data.ElementosDescontabilizar.Rows.Count = 0 Then
            ApplicationService.GenerateError("No hay elementos a descontabilizar. Revise sus datos.")
        End If
        Dim dt As DataTable = data.ElementosDescontabilizar
        For Each dr As DataRow In dt.Rows
            BorrarApuntes(dr("IDEjercicio") & String.Empty, dr("IDFactura"), TipoApunte, services)
            Dim cerrado As Boolean = dt.Columns.Contains("EjercicioCerradoTributario") AndAlso CBool(Nz(dr("EjercicioCerradoTributario"), False))
            If Not cerrado AndAlso dt.Columns.Contains("IDEjercicioTributario") Then
                BorrarApuntes(dr("IDEjercicioTributario") & String.Empty, dr("IDFactura"), TipoApunte, services)
            End If
            Dim dtFactura As DataTable = Facturas.SelOnPrimaryKey(dr("IDFactura"))
            If dtFactura.Rows.Count > 0 Then
                Dim estado As New Comunes.DataValidarEstado(dr("IDFactura"), TipoApunte)
                estado.Descontabilizar = True
                dtFactura.Rows(0)("Estado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, estado, services)
                BusinessHelper.UpdateTable(dtFactura)
            End If
        Next
    End Sub

End Class
