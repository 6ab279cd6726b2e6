Option Compare Text

Partial Public Class ProcesoFacturacionVenta

    ''' <summary>A proposal made of a promotion's due dates (078 PrcFacturacionObras: its lines carry IDLocalVencimiento).</summary>
    Public Shared Function EsPropuestaPromocion(ByVal propuesta As ResultFacturacion) As Boolean
        Return Not propuesta Is Nothing AndAlso Not propuesta.PropuestaLineas Is Nothing AndAlso propuesta.PropuestaLineas.Columns.Contains("IDLocalVencimiento")
    End Function

    ''' <summary>Saves a promotion's due dates (ObraPromoLocalVencimiento) as GrabarVencimientos does.</summary>
    Public Shared Function GrabarPromocion(ByVal propuesta As ResultFacturacion, ByVal tipo As enumTipoFactura, ByVal services As ServiceProvider) As ResultFacturacion
        Return GrabarVencimientos(propuesta, tipo, services, "ObraPromoLocalVencimiento", "IDLocalVencimiento")
    End Function

    ''' <summary>
    ''' Saves each proposed invoice of due dates (a promotion's ObraPromoLocalVencimiento, a project's
    ''' billing milestones ObraTrabajoFacturacion: the entity and the key its proposal lines carry) in its
    ''' own transaction: its header (numbered by its counter, with the date, declaration date and year
    ''' given, its totals and the kind of invoice), its lines (with their project and work, if the
    ''' proposal has them), and the due dates it invoices (Facturado, IDFactura, and IDLineaFactura where
    ''' the entity has it). A due date already invoiced rolls its invoice back with an error in the log;
    ''' the others go on. The log keeps the proposal's and lists the invoices made.
    ''' </summary>
    Public Shared Function GrabarVencimientos(ByVal propuesta As ResultFacturacion, ByVal tipo As enumTipoFactura, ByVal services As ServiceProvider, ByVal entidad As String, ByVal clave As String) As ResultFacturacion
        Dim r As New ResultFacturacion
        r.PropuestaFacturas = propuesta.PropuestaFacturas
        r.PropuestaLineas = propuesta.PropuestaLineas
        r.Log = propuesta.Log
        If propuesta.PropuestaFacturas Is Nothing Then Return r
        For Each drFra As DataRow In propuesta.PropuestaFacturas.Select()
            Try
                AdminData.BeginTx()
                Dim lineas() As DataRow = propuesta.PropuestaLineas.Select("IDFactura = " & drFra("IDFactura"), clave)
                Dim dtCab As DataTable = GrabarFacturaVencimientos(drFra, lineas, tipo, services, entidad, clave)
                AdminData.CommitTx(True)
                For Each drP As DataRow In lineas
                    drP("IDFactura") = dtCab.Rows(0)("IDFactura")
                Next
                drFra("IDFactura") = dtCab.Rows(0)("IDFactura")
                drFra("NFactura") = dtCab.Rows(0)("NFactura")
                r.Log.AddCreatedElement(dtCab.Rows(0)("IDFactura"), dtCab.Rows(0)("NFactura") & String.Empty)
            Catch ex As Exception
                AdminData.RollBackTx(True)
                r.Log.AddError(" Cliente: " & drFra("IDCliente"), ex.Message)
            End Try
        Next
        Return r
    End Function

    Private Shared Function GrabarFacturaVencimientos(ByVal drFra As DataRow, ByVal lineas() As DataRow, ByVal tipo As enumTipoFactura, ByVal services As ServiceProvider, ByVal entidad As String, ByVal clave As String) As DataTable
        Dim dtCab As DataTable = New FacturaVentaCabecera().AddNew()
        Dim drCab As DataRow = dtCab.NewRow
        drCab("IDFactura") = AdminData.GetAutoNumeric
        Dim d As New Contador.DatosDefaultCounterValue(drCab, GetType(FacturaVentaCabecera).Name, "NFactura", IIf(Length(drFra("IDContador")) > 0, drFra("IDContador"), Nothing))
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, d, services)
        If Length(drCab("IDContador")) = 0 Then ApplicationService.GenerateError("No se ha configurado contador predeterminado para la factura de venta.")
        drCab("NFactura") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, drCab("IDContador"), services)
        drCab("FechaFactura") = drFra("FechaFactura")
        drCab("FechaParaDeclaracion") = Nz(drFra("FechaParaDeclaracion"), drFra("FechaFactura"))
        drCab("IDEjercicio") = IIf(Length(drFra("IDEjercicio")) > 0, drFra("IDEjercicio"), EjercicioPredeterminado(drFra("FechaFactura"), NegocioGeneral.ContadorB(drCab("IDContador") & String.Empty, Nothing)))
        For Each campo As String In New String() {"IDCliente", "IDMoneda", "CambioA", "CambioB", "IDFormaPago", "IDCondicionPago", "IDCentroGestion", "BaseImponible", "ImpIva", "ImpTotal"}
            drCab(campo) = drFra(campo)
        Next
        drCab("BaseImponibleA") = Nz(drFra("BaseImponible"), 0) * Nz(drFra("CambioA"), 1)
        If dtCab.Columns.Contains("TipoFactura") Then drCab("TipoFactura") = tipo
        drCab("Estado") = enumfvcEstado.fvcNoContabilizado
        dtCab.Rows.Add(drCab)

        Dim dtLin As DataTable = New FacturaVentaLinea().AddNew()
        Dim oVto As BusinessHelper = BusinessHelper.CreateBusinessObject(entidad)
        Dim dtVtos As DataTable = Nothing
        For Each drP As DataRow In lineas
            Dim drLin As DataRow = dtLin.NewRow
            drLin("IDLineaFactura") = AdminData.GetAutoNumeric
            drLin("IDFactura") = drCab("IDFactura")
            For Each campo As String In New String() {"IDArticulo", "DescArticulo", "Cantidad", "Precio", "Dto1", "Dto2", "Dto3", "UdValoracion", "Importe", "ImporteA", "ImporteB", "IDTipoIva", "ImpIva"}
                drLin(campo) = drP(campo)
            Next
            For Each campo As String In New String() {"IDObra", "IDTrabajo"}
                If drP.Table.Columns.Contains(campo) Then drLin(campo) = drP(campo)
            Next
            dtLin.Rows.Add(drLin)

            Dim dtV As DataTable = oVto.SelOnPrimaryKey(drP(clave))
            Dim drV As DataRow = dtV.Rows(0)
            If Nz(drV("Facturado"), False) Then
                ApplicationService.GenerateError("El vencimiento | ya se ha facturado.", drP(clave))
            End If
            drV("Facturado") = True
            drV("IDFactura") = drCab("IDFactura")
            If drV.Table.Columns.Contains("IDLineaFactura") Then drV("IDLineaFactura") = drLin("IDLineaFactura")
            If dtVtos Is Nothing Then dtVtos = dtV.Clone
            dtVtos.ImportRow(drV)
        Next

        BusinessHelper.UpdateTable(GetType(FacturaVentaCabecera).Name, dtCab)
        BusinessHelper.UpdateTable(GetType(FacturaVentaLinea).Name, dtLin)
        If Not dtVtos Is Nothing Then BusinessHelper.UpdateTable(entidad, dtVtos)
        Return dtCab
    End Function

End Class
