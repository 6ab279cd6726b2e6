''' <summary>
''' What 016's customer screens ask of a customer: a new one (MntoClientes) takes the number of the
''' customers' default counter and the company's defaults (country, currency, shipping, VAT type),
''' and is dated today; on saving, a customer numbered by a counter takes the counter's next free
''' number. A customer with sales documents cannot be deleted; its addresses, banks, observations,
''' articles, rates, holidays and contacts go with it. The electronic invoice permission of several
''' customers is changed at once (CIActFactElecClientes), and the group's databases are listed for
''' the group company of a customer.
''' </summary>
Partial Public Class Cliente

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim datos As New Contador.DatosDefaultCounterValue
        datos.row = data
        datos.EntityName = GetType(Cliente).Name
        datos.FieldName = "IDCliente"
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, datos, services)

        Dim p As New Parametro
        Poner(data, "FechaAlta", Date.Today)
        Poner(data, "IDPais", p.Pais())
        Poner(data, "IDMoneda", p.MonedaPred())
        Poner(data, "IDFormaEnvio", p.FormaEnvio())
        Poner(data, "IDCondicionEnvio", p.CondicionEnvio())
        Poner(data, "IDTipoIva", p.TipoIva())
        Poner(data, "FacturaElectronica", CInt(enumPermisoFactElec.PermisoNinguno))
        Poner(data, "NumeroCopias", 1)
        Poner(data, "NumeroCopiasAlbaranes", 1)
    End Sub

    ''' <summary>Writes a default into a column the row has, when the value is not empty.</summary>
    Private Shared Sub Poner(ByVal data As DataRow, ByVal columna As String, ByVal valor As Object)
        If data.Table.Columns.Contains(columna) AndAlso Length(valor) > 0 Then data(columna) = valor
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>
    ''' A new customer with a counter (IDContador) takes the counter's next number not used by
    ''' another customer; the number shown while it was being entered was only a preview.
    ''' </summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Added Then Exit Sub
        If Not data.Table.Columns.Contains("IDContador") OrElse Length(data("IDContador")) = 0 Then Exit Sub
        Dim datos As New Contador.DatosCounterValue
        datos.IDCounter = CStr(data("IDContador"))
        datos.TargetClass = New Cliente
        datos.TargetField = "IDCliente"
        data("IDCliente") = ProcessServer.ExecuteTask(Of Contador.DatosCounterValue, String)(AddressOf Contador.CounterValue, datos, services)
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarClienteSinDocumentos)
        deleteProcess.AddTask(Of DataRow)(AddressOf BorrarDatosDelCliente)
    End Sub

    ''' <summary>A customer with sales orders, delivery notes or invoices cannot be deleted.</summary>
    <Task()> Public Shared Sub ValidarClienteSinDocumentos(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim id As Object = data("IDCliente", DataRowVersion.Original)
        For Each tabla As String In New String() {"tbPedidoVentaCabecera", "tbAlbaranVentaCabecera", "tbFacturaVentaCabecera"}
            Dim dt As DataTable = New DataEngine().Filter(tabla, New StringFilterItem("IDCliente", id), "IDCliente")
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Cliente | tiene documentos de venta y no se puede borrar.", Quoted(id))
            End If
        Next
    End Sub

    ''' <summary>The data kept for the customer alone goes with it.</summary>
    <Task()> Public Shared Sub BorrarDatosDelCliente(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim id As Object = data("IDCliente", DataRowVersion.Original)
        For Each detalle As BusinessHelper In New BusinessHelper() {New ClienteDireccion, New ClienteBanco, New ClienteObservacion, _
                New ArticuloCliente, New ArticuloClienteLinea, New ClienteTarifa, New ClienteDescuentoFamilia, New ClienteRepresentante, _
                New ClientePromocion, New ClienteVacaciones, New ClientePersonaContacto}
            Dim dt As DataTable = detalle.Filter(New StringFilterItem("IDCliente", id))
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then detalle.Delete(dt)
        Next
    End Sub

#Region "Permisos de factura electrónica"

    ''' <summary>The customers (rows with IDCliente) and the permission they are given.</summary>
    <Serializable()> Public Class StCambioPermisos
        Public Clientes As DataTable
        Public Permiso As enumPermisoFactElec

        Public Sub New()
        End Sub

        Public Sub New(ByVal Clientes As DataTable, ByVal Permiso As enumPermisoFactElec)
            Me.Clientes = Clientes
            Me.Permiso = Permiso
        End Sub
    End Class

    ''' <summary>Gives each customer of the list the electronic invoice permission (FacturaElectronica).</summary>
    <Task()> Public Shared Sub CambiarPermisos(ByVal data As StCambioPermisos, ByVal services As ServiceProvider)
        If data Is Nothing OrElse data.Clientes Is Nothing OrElse data.Clientes.Rows.Count = 0 Then Exit Sub
        Dim ids As New List(Of Object)
        For Each dr As DataRow In data.Clientes.Rows
            If dr.RowState <> DataRowState.Deleted AndAlso Length(dr("IDCliente")) > 0 Then ids.Add(dr("IDCliente"))
        Next
        If ids.Count = 0 Then Exit Sub
        Dim clientes As New Cliente
        Dim dt As DataTable = clientes.Filter(New InListFilterItem("IDCliente", ids.ToArray(), FilterType.String))
        For Each dr As DataRow In dt.Rows
            dr("FacturaElectronica") = CInt(data.Permiso)
        Next
        clientes.Update(dt)
    End Sub

#End Region

    ''' <summary>
    ''' The databases of the installation (xDataBase of the system database: IDBaseDatos, BaseDatos,
    ''' DescBaseDatos), by name: the companies of the group a customer may be.
    ''' </summary>
    <Task()> Public Shared Function ObtenerXDataBase(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Return AdminData.GetData("xDataBase", CType(Nothing, IFilter), "IDBasedatos AS IDBaseDatos, BaseDatos, DescBaseDatos", "BaseDatos", False, True)
    End Function

End Class
