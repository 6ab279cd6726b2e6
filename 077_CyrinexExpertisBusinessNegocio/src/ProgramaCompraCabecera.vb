''' <summary>
''' The purchase programmes of a supplier (tbProgramaCompraCabecera: IDPrograma, the supplier, its
''' management centre, warehouse, payment and shipping conditions, currency, the operator, the
''' order address (IDDireccionPedido), whether it is active and the open purchase order it is called
''' off against, IDPedido), kept by 194's MntoProgramaCompra with their lines (ProgramaCompraLinea).
''' A new programme is numbered by the entity's default counter (IDContador), or by the next
''' autonumeric value when it has none; it is dated today and active. Choosing the supplier takes
''' its conditions and currency.
''' </summary>
Public Class ProgramaCompraCabecera
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbProgramaCompraCabecera"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim datos As New Contador.DatosDefaultCounterValue
        datos.row = data
        datos.EntityName = GetType(ProgramaCompraCabecera).Name
        datos.FieldName = "IDPrograma"
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, datos, services)
        data("FechaPrograma") = Date.Today
        data("Activo") = True
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("IDProveedor", AddressOf CambioProveedor)
        Return rules
    End Function

    ''' <summary>The supplier's payment and shipping conditions and currency, where it has them.</summary>
    <Task()> Public Shared Sub CambioProveedor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) = 0 Then Exit Sub
        Dim dt As DataTable = New Proveedor().SelOnPrimaryKey(data.Value)
        If dt.Rows.Count = 0 Then ApplicationService.GenerateError("El proveedor | no existe.", Quoted(data.Value))
        For Each campo As String In New String() {"IDCondicionPago", "IDFormaPago", "IDMoneda", "IDFormaEnvio", "IDCondicionEnvio"}
            If dt.Columns.Contains(campo) AndAlso Length(dt.Rows(0)(campo)) > 0 AndAlso data.Current.ContainsKey(campo) Then data.Current(campo) = dt.Rows(0)(campo)
        Next
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf ValidarProveedor)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub ValidarProveedor(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Deleted Then Exit Sub
        If Length(data("IDProveedor")) = 0 Then ApplicationService.GenerateError("El Proveedor es un dato obligatorio.")
    End Sub

    ''' <summary>A new programme takes its number from its counter, or the next autonumeric value.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Added Then Exit Sub
        If Length(data("IDContador")) > 0 Then
            data("IDPrograma") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
        ElseIf Length(data("IDPrograma")) = 0 Then
            data("IDPrograma") = CStr(AdminData.GetAutoNumeric)
        End If
    End Sub

    ''' <summary>The planning's proposals to programme (048): the rows (supplier, article, quantity, unit, price, discounts, VAT type, delivery date, warehouse, project), who asks, from which centre, the programmes' counter and whether the rows of a supplier share one programme.</summary>
    <Serializable()> Public Class DatosProgCompra
        Public Data As DataTable
        Public IDOperario As String
        Public IDCentroGestion As String
        Public IDContador As String
        Public AgruparProveedor As Boolean
    End Class

    ''' <summary>
    ''' Purchase programmes from the purchase planning's proposals: one programme per supplier (or
    ''' per row when they are not grouped), active, dated today, of the centre and operator given,
    ''' in the supplier's currency and conditions, numbered by the counter given (else by the next
    ''' autonumeric value); a line per row with its article, quantity expected (Cantidad) on its
    ''' delivery date, unit, factor, price, discounts, VAT type, warehouse and project. All are saved
    ''' together. Returns the programmes' headers.
    ''' </summary>
    <Task()> Public Shared Function CrearProgramaCompra(ByVal data As DatosProgCompra, ByVal services As ServiceProvider) As DataTable
        Dim dtCab As DataTable = New ProgramaCompraCabecera().AddNew()
        If data.Data Is Nothing OrElse data.Data.Rows.Count = 0 Then Return dtCab
        Dim dtLin As DataTable = New ProgramaCompraLinea().AddNew()
        Dim programas As New Dictionary(Of String, DataRow)
        Dim orden As New Dictionary(Of DataRow, Integer)
        For Each dr As DataRow In data.Data.Select(Nothing, "IDProveedor")
            Dim IDProveedor As String = dr("IDProveedor") & String.Empty
            If Length(IDProveedor) = 0 Then ApplicationService.GenerateError("Hay pedidos para los que no se ha seleccionado un proveedor.")
            Dim cab As DataRow = Nothing
            If Not data.AgruparProveedor OrElse Not programas.TryGetValue(IDProveedor, cab) Then
                cab = dtCab.NewRow()
                If Length(data.IDContador) > 0 Then
                    cab("IDContador") = data.IDContador
                    cab("IDPrograma") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data.IDContador, services)
                Else
                    cab("IDPrograma") = CStr(AdminData.GetAutoNumeric)
                End If
                cab("FechaPrograma") = Date.Today
                cab("IDProveedor") = IDProveedor
                cab("Activo") = True
                If Length(data.IDCentroGestion) > 0 Then cab("IDCentroGestion") = data.IDCentroGestion
                If Length(data.IDOperario) > 0 Then cab("IDOperario") = data.IDOperario
                If dr.Table.Columns.Contains("IDAlmacen") AndAlso Length(dr("IDAlmacen")) > 0 Then cab("IDAlmacen") = dr("IDAlmacen")
                Dim dtProv As DataTable = New Proveedor().SelOnPrimaryKey(IDProveedor)
                If dtProv.Rows.Count = 0 Then ApplicationService.GenerateError("El proveedor | no existe.", Quoted(IDProveedor))
                For Each campo As String In New String() {"IDCondicionPago", "IDFormaPago", "IDMoneda", "IDFormaEnvio", "IDCondicionEnvio"}
                    If dtProv.Columns.Contains(campo) AndAlso Length(dtProv.Rows(0)(campo)) > 0 Then cab(campo) = dtProv.Rows(0)(campo)
                Next
                dtCab.Rows.Add(cab)
                programas(IDProveedor) = cab
                orden(cab) = 0
            End If
            orden(cab) += 1
            Dim lin As DataRow = dtLin.NewRow()
            lin("IDLineaPrograma") = AdminData.GetAutoNumeric
            lin("IDPrograma") = cab("IDPrograma")
            lin("IDOrdenLinea") = orden(cab)
            lin("TipoLineaCompra") = CInt(enumaclTipoLineaAlbaran.aclNormal)
            lin("IDArticulo") = dr("IDArticulo")
            lin("DescArticulo") = dr("DescArticulo")
            If dr.Table.Columns.Contains("RefProveedor") Then lin("RefProveedor") = dr("RefProveedor")
            If dr.Table.Columns.Contains("IDAlmacen") Then lin("IDAlmacen") = dr("IDAlmacen")
            lin("IDUdMedida") = If(dr.Table.Columns.Contains("IDUDMedida") AndAlso Length(dr("IDUDMedida")) > 0, dr("IDUDMedida"), dr("IDUdCompra"))
            lin("IDUdInterna") = dr("IDUdInterna")
            lin("Factor") = Nz(dr("Factor"), 1)
            lin("QPrevista") = Nz(dr("Cantidad"), 0)
            lin("QInterna") = Nz(dr("QInterna"), 0)
            lin("QConfirmada") = 0
            lin("QServida") = 0
            lin("Confirmada") = CInt(enumplEstadoLinea.plNoConfirmada)
            lin("FechaEntrega") = dr("FechaEntrega")
            lin("Precio") = Nz(dr("Precio"), 0)
            For Each campo As String In New String() {"Dto1", "Dto2", "Dto3"}
                lin(campo) = If(dr.Table.Columns.Contains(campo), Nz(dr(campo), 0), 0)
            Next
            lin("UdValoracion") = If(dr.Table.Columns.Contains("UDValoracion") AndAlso Nz(dr("UDValoracion"), 0) > 0, dr("UDValoracion"), 1)
            If dr.Table.Columns.Contains("IDTipoIva") Then lin("IDTipoIva") = dr("IDTipoIva")
            If dr.Table.Columns.Contains("IDObra") AndAlso Length(dr("IDObra")) > 0 Then lin("IDObra") = dr("IDObra")
            If dr.Table.Columns.Contains("IDTrabajo") AndAlso Length(dr("IDTrabajo")) > 0 Then lin("IDTrabajo") = dr("IDTrabajo")
            If Length(data.IDOperario) > 0 Then lin("IDOperario") = data.IDOperario
            lin("Importe") = ProcesoPedidoCompra.ImporteLinea(lin("QPrevista"), lin("Precio"), lin("UdValoracion"), lin("Dto1"), lin("Dto2"), lin("Dto3"))
            dtLin.Rows.Add(lin)
        Next
        AdminData.BeginTx()
        Try
            BusinessHelper.UpdateTable(GetType(ProgramaCompraCabecera).Name, dtCab)
            BusinessHelper.UpdateTable(GetType(ProgramaCompraLinea).Name, dtLin)
            AdminData.CommitTx(True)
        Catch
            AdminData.RollBackTx(True)
            Throw
        End Try
        Return dtCab
    End Function

End Class
