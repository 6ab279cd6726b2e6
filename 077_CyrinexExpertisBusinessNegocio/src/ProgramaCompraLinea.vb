''' <summary>
''' The lines of a purchase programme (tbProgramaCompraLinea, keyed by an autonumeric
''' IDLineaPrograma): the article, the quantity expected (QPrevista) on a delivery date, in its
''' purchase unit (IDUdMedida) and, by its factor, in the internal unit (QInterna); its price and
''' discounts from the supplier's tariff and its amount; what was confirmed (QConfirmada, Confirmada)
''' and served of it. Choosing the article takes its description, units, VAT type, purchase account
''' (the supplier's when the article has none), the supplier's reference and the supplier's tariff
''' (the programme's supplier, date and currency come with the call: context IDProveedor, Fecha,
''' IDMoneda); a change of quantity, price, discounts or valuation unit works the amount out again.
''' A change of the quantity or delivery date of a saved line is kept in its history
''' (HistProgramaCompra).
''' </summary>
Public Class ProgramaCompraLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbProgramaCompraLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("IDArticulo", AddressOf CambioArticulo)
        rules.Add("QPrevista", AddressOf CambioCantidad)
        rules.Add("Factor", AddressOf CambioCantidad)
        rules.Add("Precio", AddressOf CambioImporte)
        rules.Add("Dto1", AddressOf CambioImporte)
        rules.Add("Dto2", AddressOf CambioImporte)
        rules.Add("Dto3", AddressOf CambioImporte)
        rules.Add("UdValoracion", AddressOf CambioImporte)
        Return rules
    End Function

    <Task()> Public Shared Sub CambioArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) = 0 Then Exit Sub
        Dim art As ArticuloInfo = services.GetService(Of EntityInfoCache(Of ArticuloInfo))().GetEntity(data.Value)
        If Not art.Activo Then ApplicationService.GenerateError("El artículo | no está activo.", Quoted(data.Value))
        If Not art.Compra Then ApplicationService.GenerateError("El artículo | no es de tipo compra.", Quoted(data.Value))
        data.Current("DescArticulo") = art.DescArticulo
        data.Current("IDUdMedida") = art.IDUDCompra
        data.Current("IDUdInterna") = art.IDUDInterna
        data.Current("IDTipoIva") = art.IDTipoIva
        Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(data.Value)
        If dtArt.Rows.Count > 0 AndAlso dtArt.Columns.Contains("CCCompra") Then data.Current("CContable") = dtArt.Rows(0)("CCCompra")
        If Length(data.Current("CContable")) = 0 Then ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ProcesoCompra.TratarCContable, data, services)

        Dim IDProveedor As String = String.Empty
        Dim fecha As Date = Date.Today
        If Not data.Context Is Nothing Then
            IDProveedor = data.Context("IDProveedor") & String.Empty
            If Length(data.Context("Fecha")) > 0 Then fecha = CDate(data.Context("Fecha"))
        End If
        data.Current("UdValoracion") = IIf(art.UDValoracion > 0, art.UDValoracion, 1)
        If Length(IDProveedor) > 0 Then
            Dim ap As ArticuloProveedorInfo = services.GetService(Of EntityInfoCache(Of ArticuloProveedorInfo))().GetEntity(IDProveedor, CStr(data.Value))
            If Length(ap.IDArticulo) > 0 Then
                data.Current("RefProveedor") = ap.RefProveedor
            End If
            Dim d As New DataCalculoTarifaCompra(CStr(data.Value), IDProveedor, Nz(data.Current("QPrevista"), 0))
            d.Fecha = fecha
            Dim t As DataTarifaCompra = ProcessServer.ExecuteTask(Of DataCalculoTarifaCompra, DataTarifaCompra)(AddressOf ProcesoCompra.TarifaCompra, d, services)
            data.Current("Precio") = t.Precio
            data.Current("Dto1") = t.Dto1
            data.Current("Dto2") = t.Dto2
            data.Current("Dto3") = t.Dto3
            data.Current("UdValoracion") = t.UDValoracion
            If Length(t.IDUDCompra) > 0 Then data.Current("IDUdMedida") = t.IDUDCompra
        End If
        data.Current("Factor") = FactorUnidad(data.Current, services)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularImporte, data, services)
    End Sub

    ''' <summary>The factor from the line's purchase unit to the article's internal unit (1 when it has none defined).</summary>
    Private Shared Function FactorUnidad(ByVal cur As IPropertyAccessor, ByVal services As ServiceProvider) As Double
        If Length(cur("IDUdMedida")) = 0 OrElse Length(cur("IDUdInterna")) = 0 Then Return 1
        Dim f As Double = ProcessServer.ExecuteTask(Of Articulo.DataFactorDobleUnidad, Double)(AddressOf Articulo.FactorDobleUnidad, _
                              New Articulo.DataFactorDobleUnidad(cur("IDArticulo") & String.Empty, cur("IDUdMedida") & String.Empty, cur("IDUdInterna") & String.Empty), services)
        If f <= 0 Then Return 1
        Return f
    End Function

    <Task()> Public Shared Sub CambioCantidad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularImporte, data, services)
    End Sub

    <Task()> Public Shared Sub CambioImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularImporte, data, services)
    End Sub

    ''' <summary>
    ''' The line's internal quantity (QPrevista times Factor) and amount: quantity times price per
    ''' unit of valuation, less its three discounts, each on what the previous one left; then the A
    ''' and B values of its price and amount at the rates of the programme's currency (context IDMoneda).
    ''' </summary>
    <Task()> Public Shared Sub CalcularImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim cur As IPropertyAccessor = data.Current
        Dim factor As Double = Nz(cur("Factor"), 1)
        cur("QInterna") = Nz(cur("QPrevista"), 0) * factor
        Dim ud As Double = Nz(cur("UdValoracion"), 1)
        If ud = 0 Then ud = 1
        Dim importe As Double = Nz(cur("QPrevista"), 0) * Nz(cur("Precio"), 0) / ud
        importe = importe * (1 - Nz(cur("Dto1"), 0) / 100) * (1 - Nz(cur("Dto2"), 0) / 100) * (1 - Nz(cur("Dto3"), 0) / 100)
        cur("Importe") = importe
        Dim IDMoneda As String = String.Empty
        If Not data.Context Is Nothing AndAlso data.Context.ContainsKey("IDMoneda") Then IDMoneda = data.Context("IDMoneda") & String.Empty
        Dim monedas As MonedaCache = services.GetService(Of MonedaCache)()
        Dim moneda As MonedaInfo = If(Length(IDMoneda) > 0, monedas.GetMoneda(IDMoneda, Date.Today), monedas.MonedaA)
        ProcessServer.ExecuteTask(Of ValoresAyB, IPropertyAccessor)(AddressOf NegocioGeneral.MantenimientoValoresAyB, New ValoresAyB(cur, IDMoneda, moneda.CambioA, moneda.CambioB), services)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
        updateProcess.AddTask(Of DataRow)(AddressOf GuardarModificacion)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDLineaPrograma")) = 0 Then data("IDLineaPrograma") = AdminData.GetAutoNumeric
    End Sub

    ''' <summary>A saved line whose quantity or delivery date changes keeps what it had in its history.</summary>
    <Task()> Public Shared Sub GuardarModificacion(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Modified Then Exit Sub
        Dim qAnterior As Object = data("QPrevista", DataRowVersion.Original)
        Dim fechaAnterior As Object = data("FechaEntrega", DataRowVersion.Original)
        If Not AreDifferents(qAnterior, data("QPrevista")) AndAlso Not AreDifferents(fechaAnterior, data("FechaEntrega")) Then Exit Sub
        Dim hist As New HistProgramaCompra
        Dim dt As DataTable = hist.AddNew()
        Dim dr As DataRow = dt.NewRow()
        dr("IDHistProg") = AdminData.GetAutoNumeric
        dr("IDLineaPrograma") = data("IDLineaPrograma")
        dr("IDPrograma") = data("IDPrograma")
        dr("ModificacionCantidades") = AreDifferents(qAnterior, data("QPrevista"))
        dr("CantidadAntigua") = qAnterior
        dr("CantidadNueva") = data("QPrevista")
        dr("AlteracionFecha") = AreDifferents(fechaAnterior, data("FechaEntrega"))
        dr("FechaEntregaAntigua") = fechaAnterior
        dr("FechaEntregaNueva") = data("FechaEntrega")
        dt.Rows.Add(dr)
        BusinessHelper.UpdateTable(dt)
    End Sub
End Class
