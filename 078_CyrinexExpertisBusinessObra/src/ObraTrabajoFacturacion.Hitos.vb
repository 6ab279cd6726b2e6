Partial Public Class ObraTrabajoFacturacion

    ''' <summary>
    ''' The billing milestones (due entries of tbObraTrabajoFacturacion) of a job or of one of its
    ''' lines from its billing schedules (dtCadencia: tbObraTrabajoTipoFacturacion rows). Each
    ''' schedule gives NumEfectos entries of its amount (ImporteA, or data.ImporteEfecto when given),
    ''' the first on its FechaInicio and the next ones every Cadencia days, weeks, months or years
    ''' (TipoCadencia, GenerarVencimientos.GenerarFechaVencimiento). Before that, when asked
    ''' (DeleteVencimientos), the schedule's entries not yet billed are removed, so a schedule
    ''' generated again replaces them. The entries take the project's payment terms, currency and
    ''' VAT (the client's where the project has none), the client's default bank, the schedule's or
    ''' the line's article (else the projects' billing article) and the line they bill
    ''' (ClaseVencimiento, IDLinea). They are left in data.dtVtos, unsaved; the schedules that are
    ''' new or changed are left in data.dtNewCadencia.
    ''' </summary>
    <Task()> Public Shared Sub AddHitosFacturacion(ByVal data As DatosGenerarHitos, ByVal services As ServiceProvider)
        If data.dtCadencia Is Nothing OrElse data.dtCadencia.Rows.Count = 0 Then Exit Sub

        Dim bp As New ObraTrabajoFacturacion
        Dim dtVtos As DataTable = bp.AddNew
        Dim parObra As ParametroObra = services.GetService(Of ParametroObra)()
        Dim objObra As ObraCabeceraInfo = services.GetService(Of EntityInfoCache(Of ObraCabeceraInfo))().GetEntity(data.IDObra)
        Dim objCliente As ClienteInfo = Nothing
        Dim IdClienteBanco As Integer = 0
        If Length(objObra.IDCliente) > 0 Then
            objCliente = services.GetService(Of EntityInfoCache(Of ClienteInfo))().GetEntity(objObra.IDCliente)
            IdClienteBanco = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf ClienteBanco.GetBancoPredeterminado, objObra.IDCliente, services)
        End If
        Dim IDTipoIva As String = objObra.IDTipoIva
        If Length(IDTipoIva) = 0 AndAlso Not objCliente Is Nothing Then IDTipoIva = objCliente.TipoIVA
        Dim FactorIva As Double = 0
        If Length(IDTipoIva) > 0 Then FactorIva = ProcessServer.ExecuteTask(Of String, Double)(AddressOf TipoIva.GetFactorIva, IDTipoIva, services) / 100
        Dim NDecimales As Integer = services.GetService(Of MonedaCache)().MonedaA.NDecimalesImporte

        For Each drCad As DataRow In data.dtCadencia.Rows
            If drCad.RowState = DataRowState.Deleted Then Continue For
            Dim IDTipoVencimiento As Integer = Nz(drCad("IDTipoVencimiento"), 0)
            If IDTipoVencimiento = 0 Then
                IDTipoVencimiento = AdminData.GetAutoNumeric
                drCad("IDTipoVencimiento") = IDTipoVencimiento
            End If

            If data.DeleteVencimientos Then
                Dim datosDelete As New DatosDeleteVtos(data.IDObra, data.IDTrabajo, data.IDLinea, data.ClaseVencimiento, IDTipoVencimiento)
                ProcessServer.ExecuteTask(Of DatosDeleteVtos)(AddressOf DeleteVencimientos, datosDelete, services)
            End If

            Dim NumEfectos As Integer = Nz(drCad("NumEfectos"), 1)
            If NumEfectos < 1 Then NumEfectos = 1
            Dim Importe As Double = IIf(data.ImporteEfecto.HasValue, data.ImporteEfecto.GetValueOrDefault, Nz(drCad("ImporteA"), 0))
            Dim fecha As GenerarVencimientos.dataCalculoFechaVto = Nothing
            If Length(drCad("FechaInicio")) > 0 Then
                fecha = New GenerarVencimientos.dataCalculoFechaVto(CDate(drCad("FechaInicio")))
                fecha.TipoCadencia = Nz(drCad("TipoCadencia"), BusinessEnum.enumoptvCadencia.cad_Meses)
                fecha.Cadencia = Nz(drCad("Cadencia"), 1)
            End If

            For index As Integer = 0 To NumEfectos - 1
                Dim rowNew As DataRow = dtVtos.NewRow
                rowNew("IDVencimiento") = AdminData.GetAutoNumeric
                rowNew("IDObra") = data.IDObra
                If data.IDTrabajo > 0 Then rowNew("IDTrabajo") = data.IDTrabajo
                rowNew("IDTipoVencimiento") = IDTipoVencimiento
                If Not fecha Is Nothing Then
                    fecha.NumeroVto = index
                    rowNew("FechaVencimiento") = ProcessServer.ExecuteTask(Of GenerarVencimientos.dataCalculoFechaVto, Date)(AddressOf GenerarVencimientos.GenerarFechaVencimiento, fecha, services)
                End If
                Dim desc As String = drCad("DescVencimiento") & String.Empty
                If Length(desc) = 0 Then desc = data.DescLinea
                If NumEfectos > 1 Then desc = desc & " (" & (index + 1) & "/" & NumEfectos & ")"
                rowNew("DescVencimiento") = desc

                If drCad.Table.Columns.Contains("IDArticulo") AndAlso Length(drCad("IDArticulo")) > 0 Then
                    rowNew("IDArticulo") = drCad("IDArticulo")
                ElseIf Length(data.IDArticulo) > 0 Then
                    rowNew("IDArticulo") = data.IDArticulo
                Else
                    rowNew("IDArticulo") = parObra.ArticuloFacturacionProyectos
                End If

                Select Case data.ClaseVencimiento
                    Case BusinessEnum.enumottfClaseVencimiento.ottfMaterial
                        rowNew("IDLineaMaterial") = data.IDLinea
                    Case BusinessEnum.enumottfClaseVencimiento.ottfMod
                        rowNew("IDLineaMOD") = data.IDLinea
                    Case BusinessEnum.enumottfClaseVencimiento.ottfCentro
                        rowNew("IDLineaCentro") = data.IDLinea
                    Case BusinessEnum.enumottfClaseVencimiento.ottfGasto
                        rowNew("IDLineaGasto") = data.IDLinea
                    Case BusinessEnum.enumottfClaseVencimiento.ottfVarios
                        rowNew("IDLineaVarios") = data.IDLinea
                End Select

                rowNew("IDFormaPago") = objObra.IDFormaPago
                rowNew("IDCondicionPago") = objObra.IDCondicionPago
                rowNew("IDDiaPago") = objObra.IDDiaPago
                If Not objCliente Is Nothing Then
                    If Length(rowNew("IDFormaPago")) = 0 Then rowNew("IDFormaPago") = objCliente.FormaPago
                    If Length(rowNew("IDCondicionPago")) = 0 Then rowNew("IDCondicionPago") = objCliente.CondicionPago
                    If Length(rowNew("IDDiaPago")) = 0 Then rowNew("IDDiaPago") = objCliente.DiaPago
                End If
                rowNew("IDMoneda") = objObra.IDMoneda
                rowNew("CambioA") = objObra.CambioA
                rowNew("CambioB") = objObra.CambioB
                rowNew("SeguroCambio") = objObra.SeguroCambio
                If Length(IDTipoIva) > 0 Then rowNew("IDTipoIva") = IDTipoIva
                If IdClienteBanco > 0 Then rowNew("IdClienteBanco") = IdClienteBanco

                rowNew("QInterna") = 1
                rowNew("PrecioVtoA") = Importe
                rowNew("ImpVencimientoA") = xRound(Importe, NDecimales)
                rowNew("ImpIvaA") = xRound(rowNew("ImpVencimientoA") * FactorIva, NDecimales)
                rowNew("ImpTotalA") = rowNew("ImpVencimientoA") + rowNew("ImpIvaA")
                rowNew("TipoFactura") = BusinessEnum.enumotfTipoFactura.otfVencimientos
                rowNew("Facturado") = False
                dtVtos.Rows.Add(rowNew)
            Next
        Next

        If dtVtos.Rows.Count > 0 Then data.dtVtos = dtVtos
        data.dtNewCadencia = data.dtCadencia.GetChanges(DataRowState.Added Or DataRowState.Modified)
    End Sub

End Class
