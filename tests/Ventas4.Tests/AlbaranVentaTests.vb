' 002 AlbaranVenta: the sales delivery note screen (MALB, Ventas > Albaranes) and its queries, opened
' from their menu items in the Shell over the seeded notes AV-V002-1/2 of customer V002CLI (the second
' delivered through distributor V002DIS) and order PV-V002-1 (db/app/seed/50_002_AlbaranVenta.sql);
' then the rules the notes' jobs rest on.
<TestFixture()> Public Class AlbaranVentaTests

    Private Const IDAlbaran As Integer = 990021

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    Private Shared Function Lineas(ByVal form As Form) As Grid
        Return Pantallas.Campo(Of Grid)(form, "GridLineaAlbaran")
    End Function

    Private Shared Function StockFisico() As Double
        Return CDbl(Nz(New ArticuloAlmacen().SelOnPrimaryKey("V002-ART", "V002ALM").Rows(0)("StockFisico"), 0))
    End Function

    <Test()> Public Sub MntoAlbaranVentaMuestraElAlbaranConSusLineasYGuardaSuReferencia()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MALB"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDAlbaran}))
        Assert.AreEqual("AV-V002-1", CStr(form.CurrentRow("NAlbaran")))
        CollectionAssert.AreEquivalent({"990023"}, Pantallas.Columna(Lineas(form), "IDLineaAlbaran"))

        form.CurrentRow("SuAlbaran") = "SU-V002"
        Pantallas.SinMensajes(Sub() form.UpdateData())

        Assert.AreEqual("SU-V002", New AlbaranVentaCabecera().SelOnPrimaryKey(IDAlbaran).Rows(0)("SuAlbaran"))
    End Sub

    ' The shipping detail picked on the note (its way of shipping PRO's driver) stays in its boxes when the detail list is cleared.
    <Test()> Public Sub AlVaciarElDetalleDeEnvioElAlbaranConservaSuConductor()
        Sql("UPDATE tbAlbaranVentaCabecera SET IDFormaEnvio = 'PRO' WHERE IDAlbaran = " & IDAlbaran)
        Try
            Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MALB"), SimpleMnto)
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDAlbaran}))
            Dim detalles As Cyrinex.Expertis.Engine.UI.ComboBox = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cmbDetalles")
            detalles.SelectedIndex = 0
            detalles.Value = Nothing
            Assert.AreEqual("Conductor de la casa", Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtConductor").Text)
        Finally
            Sql("UPDATE tbAlbaranVentaCabecera SET IDFormaEnvio = NULL WHERE IDAlbaran = " & IDAlbaran)
        End Try
    End Sub

    <Test()> Public Sub UnAlbaranNuevoTomaSuNumeroDelContadorYSuLineaSuImporteYSaleDelStock()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MALB"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.GetType().GetMethod("AddNewRecord", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing))
        Dim id As Integer = CInt(form.CurrentRow("IDAlbaran"))
        form.CurrentRow("IDCliente") = "V002CLI"
        Dim dtLin As DataTable = DirectCast(Lineas(form).DataSource, DataTable)
        Dim lin As DataRow = dtLin.NewRow()
        lin("IDAlbaran") = id
        lin("IDArticulo") = "V002-ART"
        lin("DescArticulo") = "Tornillo hexagonal"
        lin("IDAlmacen") = "V002ALM"
        lin("IDUdMedida") = "V002U"
        lin("QServida") = 4
        lin("Precio") = 2.5
        lin("Dto1") = 10
        dtLin.Rows.Add(lin)
        Pantallas.SinMensajes(Sub() form.UpdateData())

        Dim cab As DataTable = New AlbaranVentaCabecera().SelOnPrimaryKey(id)
        StringAssert.StartsWith("AV", CStr(cab.Rows(0)("NAlbaran")), "the number of the default counter AV002")
        Dim guardadas As DataTable = New AlbaranVentaLinea().Filter(New NumberFilterItem("IDAlbaran", id))
        Assert.AreEqual(9, CDbl(guardadas.Rows(0)("Importe")), 0.0001, "4 x 2.5 less 10 %")
        Assert.AreEqual(4, CDbl(guardadas.Rows(0)("QInterna")), 0.0001)

        ' Its stock movement: the note's line goes out of its warehouse.
        Dim antes As Double = StockFisico()
        ExpertisApp.ExecuteTask(Of Integer, StockUpdateData())(AddressOf AlbaranVentaCabecera.ActualizarStockAlbaran, id)
        Assert.AreEqual(antes - 4, StockFisico(), 0.0001)
        Assert.AreEqual(CInt(enumavlEstadoStock.avlActualizado), CInt(New AlbaranVentaLinea().Filter(New NumberFilterItem("IDAlbaran", id)).Rows(0)("EstadoStock")))
    End Sub

    <Test()> Public Sub UnAlbaranSinClienteNoSeGuarda()
        Dim cab As New AlbaranVentaCabecera
        Dim dt As DataTable = cab.AddNew()
        Dim dr As DataRow = dt.NewRow
        dt.Rows.Add(dr)
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() cab.Update(dt))
        StringAssert.Contains("Cliente", ex.Message)
    End Sub

    <Test()> Public Sub ElPedidoSeAlbaranaEnUnAlbaranYSusLineasSalenDelStock()
        ' A note of the order's customer, then the order's line delivered into it (the order's run).
        Dim cab As New AlbaranVentaCabecera
        Dim dt As DataTable = cab.AddNewForm()
        dt.Rows(0)("IDCliente") = "V002CLI"
        cab.Update(dt)
        Dim id As Integer = CInt(dt.Rows(0)("IDAlbaran"))
        Dim info As New CrearAlbaranVentaInfo With {.IDPedido = 990025, .IDLinea = 990026, .IDCliente = "V002CLI", .Cantidad = 8}
        Dim antes As Double = StockFisico()
        Dim log As AlbaranLogProcess = CType(New DataEngine().RunProcess(GetType(PrcAlbaranPedidoEnAlbaranExistente), New DataPedidoAlbaranar(id, New CrearAlbaranVentaInfo() {info})), AlbaranLogProcess)

        Dim lineas As DataTable = New AlbaranVentaLinea().Filter(New NumberFilterItem("IDAlbaran", id))
        Assert.AreEqual(1, lineas.Rows.Count)
        Assert.AreEqual(990026, CInt(lineas.Rows(0)("IDLineaPedido")))
        Assert.AreEqual(8, CDbl(lineas.Rows(0)("QServida")), 0.0001)
        Assert.AreEqual(16, CDbl(New AlbaranVentaCabecera().SelOnPrimaryKey(id).Rows(0)("BaseImponible")), 0.0001)
        ExpertisApp.ExecuteTask(Of Integer, StockUpdateData())(AddressOf AlbaranVentaCabecera.ActualizarStockAlbaran, id)
        Assert.AreEqual(antes - 8, StockFisico(), 0.0001)
    End Sub

    <Test()> Public Sub GastosDistribucionMuestraLaEntregaYGeneraSuAbonoAlDistribuidor()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("CIGASTDIST"), CIMnto)
        Pantallas.SinMensajes(Sub() form.Execute())
        Pantallas.Marcar(form, "IDAlbaranEntrega", "990022")
        Pantallas.Accion(form, "Generar Albarán Abono", Function(f As Form, texto As String) DialogResult.OK)

        Dim entrega As DataRow = New AlbaranVentaCabecera().SelOnPrimaryKey(990022).Rows(0)
        Assert.IsFalse(entrega.IsNull("IDAlbaranAbono"))
        Dim abono As DataRow = New AlbaranVentaCabecera().SelOnPrimaryKey(entrega("IDAlbaranAbono")).Rows(0)
        Assert.AreEqual("V002DIS", abono("IDCliente"))
        Dim lin As DataRow = New AlbaranVentaLinea().Filter(New NumberFilterItem("IDAlbaran", abono("IDAlbaran"))).Rows(0)
        Assert.AreEqual(-15, CDbl(lin("QServida")), 0.0001)
        Assert.AreEqual(-36.3, CDbl(abono("ImpTotal")), 0.0001)
    End Sub

    ' With "abono pendiente" No, the distribution expenses list the credited deliveries (AV-V002-3) alone,
    ' and not a pending one (AV-V002-5, added here and removed after).
    <Test()> Public Sub GastosDistribucionSinAbonoPendienteMuestraSoloLasEntregasAbonadas()
        Sql("INSERT INTO tbAlbaranVentaCabecera (IDAlbaran, NAlbaran, IDContador, FechaAlbaran, IDCliente, IDMoneda, CambioA, CambioB, Estado, IDClienteDistribuidor, BaseImponible, ImpIVA, ImpTotal) " &
            "VALUES (20699, 'AV-V002-5', 'AV002', '2026-06-19', 'V002CLI', 'EUR', 1, 1, 0, 'V002DIS', 20, 4.2, 24.2)")
        Try
            Dim form As CIMnto = DirectCast(Pantallas.Abrir("CIGASTDIST"), CIMnto)
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbAbonoPdte").Value = enumBoolean.No
            Pantallas.SinMensajes(Sub() form.Execute())
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, "IDAlbaranEntrega"), "20691")
            CollectionAssert.DoesNotContain(Pantallas.Columna(form.Grid, "IDAlbaranEntrega"), "20699")
        Finally
            Sql("DELETE FROM tbAlbaranVentaCabecera WHERE IDAlbaran = 20699")
        End Try
    End Sub

    <Test()> Public Sub UnAlbaranSinDistribuidorNoSeAbona()
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Call New DataEngine().RunProcess(GetType(PrcAlbaranarEntregasDistrib), New DataPrcCrearAlbaranVentaAbono(CObj(IDAlbaran))))
        StringAssert.Contains("distribuidor", ex.Message)
    End Sub

    <Test()> Public Sub GastosPendientesMuestraLosAlbaranesSinFacturasDeGastos()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("CIGASTPEND"), CIMnto)
        Pantallas.SinMensajes(Sub() form.Execute())
        CollectionAssert.Contains(Pantallas.Columna(form.Grid, "IDAlbaran"), CStr(IDAlbaran))
    End Sub

    <Test()> Public Sub SeguimientoArticulosVentaMuestraLasLineasVendidas()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("CISEGARTV"), CIMnto)
        Pantallas.SinMensajes(Sub() form.Execute())
        CollectionAssert.Contains(Pantallas.Columna(form.Grid, "IDLineaAlbaran"), "990023")
    End Sub

    ' "Ver Cliente" opens the customers (MCLIENTE) on the line's customer, a text key.
    <Test()> Public Sub SeguimientoArticulosVentaAbreElClienteDeLaLinea()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("CISEGARTV"), CIMnto)
        Pantallas.SinMensajes(Sub() form.Execute())
        form.Grid.Row = Pantallas.Fila(form.Grid, "IDLineaAlbaran", "990023")
        Pantallas.SinMensajes(Sub() Pantallas.AccionDeRejilla(form.Grid, "Ver Cliente").Invoke())
        Dim cliente As SimpleMnto = Pantallas.Abierto(Of SimpleMnto)("MCLIENTE")
        Assert.AreEqual("V002CLI", CStr(cliente.CurrentRow("IDCliente")))
    End Sub

    <Test()> Public Sub NotaTransportistaMuestraLosAlbaranes()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("NOTATRANSP"), CIMnto)
        ' The notes of any company, whatever the company of their carrier's note or DAA.
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbEmpresaNota").Value = Nothing
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbEmpresaDAA").Value = Nothing
        Pantallas.SinMensajes(Sub() form.Execute())
                CollectionAssert.Contains(Pantallas.Columna(form.Grid, "IDAlbaran"), CStr(IDAlbaran))
    End Sub

    Private Shared Sub Sql(ByVal texto As String)
        Using TestSession.EnterCall()
            AdminData.Execute(texto, ExecuteCommand.ExecuteNonQuery, False)
        End Using
    End Sub

    ' The carriers' notes' "Abrir Transportista" opens the ways of shipping (MFE) on the note's own.
    <Test()> Public Sub NotaTransportistaAbreLaFormaDeEnvioDelAlbaran()
        Sql("UPDATE tbAlbaranVentaCabecera SET IDFormaEnvio = 'PRO' WHERE IDAlbaran = 990021")
        Try
            Dim form As CIMnto = DirectCast(Pantallas.Abrir("NOTATRANSP"), CIMnto)
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbEmpresaNota").Value = Nothing
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbEmpresaDAA").Value = Nothing
            Pantallas.SinMensajes(Sub() form.Execute())
            form.Grid.Row = Pantallas.Fila(form.Grid, "IDAlbaran", CStr(IDAlbaran))
            Dim abrir As Cyrinex.Expertis.Engine.UI.Action = form.Grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(a) a.ActionName = "Abrir Transportista")
            Pantallas.SinMensajes(Sub() abrir.ActionSub.Invoke())
            Dim formas As GridMnto = Pantallas.Abierto(Of GridMnto)("MFE")
            CollectionAssert.Contains(Pantallas.Columna(formas.Grid, "IDFormaEnvio"), "PRO")
        Finally
            Sql("UPDATE tbAlbaranVentaCabecera SET IDFormaEnvio = NULL WHERE IDAlbaran = 990021")
        End Try
    End Sub

    ' The delivery note's XML send (029 clsEnviarAlbaranXMLTLR) is an action row of the sales notes' screen.
    <Test()> Public Sub ElEnvioXMLDelAlbaranSeEjecutaDesdeElAlbaran()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MALB"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDAlbaran}))
        Dim accion As ActionInfo = form.FormActions.OfType(Of ActionInfo)().Single(Function(a) a.ClassName.EndsWith(".clsEnviarAlbaranXMLTLR"))
        Dim albaran As New DataTable
        albaran.Columns.Add("IDAlbaran", GetType(Integer))
        albaran.Rows.Add(form.CurrentRow("IDAlbaran"))
        Pantallas.SinMensajes(Sub() accion.Execute(form.EntityName, form.ProgramInfo.ProgramID, albaran))
    End Sub

    <Test()> Public Sub ImprimirDocumentacionLeeLosTiposDeEtiquetaYAbreElInformeDelAlbaran()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MALB"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDAlbaran}))
        ' The print dialog reads the label types (their default for containers) and is accepted as it opens.
        Dim textos As List(Of String) = Pantallas.Accion(form, "Imprimir Documentación",
            Function(f As Form, texto As String)
                If TypeOf f Is Cyrinex.Expertis.Application.ERP.AlbaranVenta.frmImprimir Then Pantallas.Control(Of System.Windows.Forms.Button)(f, "cmdOk").PerformClick()
                Return DialogResult.OK
            End Function)
        CollectionAssert.AreEqual({"Imprimir Documentación"}, textos)
        ' The note's report prints the note: its run wrote the note to the printing auxiliary table.
        Dim visor As Form = ShellSession.Shell.MdiChildren.Last(Function(f) f.GetType().FullName = "Cyrinex.Expertis.Engine.UI.ReportViewer")
        Dim informe As Report = Pantallas.Campo(Of Report)(Pantallas.Campo(Of Object)(visor, "mReportManager"), "mReport")
        Dim filas As DataTable = New DataEngine().Filter("xPrintingAuxiliarTable", New GuidFilterItem("IdProcess", informe.ProcessID))
        CollectionAssert.AreEqual({IDAlbaran}, (From r As DataRow In filas.Rows Select CInt(r("NumericLink"))).ToList())
    End Sub

    ' The carrier's note printed with the note counts the note's boxes once.
    <Test()> Public Sub ImprimirDocumentacionConLaNotaDelTransportistaCuentaSusBultosUnaVez()
        Sql("UPDATE tbAlbaranVentaCabecera SET IDFormaEnvio = 'PRO', NotaTransportista = '4601', NBultos = 3 WHERE IDAlbaran = 990021")
        Try
            Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MALB"), SimpleMnto)
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDAlbaran}))
            Pantallas.Accion(form, "Imprimir Documentación",
                Function(f As Form, texto As String)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.AlbaranVenta.frmImprimir Then
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(f, "optDoc2").Checked = True
                        Pantallas.Control(Of System.Windows.Forms.Button)(f, "cmdOk").PerformClick()
                    End If
                    Return DialogResult.OK
                End Function)
            Dim nota As Report = (From v As Form In ShellSession.Shell.MdiChildren Where v.GetType().FullName = "Cyrinex.Expertis.Engine.UI.ReportViewer"
                                  Select Pantallas.Campo(Of Report)(Pantallas.Campo(Of Object)(v, "mReportManager"), "mReport")).Last(Function(r) r.Alias = "NOTATRANS")
            Dim filas As DataTable = DirectCast(nota.DataSource, DataSet).Tables(0)
            Assert.AreEqual(1, filas.Rows.Count)
            Assert.AreEqual(3, CDbl(filas.Rows(0)("totcajas")), 0.0001)
        Finally
            Sql("UPDATE tbAlbaranVentaCabecera SET IDFormaEnvio = NULL, NotaTransportista = NULL, NBultos = NULL WHERE IDAlbaran = 990021")
        End Try
    End Sub

    ' A line that is not invoiced takes the quantity typed in the note's grid.
    <Test()> Public Sub LaCantidadDeUnaLineaSinFacturarSeEscribeEnLaRejilla()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MALB"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDAlbaran}))
        Dim grid As Grid = Lineas(form)
        Pantallas.SinMensajes(Sub() Pantallas.Escribir(grid, Pantallas.Fila(grid, "IDLineaAlbaran", "990023"), "QServida", "12"))
        Assert.AreEqual(12, CDbl(grid.GetValue("QServida")), 0.0001)
    End Sub

    ''' <summary>
    ''' With the permanent inventory (parameter INVPERMAN) a line is posted and unposted from the note's
    ''' grid: "Contabilizar Linea Albarán" on AV073-1's line (3 chairs costing 20, not invoiced, its stock
    ''' moved) opens the accounting simulation with the customer's notes pending invoicing (the
    ''' template's account) against the stock account of the article's family, both at cost; Aceptar
    ''' writes the entry as a sales delivery note's and marks the line posted; "Descontabilizar Linea
    ''' Albarán" removes it (db/app/seed/70_073_ContabilizacionStocks.sql).
    ''' </summary>
    <Test()> Public Sub LaLineaSeContabilizaASuCosteYSeDescontabilizaDesdeElAlbaran()
        Dim p As New Cyrinex.Expertis.Business.General.Parametro
        Dim antes As Object = p.ObtenerPredeterminado("INVPERMAN")
        Dim param As DataTable = p.SelOnPrimaryKey("INVPERMAN")
        If param.Rows.Count = 0 Then
            param = p.AddNew()
            param.Rows.Add(param.NewRow())
            param.Rows(0)("IDParametro") = "INVPERMAN"
        End If
        param.Rows(0)("Valor") = "1"
        p.Update(param)
        Try
            Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MALB"), SimpleMnto)
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {9610001}))
            Dim grid As Grid = Lineas(form)
            grid.Row = Pantallas.Fila(grid, "IDLineaAlbaran", "9610011")
            Pantallas.SinMensajes(Sub() Pantallas.AccionDeRejilla(grid, "Contabilizar Linea Albarán").Invoke())
            Dim simulacion As Form = ShellSession.Shell.MdiChildren.Last(Function(c) c.GetType().Name = "CISimulacionCont")
            Dim asiento As DataTable = CType(Pantallas.Campo(Of GridEX)(simulacion, "Grid").DataSource, DataTable)
            Assert.AreEqual(2, asiento.Rows.Count)
            Dim cliente As DataRow = asiento.Select("IDCContable = '430900001'")(0)
            Dim mercancia As DataRow = asiento.Select("IDCContable = '300000073'")(0)
            Assert.AreEqual("D", cliente("DH"))
            Assert.AreEqual(60.0, CDbl(cliente("ImpDebeA")), 0.001)
            Assert.AreEqual("H", mercancia("DH"))
            Assert.AreEqual(60.0, CDbl(mercancia("ImpHaberA")), 0.001)

            CollectionAssert.IsEmpty(Pantallas.Responder(Sub() Pantallas.Comando(simulacion, "Aceptar")))
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDDocumento", 9610011))
            f.Add(New NumberFilterItem("IDTipoApunte", CInt(enumDiarioTipoApunte.Albaran_de_Venta)))
            Assert.AreEqual(2, New DataEngine().Filter("tbDiarioContable", f).Rows.Count)
            Assert.AreEqual(CInt(enumContabilizado.Contabilizado), CInt(New AlbaranVentaLinea().SelOnPrimaryKey(9610011).Rows(0)("Contabilizado")))

            grid.Row = Pantallas.Fila(grid, "IDLineaAlbaran", "9610011")
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.AccionDeRejilla(grid, "Descontabilizar Linea Albarán").Invoke(),
                Function(dialogo As Form, texto As String)
                    If dialogo.Name.StartsWith("frmDescontabilizar") Then Pantallas.Control(Of System.Windows.Forms.Button)(dialogo, "cmdAceptar").PerformClick()
                    Return DialogResult.OK
                End Function)
            CollectionAssert.AreEqual({"Descontabilización Albaranes"}, textos)
            Assert.AreEqual(0, New DataEngine().Filter("tbDiarioContable", f).Rows.Count)
            Assert.AreEqual(CInt(enumContabilizado.NoContabilizado), CInt(New AlbaranVentaLinea().SelOnPrimaryKey(9610011).Rows(0)("Contabilizado")))
        Finally
            param = p.SelOnPrimaryKey("INVPERMAN")
            If antes Is Nothing Then
                p.Delete(param)
            Else
                param.Rows(0)("Valor") = antes
                p.Update(param)
            End If
        End Try
    End Sub

    <Test()> Public Sub LasEtiquetasDeCajaDeUnAlbaranSonSusBultosPorCantidad()
        ' The packing list of note AV-E099 (db/app/seed of 099 Etiquetas): boxes of 10, 10 and 5 of its line.
        Dim cajas As DataTable = New DataEngine().Filter("vFrmAlbaranVentaBultoCaja", New NumberFilterItem("IDAlbaran", 990991), Nothing, "CantidadET DESC", False, False)
        CollectionAssert.AreEqual({"10x2", "5x1"}, (From r As DataRow In cajas.Rows Select CDbl(r("CantidadET")) & "x" & CInt(r("NumEtiqueta"))).ToList())
        Assert.AreEqual(1, New DataEngine().Filter("vFrmAlbaranVentaBultoContenedor", New NumberFilterItem("IDAlbaran", 990991), Nothing, Nothing, False, False).Rows.Count)
    End Sub

    ' The box labels of AV-E099 (one article in boxes of 10 and 5) carry their packages' count.
    <Test()> Public Sub LasEtiquetasDeCajaLlevanElNumeroDeBultos()
        Dim etiquetas As DataTable = Cyrinex.Expertis.Application.ERP.AlbaranVenta.FuncionesEtiqueta.DataTableEtiCaja(0, 990991)
        Assert.AreEqual(3, etiquetas.Rows.Count)
        CollectionAssert.DoesNotContain((From r As DataRow In etiquetas.Rows Select CInt(r("Bultos"))).ToList(), 0)
    End Sub

    ' The boxes of 10 and of 5 of AV-E099 are one article and lot: each of its three labels counts 3 packages.
    <Test()> Public Sub LasEtiquetasDeCajaDeUnArticuloYLoteCuentanTodosSusBultos()
        Dim etiquetas As DataTable = Cyrinex.Expertis.Application.ERP.AlbaranVenta.FuncionesEtiqueta.DataTableEtiCaja(0, 990991)
        CollectionAssert.AreEqual({3, 3, 3}, (From r As DataRow In etiquetas.Rows Select CInt(r("Bultos"))).ToList())
    End Sub

    ' The package numbers of AV-E099's labels go on from one box size to the next: 3, 2 and 1, none twice.
    <Test()> Public Sub LasEtiquetasDeCajaNumeranLosBultosDeSuArticuloYLoteSinRepetir()
        Dim etiquetas As DataTable = Cyrinex.Expertis.Application.ERP.AlbaranVenta.FuncionesEtiqueta.DataTableEtiCaja(0, 990991)
        CollectionAssert.AreEquivalent({3, 2, 1}, (From r As DataRow In etiquetas.Rows Select CInt(r("Bulto"))).ToList())
    End Sub

End Class
