' 019 ControlCaja: the till's and the sales control's dialogs that read views no db file
' made: the stock and price lists of an item (TPV "Almacenes", TPVGV "Gestión Almacén"), a loyalty
' card's points (TPVGV "Asignar Puntos") and a ticket's lines returned with its payments (TPV
' "Devoluciones"); 086's cash management of the cash count by sales (TPVARQUEOV "Gestion Caja").
<TestFixture()> Public Class Vistas019Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarPantallas()
        Pantallas.Cerrar()
    End Sub

    ''' <summary>A dialog's own handler or step, run as its button or key runs it.</summary>
    Private Shared Sub Invocar(ByVal f As Object, ByVal metodo As String, ByVal ParamArray argumentos() As Object)
        Try
            f.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(f, argumentos)
        Catch ex As Reflection.TargetInvocationException
            Throw New Exception(ex.InnerException.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' A T-shirt read at the till, "Almacenes" lists its stock in the shop's two stores (13 in all) and
    ''' its price in the shop's list; the store chosen becomes the line's warehouse.
    ''' </summary>
    <Test()> Public Sub CajaMuestraElStockYLasTarifasDelArticuloYTomaElAlmacenElegido()
        Dim form As SimpleMnto = CajaVentaTpv2Tests.AbrirCaja("TPV")
        Pantallas.Control(Of System.Windows.Forms.Control)(form, "TxtCodigo").Text = "CAJ019-CAM"
        Pantallas.SinMensajes(Sub() Pantallas.Control(Of System.Windows.Forms.Button)(form, "BtnAceptar").PerformClick())
        Dim stock As String = Nothing, precio As Double
        Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Control(Of System.Windows.Forms.Button)(form, "BtnAlmacenes").PerformClick(),
            Function(f As System.Windows.Forms.Form, texto As String)
                If TypeOf f Is Caja.frmGestionAlmacenTPV Then
                    stock = Pantallas.Control(Of System.Windows.Forms.Control)(f, "txtStockFisico").Text
                    Dim tarifas As DataTable = Pantallas.Datos(Pantallas.Campo(Of Grid)(f, "GrdTarifas"))
                    precio = CDbl(tarifas.Select("IDTarifa = 'T019'")(0)("Precio"))
                    Dim grid As Grid = Pantallas.Campo(Of Grid)(f, "GrdStock")
                    grid.Row = Pantallas.Fila(grid, "IDAlmacen", "V002ALM")
                    Invocar(f, "GrdStock_DoubleClick", grid, EventArgs.Empty)
                    Return f.DialogResult
                End If
                Return System.Windows.Forms.DialogResult.Cancel
            End Function)
        Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
        Assert.AreEqual(13, CDbl(stock))
        Assert.AreEqual(10, precio, 0.0001)
        Dim linea As DataRow = DirectCast(Pantallas.Campo(Of Grid)(form, "GrdTPV").DataSource, DataTable).Select("IDArticulo = 'CAJ019-CAM'")(0)
        Assert.AreEqual("V002ALM", linea("IDAlmacen"))
    End Sub

    ''' <summary>The sales control's "Gestión Almacén" finds the T-shirt typed and lists its stock by store, 13 in all.</summary>
    <Test()> Public Sub ControlDeVentasMuestraElStockDelArticuloTecleado()
        Dim form As SimpleMnto = CajaEventosEvfTests.AbrirControlDeVentas()
        Dim almacenes As List(Of String) = Nothing, stock As String = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() Invocar(form, "BtnGestionAlmacen_Click", form, EventArgs.Empty),
            Function(f As System.Windows.Forms.Form, texto As String)
                If TypeOf f Is Caja.frmGestionAlmacen Then
                    Pantallas.Control(Of System.Windows.Forms.Control)(f, "TxtCodigo").Text = "CAJ019-CAM"
                    Invocar(f, "BtnBuscar_Click", f, EventArgs.Empty)
                    almacenes = (From r As DataRow In Pantallas.Datos(Pantallas.Campo(Of Grid)(f, "GrdStock")).Rows Select CStr(r("IDAlmacen"))).ToList()
                    stock = Pantallas.Control(Of System.Windows.Forms.Control)(f, "txtStockFisico").Text
                End If
                Return System.Windows.Forms.DialogResult.Cancel
            End Function)
        Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
        CollectionAssert.AreEquivalent({"V001ALM", "V002ALM"}, almacenes)
        Assert.AreEqual(13, CDbl(stock))
    End Sub

    ''' <summary>The sale TK019-1, made with the shop's loyalty card, opens "Asignar Puntos" on the card's 150 points to spend.</summary>
    <Test()> Public Sub ControlDeVentasOfreceLosPuntosDeLaTarjetaDeLaVenta()
        Dim form As SimpleMnto = CajaEventosEvfTests.AbrirControlDeVentas()
        form.NavigateToPrimaryKey(New Object() {190101})
        System.Windows.Forms.Application.DoEvents()
        Dim puntos As Object = Nothing, tarjeta As String = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() Invocar(form, "btnAsigPuntos_Click", form, EventArgs.Empty),
            Function(f As System.Windows.Forms.Form, texto As String)
                If TypeOf f Is Caja.frmPuntosMarketing Then
                    puntos = Pantallas.Campo(Of NumericTextBox)(f, "txtPuntosUtilizables").Value
                    tarjeta = Pantallas.Control(Of System.Windows.Forms.Control)(f, "txtIDTarjeta").Text
                End If
                Return System.Windows.Forms.DialogResult.Cancel
            End Function)
        Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
        Assert.AreEqual("TF086-0001", tarjeta)
        Assert.AreEqual(150, CDbl(puntos))
    End Sub

    ''' <summary>
    ''' "Devoluciones" at the till on the ticket TK019-1: its T-shirts' line is offered and, ticked and
    ''' accepted, comes back to the sale as 2 returned, the ticket's cash payment kept for the refund.
    ''' </summary>
    <Test()> Public Sub CajaDevuelveLaLineaDelTicketConSuFormaDePago()
        Dim form As SimpleMnto = CajaVentaTpv2Tests.AbrirCaja("TPV")
        Dim ofrecidas As List(Of String) = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Control(Of System.Windows.Forms.Button)(form, "BtnDevoluciones").PerformClick(),
            Function(f As System.Windows.Forms.Form, texto As String)
                If TypeOf f Is Caja.frmDevolucionTPV Then
                    Pantallas.Control(Of System.Windows.Forms.Control)(f, "TxtTicket").Text = "TK019-1"
                    Invocar(f, "CargarDevolucion")
                    Dim grid As Grid = Pantallas.Campo(Of Grid)(f, "GrdArticulos")
                    ofrecidas = Pantallas.Columna(grid, "IDLineaAlbaran")
                    Dim lineas As DataTable = DirectCast(grid.DataSource, DataTable)
                    lineas.Rows(0)("Check") = True
                    Invocar(f, "CheckSaveData")
                    Return f.DialogResult
                End If
                Return System.Windows.Forms.DialogResult.OK
            End Function)
        Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
        CollectionAssert.AreEqual({"190102"}, ofrecidas)
        Dim linea As DataRow = DirectCast(Pantallas.Campo(Of Grid)(form, "GrdTPV").DataSource, DataTable).Select("IDArticulo = 'CAJ019-CAM'")(0)
        Assert.AreEqual(-2, CDbl(linea("QServida")))
        Assert.AreEqual(190102, CInt(linea("IDLineaAlbaranDevolucion")))
        Dim pagos As DataTable = Pantallas.Campo(Of Caja.DataTPV)(form, "MyDataTPV").MFormasPagoDevolTPV
        Assert.AreEqual("EF086", pagos.Rows(0)("IDFormaPago"))
        Assert.IsTrue(CBool(pagos.Rows(0)("Efectivo")))
    End Sub

    ''' <summary>
    ''' "Devoluciones" at the till on the ticket TK019-1 typed (not picked with the search), returned whole
    ''' with notes: the full return takes the customer's credit-note counter.
    ''' </summary>
    <Test()> Public Sub CajaDevolucionCompletaDeUnTicketTecleadoTomaElContadorDeAbonos()
        Dim cliente As New Cliente
        Dim dc As DataTable = cliente.SelOnPrimaryKey("TPV086CLI")
        dc.Rows(0)("IDContadorAbono") = "AB019"
        cliente.Update(dc)
        Try
            Dim form As SimpleMnto = CajaVentaTpv2Tests.AbrirCaja("TPV")
            Dim completa As Object = Nothing, contador As String = Nothing, fallo As String = Nothing
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Control(Of System.Windows.Forms.Button)(form, "BtnDevoluciones").PerformClick(),
                Function(f As System.Windows.Forms.Form, texto As String)
                    If TypeOf f Is Caja.frmDevolucionTPV Then
                        Try
                            Pantallas.Control(Of System.Windows.Forms.Control)(f, "TxtTicket").Text = "TK019-1"
                            Invocar(f, "CargarDevolucion")
                            CallByName(Pantallas.Control(Of System.Windows.Forms.Control)(f, "ChkDevolCompleta"), "Checked", CallType.Let, True)
                            Pantallas.Control(Of System.Windows.Forms.Control)(f, "TxtObservaciones").Text = "Devuelve el ticket entero"
                            completa = f.GetType().GetMethod("CheckDevolCompleta", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
                            contador = DirectCast(f, Caja.frmDevolucionTPV).SelDataTPV.IDContadorFacturaVentaTPV
                        Catch ex As Exception
                            fallo = If(ex.InnerException, ex).ToString()
                        End Try
                        Return System.Windows.Forms.DialogResult.Cancel
                    End If
                    Return System.Windows.Forms.DialogResult.OK
                End Function)
            Assert.IsNull(fallo)
            Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
            Assert.IsTrue(CBool(completa))
            Assert.AreEqual("AB019", contador)
        Finally
            dc = cliente.SelOnPrimaryKey("TPV086CLI")
            dc.Rows(0)("IDContadorAbono") = DBNull.Value
            cliente.Update(dc)
        End Try
    End Sub

    ''' <summary>
    ''' 086's cash management from the cash count by sales (TPVARQUEOV "Gestion Caja") on yesterday's
    ''' ticket TK019-3 (58,30 in cash, two lines): half of it reserved (29,15) takes the book's line of
    ''' 22, which is left as a gift not to be invoiced, and the ticket's cash payment is made again.
    ''' </summary>
    <Test()> Public Sub ArqueoPorVentasReservaLasLineasDeContadoQueCabenEnElPorcentaje()
        Dim form As CIMntoBase = DirectCast(Pantallas.Abrir("TPVARQUEOV"), CIMntoBase)
        Pantallas.Campo(Of AdvSearch)(form, "AdvCentroGestion").Value = "TPV086"
        Pantallas.Campo(Of System.Windows.Forms.Control)(form, "CmbTPV").Text = "C019"
        Pantallas.Campo(Of CalendarBox)(form, "ClbFechaAlbDesde").Value = Date.Today.AddDays(-1)
        Pantallas.Campo(Of CalendarBox)(form, "ClbFechaAlbHasta").Value = Date.Today.AddDays(-1)
        Dim tab As Janus.Windows.UI.Tab.UITab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITab)(form, "tbCtlArqueo")
        tab.SelectedTab = tab.TabPages("tbVentasAlb")
        Invocar(form, "tbCtlArqueo_Click", tab, EventArgs.Empty)
        Pantallas.SinMensajes(Sub() form.Execute())
        Dim ventas As Grid = Pantallas.Campo(Of Grid)(form, "GrdVentasAlb")
        Assert.AreEqual("TK019-3", Pantallas.Datos(ventas).Rows(0)("NAlbaran"))
        Dim total As Object = Nothing, asignado As Object = Nothing, fallo As String = Nothing
        Dim textos As List(Of String) = Pantallas.Accion(form, "Gestion Caja",
            Function(f As System.Windows.Forms.Form, texto As String)
                If TypeOf f Is Caja.frmGestionCaja Then
                    Try
                        total = Pantallas.Campo(Of NumericTextBox)(f, "NtbTotalAlbaranContado").Value
                        Pantallas.Campo(Of NumericTextBox)(f, "NtbPorcentaje").Value = 50
                        Invocar(f, "NtbPorcentaje_Validating", f, New System.ComponentModel.CancelEventArgs())
                        asignado = Pantallas.Campo(Of NumericTextBox)(f, "NtbImporteAsignado").Value
                        Invocar(f, "BtnAceptar_Click", f, EventArgs.Empty)
                    Catch ex As Exception
                        fallo = ex.Message
                        Return System.Windows.Forms.DialogResult.Cancel
                    End Try
                    Return f.DialogResult
                End If
                Return System.Windows.Forms.DialogResult.OK
            End Function)
        Assert.IsNull(fallo)
        Assert.AreEqual(2, textos.Count, String.Join(" | ", textos))
        Assert.AreEqual("Proceso Completado.", textos(1))
        Assert.AreEqual(58.3, CDbl(total), 0.0001)
        Assert.AreEqual(22, CDbl(asignado), 0.0001)
        Dim libro As DataRow = New AlbaranVentaLinea().SelOnPrimaryKey(190403).Rows(0)
        Assert.IsTrue(CBool(libro("Regalo")))
        Assert.IsFalse(CBool(libro("Facturable")))
        Assert.IsFalse(CBool(New AlbaranVentaLinea().SelOnPrimaryKey(190402).Rows(0)("Regalo")))
        Dim pagos As DataTable = New Cyrinex.Expertis.Business.TPV.AlbaranVentaFormaPago().Filter(New NumberFilterItem("IDAlbaran", 190401))
        Assert.AreEqual(1, pagos.Rows.Count)
        Assert.AreEqual("EF086", pagos.Rows(0)("IDFormaPago"))
    End Sub

End Class
