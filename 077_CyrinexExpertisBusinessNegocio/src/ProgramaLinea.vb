''' <summary>
''' The lines of a delivery programme (tbProgramaLinea, keyed by an autonumeric IDLineaPrograma):
''' the article, the quantity expected (QPrevista) on a delivery date, its price from the customer's
''' tariff and its amount, and what was confirmed and served of it. Choosing the article takes its
''' description, unit of valuation, VAT type and the price and discounts the customer pays for it
''' (ProcesoComercial.TarifaComercial, the customer and date coming with the call); a change of
''' quantity, price or discounts works the amount out again. A change of the quantity or delivery
''' date of a saved line is kept in its history (HistPrograma).
''' </summary>
Public Class ProgramaLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbProgramaLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("IDArticulo", AddressOf CambioArticulo)
        rules.Add("QPrevista", AddressOf CambioImporte)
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
        Dim dtArticulo As DataTable = New Articulo().SelOnPrimaryKey(data.Value)
        If dtArticulo.Rows.Count = 0 Then
            ApplicationService.GenerateError("El artículo | no existe.", Quoted(data.Value))
        End If
        data.Current("DescArticulo") = dtArticulo.Rows(0)("DescArticulo")

        Dim IDCliente As String = String.Empty
        Dim fecha As Date = Date.Today
        If Not data.Context Is Nothing Then
            IDCliente = data.Context("IDCliente") & String.Empty
            If Length(data.Context("Fecha")) > 0 Then fecha = CDate(data.Context("Fecha"))
        End If
        Dim tarifa As DataTarifaComercial = ProcessServer.ExecuteTask(Of DataCalculoTarifaComercial, DataTarifaComercial)(AddressOf ProcesoComercial.TarifaComercial, _
                                                  New DataCalculoTarifaComercial(CStr(data.Value), IDCliente, Nz(data.Current("QPrevista"), 0), fecha), services)
        data.Current("Precio") = tarifa.Precio
        data.Current("UdValoracion") = tarifa.UDValoracion
        data.Current("Dto1") = tarifa.Dto1
        data.Current("Dto2") = tarifa.Dto2
        data.Current("Dto3") = tarifa.Dto3
        If Length(tarifa.SeguimientoTarifa) > 0 Then data.Current("SeguimientoTarifa") = tarifa.SeguimientoTarifa
        If Length(IDCliente) > 0 Then
            data.Current("IDTipoIVA") = ProcessServer.ExecuteTask(Of ProcesoComercial.DataIvaArticuloCliente, String)(AddressOf ProcesoComercial.GetIva, _
                                                  New ProcesoComercial.DataIvaArticuloCliente(IDCliente, CStr(data.Value)), services)
        Else
            data.Current("IDTipoIVA") = dtArticulo.Rows(0)("IDTipoIva")
        End If
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf CalcularImporte, data.Current, services)
    End Sub

    <Task()> Public Shared Sub CambioImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf CalcularImporte, data.Current, services)
    End Sub

    ''' <summary>The line's amount: quantity times price per unit of valuation, less its three discounts.</summary>
    <Task()> Public Shared Sub CalcularImporte(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider)
        Dim ud As Double = Nz(data("UdValoracion"), 1)
        If ud = 0 Then ud = 1
        Dim importe As Double = Nz(data("QPrevista"), 0) * Nz(data("Precio"), 0) / ud
        importe = importe * (1 - Nz(data("Dto1"), 0) / 100) * (1 - Nz(data("Dto2"), 0) / 100) * (1 - Nz(data("Dto3"), 0) / 100)
        data("Importe") = importe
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
        Dim hist As New HistPrograma
        Dim dt As DataTable = hist.AddNew()
        Dim dr As DataRow = dt.NewRow()
        dr("IDHistPrograma") = AdminData.GetAutoNumeric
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
