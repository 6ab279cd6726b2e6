' 045 OrdenFabricacion: the work order queries opened from their menu items (Producción > Órdenes de
' fabricación), each showing the seeded order OF045-0001 (990450) through its own view: the factory
' situation, by centre, the orders' progress, the sales orders sent to the factory, the production
' reports with their rejected and doubtful parts, the lots given to the components and the real cost;
' the closing of orders, which closes OF045-0002 (990460), all of it made, and with the permanent
' inventory posts the closing of OF073-2; and the labels of a report printed again.
<TestFixture()> Public Class OrdenFabricacionConsultasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>Opens the query of the menu item, runs it, and gives the values of a column of its rows.</summary>
    Private Shared Function Consulta(ByVal [alias] As String, ByVal columna As String) As List(Of String)
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir([alias]), Cyrinex.Expertis.Engine.UI.CIMnto)
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Comando(form, "ExecuteQuery"), System.Windows.Forms.DialogResult.OK)
            Assert.IsEmpty(textos, [alias] & ": " & String.Join(" | ", textos))
            Return Pantallas.Columna(form.Grid, columna)
        Finally
            ShellSession.CloseForms()
        End Try
    End Function

    <Test()> Public Sub CISituacionFabricaMuestraLaOrdenYLoQueLeFalta()
        CollectionAssert.Contains(Consulta("SITFABRICA", "NOrden"), "OF045-0001")
    End Sub

    <Test()> Public Sub CISituacionFabricaCentroMuestraLaOperacionDeLaOrden()
        CollectionAssert.Contains(Consulta("CISITFABCEN", "NOrden"), "OF045-0001")
    End Sub

    <Test()> Public Sub MntoCIAvanceOrdenMuestraElAvanceDeLaOperacion()
        CollectionAssert.Contains(Consulta("CIAVANCEOF", "NOrden"), "OF045-0001")
    End Sub

    <Test()> Public Sub MntoCIPedidoAFabricaMuestraElPedidoDeLaOrden()
        CollectionAssert.Contains(Consulta("CIPEDFABRICA", "NOrigen"), "PV045-0001")
    End Sub

    <Test()> Public Sub MntoCIPartesTrabajoMuestraElParteDeLaOrden()
        CollectionAssert.Contains(Consulta("CIPARTESTRAB", "NOrden"), "OF045-0001")
    End Sub

    <Test()> Public Sub MntoCIPartesRechazoMuestraLaCausaDelRechazo()
        CollectionAssert.Contains(Consulta("CIPARTESRECH", "IDCausaRechazo"), "R045")
    End Sub

    <Test()> Public Sub MntoCIPartesDudosasMuestraLaPiezaDudosa()
        CollectionAssert.Contains(Consulta("CIPARTESDUD", "IDCausaRechazo"), "R045")
    End Sub

    <Test()> Public Sub CIOrdenEstructuraLotesMuestraElLoteDelComponente()
        CollectionAssert.Contains(Consulta("CIOFESTLOT", "Lote"), "L045")
    End Sub

    ''' <summary>
    ''' "Devolver Lotes" of the lot L045 of OF045-0001's boards (10 given, 5 consumed): the 5 left go from
    ''' the order's warehouse A4ALM to the default one.
    ''' </summary>
    <Test()> Public Sub CIOrdenEstructuraLotesDevuelveLoQueQuedaDelLoteAlAlmacenPredeterminado()
        Dim predeterminado As String = New Parametro().AlmacenPredeterminado()
        Dim stock As Func(Of String, Double) = Function(almacen) New ArticuloAlmacen().SelOnPrimaryKey("P045-TABLERO", almacen).AsEnumerable().Sum(Function(r) CDbl(r("StockFisico")))
        Dim enA4ALM As DataTable = New ArticuloAlmacen().SelOnPrimaryKey("P045-TABLERO", "A4ALM")
        Dim antes As Double = stock(predeterminado)
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("CIOFESTLOT"), Cyrinex.Expertis.Engine.UI.CIMnto)
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Pantallas.Marcar(form, "Lote", "L045")
            Pantallas.Accion(form, "Devolver Lotes", Function(f As System.Windows.Forms.Form, texto As String) System.Windows.Forms.DialogResult.Yes)
            Assert.AreEqual(CDbl(enA4ALM.Rows(0)("StockFisico")) - 5, stock("A4ALM"), 0.0001)
            Assert.AreEqual(antes + 5, stock(predeterminado), 0.0001)
        Finally
            ShellSession.CloseForms()
            Dim ahora As DataTable = New ArticuloAlmacen().SelOnPrimaryKey("P045-TABLERO", "A4ALM")
            ahora.Rows(0)("StockFisico") = enA4ALM.Rows(0)("StockFisico")
            Using TestSession.EnterCall()
                BusinessHelper.UpdateTable(ahora)
            End Using
        End Try
    End Sub

    ''' <summary>
    ''' "Asignar Lotes a OF" on OF045-0001's boards: its dialog offers the lot L045B of the default
    ''' warehouse (8 boards); ticked and accepted, the lot is given to the order's component and its 8
    ''' boards go to the order's warehouse A4ALM.
    ''' </summary>
    <Test()> Public Sub CIOrdenEstructuraLotesAsignaElLoteElegidoALaOrden()
        Dim enA4ALM As DataTable = New ArticuloAlmacen().SelOnPrimaryKey("P045-TABLERO", "A4ALM")
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("CIOFESTLOT"), Cyrinex.Expertis.Engine.UI.CIMnto)
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Pantallas.Marcar(form, "Lote", "L045")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Asignar Lotes a OF",
                Function(f As System.Windows.Forms.Form, texto As String)
                    If TypeOf f Is Cyrinex.Expertis.Engine.UI.FormBase Then
                        Dim lotes As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(f, "Grid")
                        lotes.CheckRecord(Pantallas.Fila(lotes, "Lote", "L045B"))
                    End If
                    Return System.Windows.Forms.DialogResult.OK
                End Function)
            CollectionAssert.Contains(textos, "Proceso finalizado.", String.Join(" | ", textos))
            Dim asignado As DataRow() = New OrdenEstructuraLote().Filter(New NumberFilterItem("IDOrdenEstructura", 990451)).Select("Lote = 'L045B'")
            Assert.AreEqual(1, asignado.Length)
            Assert.AreEqual(8, CDbl(asignado(0)("Cantidad")), 0.0001)
            Dim ahora As DataTable = New ArticuloAlmacen().SelOnPrimaryKey("P045-TABLERO", "A4ALM")
            Assert.AreEqual(CDbl(enA4ALM.Rows(0)("StockFisico")) + 8, CDbl(ahora.Rows(0)("StockFisico")), 0.0001)
            ahora.Rows(0)("StockFisico") = enA4ALM.Rows(0)("StockFisico")
            Using TestSession.EnterCall()
                BusinessHelper.UpdateTable(ahora)
            End Using
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub CICosteRealOFMuestraLasOrdenesTerminadas()
        CollectionAssert.DoesNotContain(Consulta("CICOSTEREALOF", "NOrden"), "OF045-0001", "only finished orders have a real cost")
    End Sub

    <Test()> Public Sub MntoCierreOFTerminaLaOrdenMarcadaConSuFechaDeCierre()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("MCIERREOF"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, "NOrden"), "OF045-0002")
            Pantallas.Marcar(form, "NOrden", "OF045-0002")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Cierre de OF", Function(f As System.Windows.Forms.Form, texto As String) System.Windows.Forms.DialogResult.OK)
            CollectionAssert.AreEqual({"Se han cerrado las órdenes seleccionadas."}, textos)
            Dim orden As DataRow = New OrdenFabricacion().SelOnPrimaryKey(990460).Rows(0)
            Assert.AreEqual(CInt(enumofEstado.Terminada), orden("Estado"))
            Assert.AreEqual(Date.Today, CDate(orden("FechaFinReal")).Date)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' With the permanent inventory (INVPERMAN) "Cierre de OF" on OF073-2 (9610042), whose report costs 70,
    ''' posts its closing as the making of products: its work in progress credited against its variation
    ''' debited, the OFCierre templates' accounts (db/app/seed/70_073_ContabilizacionStocks.sql).
    ''' </summary>
    <Test()> Public Sub MntoCierreOFContabilizaElCierreConElInventarioPermanente()
        ConParametro("INVPERMAN", "1",
            Sub()
                Try
                    Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("MCIERREOF"), Cyrinex.Expertis.Engine.UI.CIMnto)
                    Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
                    Pantallas.Marcar(form, "NOrden", "OF073-2")
                    Dim textos As List(Of String) = Pantallas.Accion(form, "Cierre de OF", Function(f As System.Windows.Forms.Form, texto As String) System.Windows.Forms.DialogResult.OK)
                    CollectionAssert.AreEqual({"Se han cerrado las órdenes seleccionadas."}, textos)
                Finally
                    ShellSession.CloseForms()
                End Try
            End Sub)

        Dim filtro As New Filter
        filtro.Add(New StringFilterItem("NDocumento", "OF073-2"))
        filtro.Add(New NumberFilterItem("IDTipoApunte", CInt(enumDiarioTipoApunte.ElaboracionDeProductos)))
        Dim asiento As DataTable = New DataEngine().Filter("tbDiarioContable", filtro)
        Assert.AreEqual(2, asiento.Rows.Count)
        Dim curso As DataRow = asiento.Select("IDCContable = '330000001'").Single()
        Dim variacion As DataRow = asiento.Select("IDCContable = '710000001'").Single()
        Assert.AreEqual("H", curso("DH"))
        Assert.AreEqual(70.0, CDbl(curso("ImpHaberA")), 0.001)
        Assert.AreEqual("D", variacion("DH"))
        Assert.AreEqual(70.0, CDbl(variacion("ImpDebeA")), 0.001)
        Assert.AreEqual(curso("NAsiento"), variacion("NAsiento"), "one entry")
    End Sub

    ''' <summary>
    ''' "Reimprimir" of the ticked report 990454 of OF045-0001: its 5 good tables at 2 a box (the
    ''' article's) make labels of 2, 2 and 1, shown in the viewer as ETIEMP (no thermal printer).
    ''' </summary>
    <Test()> Public Sub ReimpresionEtiquetaMuestraLasEtiquetasDelParte()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("REIMPETIQOF"), Cyrinex.Expertis.Engine.UI.CIMnto)
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Pantallas.Marcar(form, "IDOFControl", "990454")
            Assert.IsEmpty(Pantallas.Accion(form, "Reimprimir", Function(f As System.Windows.Forms.Form, texto As String) System.Windows.Forms.DialogResult.OK))
            StringAssert.EndsWith("ETIEMP.rpt", Ayudas.Documento().FileName)
            Dim etiquetas As DataRow() = Ayudas.Informe().Select()
            CollectionAssert.AreEqual({2, 2, 1}, etiquetas.Select(Function(r) CInt(r("QPieza"))).ToList())
            Assert.IsTrue(etiquetas.All(Function(r) CStr(r("IDArticulo")) = "P045-MESA" AndAlso CStr(r("IDOperario")) = "O115"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' The same report's labels when fewer tables are good than a box holds: 1 good table at 2 a box
    ''' makes one label of 1, not of a full box.
    ''' </summary>
    <Test()> Public Sub ReimpresionEtiquetaConMenosPiezasQueLaCajaMuestraLasPiezasBuenas()
        Try
            Dim form As Cyrinex.Expertis.Application.ERP.OrdenFabricacion.ReimpresionEtiqueta = DirectCast(Pantallas.Abrir("REIMPETIQOF"), Cyrinex.Expertis.Application.ERP.OrdenFabricacion.ReimpresionEtiqueta)
            Dim etiquetas As DataTable = form.GenerarEtiquetas2(990450, 1, 2, 1, String.Empty, 990454)
            CollectionAssert.AreEqual({1}, etiquetas.Select().Select(Function(r) CInt(r("QPieza"))).ToList())
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub CIInventarioEnCursoValoraLaOperacionDeLaOrdenEmpezada()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("CIINVCURSO"), Cyrinex.Expertis.Engine.UI.CIMnto)
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim fila As Integer = Pantallas.Fila(form.Grid, "NOrden", "OF045-0001")
            Assert.GreaterOrEqual(fila, 0)
            form.Grid.Row = fila
            ' Its report: 1 hour of machine at 30 and 2 of labour at 20 (the bench P045C).
            Dim esperado As Double = 1 * 30 + 2 * 20
            Assert.AreEqual(esperado, CDbl(form.Grid.GetValue("ValorRealOpe")), 0.0001)
            Assert.AreEqual(esperado, CDbl(form.Grid.GetValue("ValorRealTotal")), 0.0001)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoValeMaterialesSacaElMaterialMarcadoDelStockALaOrden()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("MVALEMAT"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            ' Only OF045-0003 issues its material by voucher.
            CollectionAssert.AreEqual({"OF045-0003"}, Pantallas.Columna(form.Grid, "NOrden").Distinct().ToList())
            Pantallas.Marcar(form, "NOrden", "OF045-0003")
            Pantallas.Accion(form, "Sacar Material", Function(f As System.Windows.Forms.Form, texto As String) System.Windows.Forms.DialogResult.OK)
            Assert.AreEqual(6, CDbl(New OrdenEstructura().SelOnPrimaryKey(990471).Rows(0)("QConsumida")), "the 6 boards it needed are consumed")
            Assert.AreEqual(44, CDbl(New ArticuloAlmacen().SelOnPrimaryKey("P045-TABLERO", "A4ALM").Rows(0)("StockFisico")), "and left the warehouse")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
