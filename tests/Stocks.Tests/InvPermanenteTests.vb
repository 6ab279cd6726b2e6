' 039 InvPermanente: the permanent inventory's posting screens opened from their menu items (Stocks >
' Inventario Permanente): purchase and sales delivery note lines, stock movements and work order
' operations to post; undoing the posting of what was posted (its journal lines removed, the line's
' state recomputed), refused where the entry lies in a closed month.
<TestFixture()> Public Class InvPermanenteTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    ''' <summary>
    ''' Runs the form action; the unposting dialog it opens is accepted as a user accepts it (its rows
    ''' read first) and cancelled if it stays open, any message box is answered OK. The dialog's row
    ''' count and the texts shown.
    ''' </summary>
    Private Shared Function Descontabilizar(ByVal form As FormBase, ByVal accion As String, ByRef filasDialogo As Integer) As List(Of String)
        Dim textos As New List(Of String)
        Dim filas As Integer = -1
        Dim pendiente As Boolean
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If Not f.Modal OrElse Not f.Visible Then Continue For
                                       If f.Name.StartsWith("frmDescontabilizar") Then
                                           ' Accepted once; a dialog still open after that (the unposting was
                                           ' refused) is cancelled.
                                           ' The click is posted, so the message boxes it may show are answered
                                           ' by the next ticks.
                                           Dim boton As System.Windows.Forms.Button
                                           If filas < 0 Then
                                               filas = Ayudas.Control(Of Janus.Windows.GridEX.GridEX)(f, "GrdApuntes").RowCount
                                               boton = Ayudas.Control(Of System.Windows.Forms.Button)(f, "cmdAceptar")
                                           Else
                                               boton = Ayudas.Control(Of System.Windows.Forms.Button)(f, "cmdCancelar")
                                           End If
                                           If Not pendiente Then
                                               pendiente = True
                                               f.BeginInvoke(New MethodInvoker(Sub()
                                                                                   boton.PerformClick()
                                                                                   pendiente = False
                                                                               End Sub))
                                           End If
                                       Else
                                           Dim campo As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                           textos.Add(If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
                                           f.DialogResult = DialogResult.OK
                                           f.Close()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            Dim a As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = accion)
            a.ActionSub.Invoke()
            Application.DoEvents()
        Finally
            timer.Dispose()
        End Try
        filasDialogo = filas
        Return textos
    End Function

    Private Shared Function Apuntes(ByVal idDocumento As Integer, ByVal tipoApunte As Integer) As Integer
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDDocumento", idDocumento))
        f.Add(New NumberFilterItem("IDTipoApunte", tipoApunte))
        Return New DataEngine().Filter("tbDiarioContable", f).Rows.Count
    End Function

    ''' <summary>
    ''' Runs the posting action of the screen on the ticked rows: the accounting simulation it opens
    ''' (CISIMUCONT) and the lines it shows. A message on the way fails the test.
    ''' </summary>
    Private Shared Function Simular(ByVal form As FormBase, ByVal accion As String, ByRef asiento As DataTable) As Form
        Dim textos As List(Of String) = Ayudas.Accion(form, accion, Function(t As String) DialogResult.OK)
        Assert.IsEmpty(textos)
        Dim simulacion As Form = ShellSession.Shell.MdiChildren.Last(Function(c) c.GetType().Name = "CISimulacionCont")
        asiento = CType(Pantallas.Campo(Of GridEX)(simulacion, "Grid").DataSource, DataTable)
        Return simulacion
    End Function

    ''' <summary>The one line of the simulated entries on this account and side, of this amount.</summary>
    Private Shared Sub Apunte(ByVal asiento As DataTable, ByVal documento As Integer, ByVal cuenta As String, ByVal dh As String, ByVal importe As Double)
        Dim lineas As List(Of DataRow) = asiento.AsEnumerable().Where(Function(r) CInt(r("IDDocumento")) = documento AndAlso CStr(r("IDCContable")) = cuenta).ToList()
        Assert.AreEqual(1, lineas.Count, cuenta)
        Assert.AreEqual(dh, CStr(lineas(0)("DH")), cuenta)
        Assert.AreEqual(importe, CDbl(lineas(0)(If(dh = "D", "ImpDebeA", "ImpHaberA"))), 0.001, cuenta)
    End Sub

    ''' <summary>Aceptar of the simulation: its entries go to the journal and it closes, with no message.</summary>
    Private Shared Sub Aceptar(ByVal simulacion As Form)
        Assert.IsEmpty(Pantallas.Responder(Sub() Pantallas.Comando(simulacion, "Aceptar"), DialogResult.OK))
        Assert.IsTrue(simulacion.IsDisposed OrElse Not simulacion.Visible)
    End Sub

    <Test()> Public Sub CIContaACMuestraLoPendienteYDescontabilizaUnaLinea()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CICONTAAC"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "AdvIdProveedor").Text = "A4PROV"
        ' It opens on the lines not posted: the posted one is not listed.
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.Contains("390011", Ayudas.Columna(form.Grid, "IDLineaAlbaran"))
        Assert.IsFalse(Ayudas.Columna(form.Grid, "IDLineaAlbaran").Contains("390012"))

        Ayudas.Valor(form, "cboContabilizado", CInt(enumContabilizadoTodos.Contabilizado))
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.AreEqual(New String() {"390012"}, Ayudas.Columna(form.Grid, "IDLineaAlbaran").ToArray())
        form.CheckRecord(0)
        Dim filas As Integer
        Dim textos As List(Of String) = Descontabilizar(form, "Descontabilizar", filas)
        Assert.IsEmpty(textos)
        Assert.AreEqual(2, filas)
        Assert.AreEqual(0, Apuntes(390012, enumDiarioTipoApunte.AlbaranCompra))
        Dim linea As DataTable = New AlbaranCompraLinea().SelOnPrimaryKey(390012)
        Assert.AreEqual(CInt(enumContabilizado.NoContabilizado), CInt(linea.Rows(0)("Contabilizado")))
        ' The screen was queried again: the line is no longer among the posted ones.
        Assert.AreEqual(0, form.Grid.RowCount)
    End Sub

    <Test()> Public Sub CIContaAVDescontabilizaUnaLineaEntregada()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CICONTAAV"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "AdvIdCliente").Text = "A4CLI"
        Ayudas.Valor(form, "cboContabilizado", CInt(enumContabilizadoTodos.Todos))
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.AreEqual(New String() {"390021", "390022"}, Ayudas.Columna(form.Grid, "IDLineaAlbaran").OrderBy(Function(s) s).ToArray())

        ' Only the posted line is undone: the other one, checked too, is left out.
        form.CheckRecord(0)
        form.CheckRecord(1)
        Dim filas As Integer
        Assert.IsEmpty(Descontabilizar(form, "Descontabilizar", filas))
        Assert.AreEqual(2, filas)
        Assert.AreEqual(0, Apuntes(390022, enumDiarioTipoApunte.Albaran_de_Venta))
        Dim linea As DataTable = New AlbaranVentaLinea().SelOnPrimaryKey(390022)
        Assert.AreEqual(CInt(enumContabilizado.NoContabilizado), CInt(linea.Rows(0)("Contabilizado")))
    End Sub

    <Test()> Public Sub CIContaMovtosDescontabilizaUnMovimiento()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CICONTAMOVTOS"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "Articulo").Text = "A4-MESA"
        Ayudas.Control(Of AdvSearch)(form, "Almacen").Text = "A4ALM"
        ' With Todos, posted and unposted movements show, with the running stock of the article in
        ' the warehouse.
        Ayudas.Valor(form, "cboContabilizado", CInt(enumContabilizadoTodos.Todos))
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim i As Integer = Ayudas.Fila(form.Grid, "IDLineaMovimiento", "390032")
        Ayudas.Fila(form.Grid, "IDLineaMovimiento", "390031")
        Assert.AreEqual(2.0, CDbl(form.Grid.GetRow(i).Cells("Acumulado").Value))

        form.CheckRecord(i)
        Dim filas As Integer
        Assert.IsEmpty(Descontabilizar(form, "Descontabilizar Movimientos", filas))
        Assert.AreEqual(2, filas)
        Assert.AreEqual(0, Apuntes(390032, enumDiarioTipoApunte.AjustesStocksNegativos))
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDLineaMovimiento", 390032))
        Assert.AreEqual(0, CInt(New DataEngine().Filter("tbHistoricoMovimiento", f).Rows(0)("Contabilizado")))
    End Sub

    <Test()> Public Sub UnMovimientoContabilizadoEnUnMesCerradoNoSeDescontabiliza()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CICONTAMOVTOS"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "Articulo").Text = "A4-MESA"
        Ayudas.Valor(form, "cboContabilizado", CInt(enumContabilizadoTodos.Todos))
        Ayudas.SinMensajes(Sub() form.Execute())
        form.CheckRecord(Ayudas.Fila(form.Grid, "IDLineaMovimiento", "390033"))
        Dim filas As Integer
        Dim textos As List(Of String) = Descontabilizar(form, "Descontabilizar Movimientos", filas)
        Assert.AreEqual(1, textos.Count)
        StringAssert.Contains("período cerrado", textos(0))
        Assert.AreEqual(2, Apuntes(390033, enumDiarioTipoApunte.AjustesStocksNegativos))
    End Sub

    <Test()> Public Sub CIContaMovtosAbreConLosMovimientosSinContabilizar()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CICONTAMOVTOS"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "Articulo").Text = "A4-MESA"
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.Contains("390031", Ayudas.Columna(form.Grid, "IDLineaMovimiento"))
        Assert.IsFalse(Ayudas.Columna(form.Grid, "IDLineaMovimiento").Contains("390033"))

        Ayudas.Valor(form, "cboContabilizado", CInt(enumContabilizadoTodos.Todos))
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.Contains("390033", Ayudas.Columna(form.Grid, "IDLineaMovimiento"))
    End Sub

    <Test()> Public Sub CIContaOFControlMuestraLasOperacionesDeLaOrden()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CICONTAOFCONTROL"), CIMnto)
        Ayudas.Valor(form, "AdvOrden", 390041)
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.AreEqual(New String() {"OP039"}, Ayudas.Columna(form.Grid, "IDOperacion").ToArray())
        ' Nothing checked: nothing to post.
        Dim textos As List(Of String) = Ayudas.Accion(form, "Contabilizar", Function(t As String) DialogResult.OK)
        Assert.AreEqual(New String() {"No hay datos para contabilizar."}, textos.ToArray())
    End Sub

    ''' <summary>
    ''' CICONTAAC "Contabilizar" on the special line received from PRV073 (5 chairs at 12): the goods
    ''' on the stock account of the article's family against the supplier's notes pending invoicing (the
    ''' template's account, the supplier having none); Aceptar writes them as a purchase delivery note's
    ''' entry and marks the line posted, and "Descontabilizar" removes them.
    ''' </summary>
    <Test()> Public Sub CIContaACContabilizaUnaLineaEspecialYLaDescontabiliza()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CICONTAAC"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "AdvIdProveedor").Text = "PRV073"
        Ayudas.SinMensajes(Sub() form.Execute())
        Ayudas.Marcar(form, "IDLineaAlbaran", "9610021")
        Dim asiento As DataTable = Nothing
        Dim simulacion As Form = Simular(form, "Contabilizar", asiento)
        Assert.AreEqual(2, asiento.Rows.Count)
        Apunte(asiento, 9610021, "300000073", "D", 60)
        Apunte(asiento, 9610021, "400900001", "H", 60)

        Aceptar(simulacion)
        Assert.AreEqual(2, Apuntes(9610021, enumDiarioTipoApunte.AlbaranCompra))
        Assert.AreEqual(CInt(enumContabilizado.Contabilizado), CInt(New AlbaranCompraLinea().SelOnPrimaryKey(9610021).Rows(0)("Contabilizado")))

        Ayudas.Valor(form, "cboContabilizado", CInt(enumContabilizadoTodos.Contabilizado))
        Ayudas.SinMensajes(Sub() form.Execute())
        Ayudas.Marcar(form, "IDLineaAlbaran", "9610021")
        Dim filas As Integer
        Assert.IsEmpty(Descontabilizar(form, "Descontabilizar", filas))
        Assert.AreEqual(2, filas)
        Assert.AreEqual(0, Apuntes(9610021, enumDiarioTipoApunte.AlbaranCompra))
        Assert.AreEqual(CInt(enumContabilizado.NoContabilizado), CInt(New AlbaranCompraLinea().SelOnPrimaryKey(9610021).Rows(0)("Contabilizado")))
    End Sub

    ''' <summary>
    ''' CICONTAAC "Contabilizar" with analytic accounting by management centre (CANALGEST) on the
    ''' special line received from PRV073 (5 chairs at 10): Aceptar posts its goods split over the
    ''' chairs' cost centres, 60% administration and 40% production; "Descontabilizar" takes it back.
    ''' </summary>
    <Test()> Public Sub CIContaACConAnaliticaRepartePorLosCentrosDeCosteDelArticulo()
        Dim p As New Cyrinex.Expertis.Business.General.Parametro
        Dim param As DataTable = p.SelOnPrimaryKey("CANALGEST")
        Dim antes As Object = If(param.Rows.Count > 0, param.Rows(0)("Valor"), Nothing)
        If param.Rows.Count = 0 Then
            param = p.AddNew() : param.Rows.Add(param.NewRow()) : param.Rows(0)("IDParametro") = "CANALGEST"
        End If
        param.Rows(0)("Valor") = "1"
        p.Update(param)
        Try
            Dim form As CIMnto = DirectCast(Ayudas.Abrir("CICONTAAC"), CIMnto)
            Ayudas.Control(Of AdvSearch)(form, "AdvIdProveedor").Text = "PRV073"
            Ayudas.SinMensajes(Sub() form.Execute())
            Ayudas.Marcar(form, "IDLineaAlbaran", "9610022")
            Dim asiento As DataTable = Nothing
            Aceptar(Simular(form, "Contabilizar", asiento))

            Dim f As New Filter
            f.Add(New NumberFilterItem("IDDocumento", 9610022))
            f.Add(New StringFilterItem("IDCContable", "300000073"))
            Dim apunte As DataTable = New DataEngine().Filter("tbDiarioContable", f)
            Assert.AreEqual(1, apunte.Rows.Count)
            Dim reparto As DataRow() = New DataEngine().Filter("tbDiarioContableCentro", New NumberFilterItem("IDApunte", apunte.Rows(0)("IDApunte"))).Select("", "IDCentroCoste")
            Assert.AreEqual(2, reparto.Length)
            Assert.AreEqual("ADMMADGEN", reparto(0)("IDCentroCoste"))
            Assert.AreEqual(30.0, CDbl(reparto(0)("ImporteA")), 0.001)
            Assert.AreEqual("PRDBCNGEN", reparto(1)("IDCentroCoste"))
            Assert.AreEqual(20.0, CDbl(reparto(1)("ImporteA")), 0.001)

            Ayudas.Valor(form, "cboContabilizado", CInt(enumContabilizadoTodos.Contabilizado))
            Ayudas.SinMensajes(Sub() form.Execute())
            Ayudas.Marcar(form, "IDLineaAlbaran", "9610022")
            Dim filas As Integer
            Assert.IsEmpty(Descontabilizar(form, "Descontabilizar", filas))
            Assert.AreEqual(0, Apuntes(9610022, enumDiarioTipoApunte.AlbaranCompra))
        Finally
            If antes Is Nothing Then p.Delete(p.SelOnPrimaryKey("CANALGEST")) Else param.Rows(0)("Valor") = antes : p.Update(param)
        End Try
    End Sub

    ''' <summary>
    ''' CICONTAMOVTOS "Contabilizar Movimientos" on the chair's positive adjustment (4 at 15) and output
    ''' (2 at 15): the goods coming in on the stock account of the article's family against the
    ''' variation of stocks (MovtoInput), the goods going out the other way round (MovtoOutput); Aceptar
    ''' writes each movement's entry and marks it posted, "Descontabilizar Movimientos" removes them.
    ''' </summary>
    <Test()> Public Sub CIContaMovtosContabilizaLaEntradaYLaSalidaYLasDescontabiliza()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CICONTAMOVTOS"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "Articulo").Text = "ART073"
        Ayudas.Control(Of AdvSearch)(form, "Almacen").Text = "A4ALM"
        Ayudas.SinMensajes(Sub() form.Execute())
        Ayudas.Marcar(form, "IDLineaMovimiento", "9610031")
        Ayudas.Marcar(form, "IDLineaMovimiento", "9610032")
        Dim asiento As DataTable = Nothing
        Dim simulacion As Form = Simular(form, "Contabilizar Movimientos", asiento)
        Assert.AreEqual(4, asiento.Rows.Count)
        Apunte(asiento, 9610031, "300000073", "D", 60)
        Apunte(asiento, 9610031, "610000001", "H", 60)
        Apunte(asiento, 9610032, "610000001", "D", 30)
        Apunte(asiento, 9610032, "300000073", "H", 30)

        Aceptar(simulacion)
        Assert.AreEqual(2, Apuntes(9610031, enumDiarioTipoApunte.AjustesStocks))
        Assert.AreEqual(2, Apuntes(9610032, enumDiarioTipoApunte.ConsumoStocks))
        Dim movimientos As DataTable = New DataEngine().Filter("tbHistoricoMovimiento", New InListFilterItem("IDLineaMovimiento", New Object() {9610031, 9610032}, FilterType.Numeric))
        Assert.IsTrue(movimientos.AsEnumerable().All(Function(r) CInt(r("Contabilizado")) = 1))

        Ayudas.Valor(form, "cboContabilizado", CInt(enumContabilizadoTodos.Todos))
        Ayudas.SinMensajes(Sub() form.Execute())
        Ayudas.Marcar(form, "IDLineaMovimiento", "9610031")
        Ayudas.Marcar(form, "IDLineaMovimiento", "9610032")
        Dim filas As Integer
        Assert.IsEmpty(Descontabilizar(form, "Descontabilizar Movimientos", filas))
        Assert.AreEqual(4, filas)
        Assert.AreEqual(0, Apuntes(9610031, enumDiarioTipoApunte.AjustesStocks))
        Assert.AreEqual(0, Apuntes(9610032, enumDiarioTipoApunte.ConsumoStocks))
    End Sub

    ''' <summary>
    ''' CICONTAOFCONTROL "Contabilizar" on the outsourced operation of OF073-1 (4 good units at 7.5):
    ''' the work in progress against its variation, both the templates' accounts; Aceptar writes the
    ''' entry and the operation keeps the 4 units as posted, none left to post.
    ''' </summary>
    <Test()> Public Sub CIContaOFControlContabilizaElProductoEnCursoDeLaOperacion()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CICONTAOFCONTROL"), CIMnto)
        Ayudas.Valor(form, "AdvOrden", 9610041)
        Ayudas.SinMensajes(Sub() form.Execute())
        Ayudas.Marcar(form, "IDOperacion", "OP073")
        Dim asiento As DataTable = Nothing
        Dim simulacion As Form = Simular(form, "Contabilizar", asiento)
        Assert.AreEqual(2, asiento.Rows.Count)
        Apunte(asiento, 9610051, "330000001", "D", 30)
        Apunte(asiento, 9610051, "710000001", "H", 30)

        Aceptar(simulacion)
        Assert.AreEqual(2, Apuntes(9610051, enumDiarioTipoApunte.OFcontrol))
        Dim operacion As DataRow = New DataEngine().Filter("vNegEnlaceContableOFControl", New NumberFilterItem("IDOrdenRuta", 9610051)).Rows(0)
        Assert.AreEqual(0.0, CDbl(operacion("QContabilizarNIIF")))
    End Sub

    ''' <summary>
    ''' What the posting of stock movements (CICONTAMOVTOS "Contabilizar Movimientos") and of work in
    ''' progress (CICONTAOFCONTROL "Contabilizar") reads: the positive adjustment of 5 at 20 as an
    ''' adjustment (class 0) of 100 with the running stock 4 after it, a purchase receipt's as an input;
    ''' the order's operation with its 6 good units still to post.
    ''' </summary>
    <Test()> Public Sub LaContabilizacionLeeElMovimientoYLaOperacionPendientes()
        Dim mov As DataRow = New DataEngine().Filter("vNegEnlaceContableMovimientos", New NumberFilterItem("IDLineaMovimiento", 390031)).Rows(0)
        Assert.AreEqual(0, CInt(mov("ClaseMovimiento")))
        Assert.AreEqual(100.0, CDbl(mov("ImporteA")))
        Assert.AreEqual(4.0, CDbl(mov("Acumulado")))
        Dim entrada As DataTable = New DataEngine().Filter("vNegEnlaceContableMovimientos", New NumberFilterItem("IDTipoMovimiento", CInt(enumTipoMovimiento.tmEntAlbaranCompra)))
        Assert.AreEqual(2, CInt(entrada.Rows(0)("ClaseMovimiento")))
        Dim operacion As DataRow = New DataEngine().Filter("vNegEnlaceContableOFControl", New NumberFilterItem("IDOrdenRuta", 390051)).Rows(0)
        Assert.AreEqual("OF039-1", operacion("NOrden"))
        Assert.AreEqual(6.0, CDbl(operacion("QContabilizarNIIF")))
    End Sub

End Class
