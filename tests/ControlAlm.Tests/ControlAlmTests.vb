' 122 ControlAlm (warehouse terminal): its FrmMain opened behind the licence from the Shell's session
' (its own Sub Main ends in the licence message), the item read by bar code, and the counts it posts
' through ProcesoStocks.InventarioMasivo (db/app/seed/50_122_ControlAlm.sql: C122-TORN by bar code,
' C122-LOTE by lots L-A and L-B, warehouse C122ALM with its default location PASILLO1).
<TestFixture()> Public Class ControlAlmTests

    Private mForm As Cyrinex.Expertis.Application.ERP.ControlAlm.FrmMain
    Private mDetalle As StockUpdateData()
    Private mBuscados As DataTable

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <SetUp()> Public Sub AbrirTerminal()
        mDetalle = Nothing
        mForm = New Cyrinex.Expertis.Application.ERP.ControlAlm.FrmMain
        mForm.Show()
        mForm.Activate()
        Application.DoEvents()
    End Sub

    <TearDown()> Public Sub CerrarTerminal()
        ' Leaving asks for confirmation (¿Desea Salir del Programa?): the answer No keeps the form and
        ' the session, which the Shell's close ends.
        Responder(Sub() mForm.Close(), DialogResult.Cancel)
        Assert.IsFalse(mForm.IsDisposed)
        Responder(Sub() mForm.Dispose(), DialogResult.Cancel)
        Application.DoEvents()
    End Sub

    <Test()> Public Sub ElTerminalLeeElArticuloPorCodigoDeBarrasYGuardaSuRecuento()
        Dim stockAntes As Double = Stock("C122-TORN", "C122ALM")
        Try
            Assert.AreEqual("Usuario: admin", Campo(Of Janus.Windows.UI.StatusBar.UIStatusBar)("UIStatusMain").Panels.Item("Usuario").Text)
            Escribir(TxtCodigoBarras, "8412345000011")
            Assert.AreEqual("C122-TORN", TxtArticulo.Text)
            Assert.AreEqual("Tornillo de terminal", ULblDescArticulo.Text)
            Assert.AreEqual("FN-TORN-10", TxtRefProveedor.Text)
            Assert.AreEqual("C122PROV", ULblIDProveedorPrincipal.Text)
            Assert.AreEqual("Ferretería Norte", ULblDescProveedorPrincipal.Text)
            ' The item's default warehouse, its stock rounded to two decimals.
            Assert.AreEqual("C122ALM", TxtAlmacen.Text)
            Assert.AreEqual(Math.Round(stockAntes, 2).ToString(), ULblStockFisico.Text)

            Contar(20)
            Dim textos As List(Of String) = Responder(Sub() BtnAceptar.PerformClick(), DialogResult.OK)
            Assert.AreEqual(New String() {"DetalleActualizacionStock"}, textos.ToArray())
            Assert.AreEqual(1, mDetalle.Length)
            Assert.AreEqual(EstadoStock.Actualizado, mDetalle(0).Estado)
            Assert.AreEqual(20.0, mDetalle(0).Cantidad)

            ' The warehouse holds what was counted, marked as inventoried today; the history has the
            ' difference as an inventory movement in the warehouse's default location.
            Dim aa As DataRow = New ArticuloAlmacen().SelOnPrimaryKey("C122-TORN", "C122ALM").Rows(0)
            Assert.AreEqual(20.0, CDbl(aa("StockFisico")))
            Assert.IsTrue(CBool(aa("Inventariado")))
            Assert.AreEqual(Today, CDate(aa("FechaUltimoInventario")))
            Dim mov As DataRow = Movimientos("C122-TORN").Single()
            Assert.AreEqual(CInt(enumTipoMovimiento.Inventario), CInt(mov("IDTipoMovimiento")))
            Assert.AreEqual(20.0 - stockAntes, CDbl(mov("Cantidad")), 0.000001)
            Assert.AreEqual("PASILLO1", mov("Ubicacion"))
            ' The form is cleared for the next count.
            Assert.AreEqual(String.Empty, TxtArticulo.Text)
            Assert.IsFalse(BtnAceptar.Visible)
        Finally
            Restaurar("C122-TORN")
        End Try
    End Sub

    <Test()> Public Sub ElRecuentoDeUnLoteDejaLosDemasLotesComoEstaban()
        Try
            Escribir(TxtCodigoBarras, "8412345000028")
            Assert.AreEqual("C122-LOTE", TxtArticulo.Text)
            ' A lot-managed item shows the buttons only once a lot is typed.
            Contar(7)
            Assert.IsFalse(BtnAceptar.Visible)
            Escribir(TxtLote, "l-a")
            Assert.IsTrue(BtnAceptar.Visible)

            Responder(Sub() BtnAceptar.PerformClick(), DialogResult.OK)
            ' Every lot of the item in the warehouse is sent: the counted one (matched in any case)
            ' with its count, the other with its own stock.
            Assert.AreEqual(2, mDetalle.Length)
            Assert.IsTrue(mDetalle.All(Function(d) d.Estado = EstadoStock.Actualizado))
            Assert.AreEqual(7.0, StockLote("C122-LOTE", "L-A", "PASILLO1"))
            Assert.AreEqual(3.0, StockLote("C122-LOTE", "L-B", "PASILLO1"))
            Assert.AreEqual(10.0, Stock("C122-LOTE", "C122ALM"))
        Finally
            Restaurar("C122-LOTE")
        End Try
    End Sub

    <Test()> Public Sub UnLoteNuevoEntraEnLaUbicacionPredeterminadaDelAlmacen()
        Try
            Escribir(TxtCodigoBarras, "8412345000028")
            Contar(4)
            Escribir(TxtLote, "L-C")
            Responder(Sub() BtnAceptar.PerformClick(), DialogResult.OK)
            Assert.AreEqual(3, mDetalle.Length)
            Assert.AreEqual(4.0, StockLote("C122-LOTE", "L-C", "PASILLO1"))
            Assert.AreEqual(5.0, StockLote("C122-LOTE", "L-A", "PASILLO1"))
            Assert.AreEqual(12.0, Stock("C122-LOTE", "C122ALM"))
        Finally
            Restaurar("C122-LOTE")
        End Try
    End Sub

    <Test()> Public Sub ElBuscadorDeAlmacenesOfreceLosAlmacenesDelArticulo()
        Escribir(TxtCodigoBarras, "8412345000011")
        ' F4 opens the warehouse search on the item's warehouses; the one chosen is read with its stock.
        Dim textos As List(Of String) = Responder(Sub() Campo(Of System.Windows.Forms.Button)("BtnSearchAlmacen").PerformClick(), DialogResult.OK, "ALM2")
        Assert.AreEqual(New String() {"frmBuscador"}, textos.ToArray())
        Assert.AreEqual(New String() {"C122ALM2"}, (From r As DataRow In mBuscados.Rows Select CStr(r("IDAlmacen"))).ToArray())
        Assert.AreEqual("C122ALM2", TxtAlmacen.Text)
        Assert.AreEqual("4", ULblStockFisico.Text)
    End Sub

    <Test()> Public Sub SinUnidadesNoSeGuardaNada()
        Escribir(TxtCodigoBarras, "8412345000011")
        Escribir(TxtLote, String.Empty)
        Assert.IsTrue(BtnAceptar.Visible)
        Dim textos As List(Of String) = Responder(Sub() BtnAceptar.PerformClick(), DialogResult.OK)
        Assert.AreEqual(New String() {"No se ha introducido Unidades"}, textos.ToArray())
        Assert.IsNull(mDetalle)
        Assert.AreEqual(0, Movimientos("C122-TORN").Count)
        ' The data stays for the user to complete.
        Assert.AreEqual("C122-TORN", TxtArticulo.Text)
    End Sub

    <Test()> Public Sub UnAlmacenQueNoTieneElArticuloSeRechaza()
        Escribir(TxtCodigoBarras, "8412345000028")
        Dim textos As List(Of String) = Responder(Sub() Escribir(TxtAlmacen, "C122ALM2"), DialogResult.OK)
        Assert.AreEqual(New String() {"No se ha encontrado el Almacén: C122ALM2 en el Artículo: C122-LOTE"}, textos.ToArray())
        Assert.AreEqual(String.Empty, TxtAlmacen.Text)
        Assert.AreEqual("0", ULblStockFisico.Text)
    End Sub

    <Test()> Public Sub EnUnAlmacenSinUbicacionesElRecuentoQuedaSinUbicacion()
        Try
            Escribir(TxtCodigoBarras, "8412345000011")
            Escribir(TxtAlmacen, "C122ALM2")
            Assert.AreEqual("4", ULblStockFisico.Text)
            Contar(1)
            Responder(Sub() BtnAceptar.PerformClick(), DialogResult.OK)
            Assert.AreEqual(EstadoStock.Actualizado, mDetalle.Single().Estado)
            Assert.AreEqual(1.0, Stock("C122-TORN", "C122ALM2"))
            ' No default location and the undefined-location parameter not set.
            Assert.IsTrue(IsDBNull(Movimientos("C122-TORN").Single()("Ubicacion")))
        Finally
            Restaurar("C122-TORN")
        End Try
    End Sub

    ''' <summary>
    ''' An entry of a given kind keeps it; an entry that can't be made (an unknown item) is reported
    ''' as an error while the others are made.
    ''' </summary>
    <Test()> Public Sub InventarioMasivoGuardaElTipoDadoEInformaDelArticuloDesconocido()
        Try
            Dim datos As New DataTratarStocks(New StockData() {
                New StockData("C122-NOEXISTE", "C122ALM", 1, 0, 0, Today, enumTipoMovimiento.NoIndefinido),
                New StockData("C122-TORN", "C122ALM2", 6, 0, 0, Today, enumTipoMovimiento.AjusteInventarioAlza)}, True)
            Dim r As StockUpdateData() = ExpertisApp.ExecuteTask(Of DataTratarStocks, StockUpdateData())(AddressOf ProcesoStocks.InventarioMasivo, datos)
            Assert.AreEqual(EstadoStock.ERROR_, r(0).Estado)
            StringAssert.Contains("C122-NOEXISTE", r(0).Detalle)
            Assert.AreEqual(EstadoStock.Actualizado, r(1).Estado)
            Assert.AreEqual(2.0, r(1).CantidadMovimiento)
            Assert.AreEqual(6.0, Stock("C122-TORN", "C122ALM2"))
            Dim mov As DataRow = Movimientos("C122-TORN").Single()
            Assert.AreEqual(CInt(enumTipoMovimiento.AjusteInventarioAlza), CInt(mov("IDTipoMovimiento")))
            Assert.AreEqual(r(1).IDLineaMovimiento, CInt(mov("IDLineaMovimiento")))
            Assert.AreEqual(0, Movimientos("C122-NOEXISTE").Count)
        Finally
            Restaurar("C122-TORN")
        End Try
    End Sub

    ''' <summary>
    ''' A bar code of no item, read after an item was loaded, says so and clears that item, so no count
    ''' can go to it.
    ''' </summary>
    <Test()> Public Sub UnCodigoDeBarrasDesconocidoLimpiaElArticuloAnterior()
        Escribir(TxtCodigoBarras, "8412345000011")
        Assert.AreEqual("C122-TORN", TxtArticulo.Text)
        Dim textos As List(Of String) = Responder(Sub() Escribir(TxtCodigoBarras, "8412345999999"), DialogResult.OK)
        Assert.AreEqual(New String() {"No se ha encontrado el Artículo."}, textos.ToArray())
        Assert.AreEqual(String.Empty, TxtArticulo.Text)
        Assert.AreEqual(String.Empty, ULblDescArticulo.Text)
        Assert.AreEqual(String.Empty, TxtRefProveedor.Text)
        Assert.AreEqual(String.Empty, TxtAlmacen.Text)
    End Sub

    ''' <summary>An item code typed after a bar code was read is the item looked up, not the bar code's.</summary>
    <Test()> Public Sub UnArticuloTecleadoTrasElCodigoDeBarrasEsElQueSeBusca()
        Escribir(TxtCodigoBarras, "8412345000011")
        Escribir(TxtArticulo, "C122-LOTE")
        Assert.AreEqual("C122-LOTE", TxtArticulo.Text)
        Assert.AreEqual("Pintura por lotes", ULblDescArticulo.Text)
        Assert.AreEqual("FN-PINT-04", TxtRefProveedor.Text)
    End Sub

#Region " Helpers "

    ''' <summary>A Friend field of the terminal (its designer's controls).</summary>
    Private Function Campo(Of T)(ByVal nombre As String) As T
        Return DirectCast(mForm.GetType().GetField("_" & nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(mForm), T)
    End Function

    Private ReadOnly Property TxtCodigoBarras() As Control
        Get
            Return Campo(Of Control)("TxtCodigoBarras")
        End Get
    End Property

    Private ReadOnly Property TxtArticulo() As Control
        Get
            Return Campo(Of Control)("TxtArticulo")
        End Get
    End Property

    Private ReadOnly Property ULblDescArticulo() As Control
        Get
            Return Campo(Of Control)("ULblDescArticulo")
        End Get
    End Property

    Private ReadOnly Property TxtRefProveedor() As Control
        Get
            Return Campo(Of Control)("TxtRefProveedor")
        End Get
    End Property

    Private ReadOnly Property ULblIDProveedorPrincipal() As Control
        Get
            Return Campo(Of Control)("ULblIDProveedorPrincipal")
        End Get
    End Property

    Private ReadOnly Property ULblDescProveedorPrincipal() As Control
        Get
            Return Campo(Of Control)("ULblDescProveedorPrincipal")
        End Get
    End Property

    Private ReadOnly Property TxtAlmacen() As Control
        Get
            Return Campo(Of Control)("TxtAlmacen")
        End Get
    End Property

    Private ReadOnly Property ULblStockFisico() As Control
        Get
            Return Campo(Of Control)("ULblStockFisico")
        End Get
    End Property

    Private ReadOnly Property TxtLote() As Control
        Get
            Return Campo(Of Control)("TxtLote")
        End Get
    End Property

    Private ReadOnly Property BtnAceptar() As System.Windows.Forms.Button
        Get
            Return Campo(Of System.Windows.Forms.Button)("BtnAceptar")
        End Get
    End Property

    Private ReadOnly Property NtbUnidadesContadas() As NumericTextBox
        Get
            Return Campo(Of NumericTextBox)("NtbUnidadesContadas")
        End Get
    End Property

    ''' <summary>Types the text into the field and leaves it, as a user does (its Validated runs).</summary>
    Private Sub Escribir(ByVal campo As Control, ByVal texto As String)
        campo.Focus()
        Application.DoEvents()
        campo.Text = texto
        Dim siguiente As Control = If(campo Is NtbUnidadesContadas, TxtLote, DirectCast(NtbUnidadesContadas, Control))
        siguiente.Focus()
        Application.DoEvents()
    End Sub

    Private Sub Contar(ByVal unidades As Double)
        NtbUnidadesContadas.Focus()
        NtbUnidadesContadas.Value = unidades
        Escribir(NtbUnidadesContadas, unidades.ToString())
    End Sub

    ''' <summary>
    ''' Runs the action and answers each modal dialog it opens; the texts they showed (the terminal's
    ''' message, a message box's text, else the dialog's name). The stock detail's movements are kept.
    ''' </summary>
    Private Function Responder(ByVal accion As System.Action, ByVal respuesta As DialogResult, Optional ByVal buscar As String = Nothing) As List(Of String)
        Dim textos As New List(Of String)
        Dim vistos As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If Not f.Modal OrElse Not f.Visible OrElse vistos.Contains(f) Then Continue For
                                       vistos.Add(f)
                                       If buscar IsNot Nothing AndAlso TypeOf f Is Cyrinex.Expertis.Application.ERP.ControlAlm.frmBuscador Then
                                           ' The search as a user runs it: the text typed, Buscar, the first row taken.
                                           textos.Add(f.GetType().Name)
                                           f.Controls.Find("TxtBuscar", True)(0).Text = buscar
                                           DirectCast(f.Controls.Find("BtnBuscar", True)(0), System.Windows.Forms.Button).PerformClick()
                                           Dim grid As Janus.Windows.GridEX.GridEX = DirectCast(f.Controls.Find("GrdResult", True)(0), Janus.Windows.GridEX.GridEX)
                                           mBuscados = DirectCast(grid.DataSource, DataTable)
                                           If grid.RowCount > 0 Then grid.Row = 0
                                           DirectCast(f.Controls.Find("BtnAceptar", True)(0), System.Windows.Forms.Button).PerformClick()
                                           Continue For
                                       End If
                                       Dim campo As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       Dim mensaje As Control() = f.Controls.Find("LblMessage", True)
                                       If campo IsNot Nothing Then
                                           textos.Add(CStr(campo.GetValue(f)))
                                       ElseIf mensaje.Length > 0 Then
                                           textos.Add(mensaje(0).Text)
                                       Else
                                           textos.Add(f.GetType().Name)
                                       End If
                                       If TypeOf f Is Cyrinex.Expertis.Application.ERP.CommonClasses.DetalleActualizacionStock Then
                                           mDetalle = DirectCast(f, Cyrinex.Expertis.Application.ERP.CommonClasses.DetalleActualizacionStock).DataSource
                                       End If
                                       f.DialogResult = respuesta
                                       f.Close()
                                   Next
                               End Sub
        timer.Start()
        Try
            accion()
            Application.DoEvents()
        Finally
            timer.Dispose()
        End Try
        Return textos
    End Function

    Private Shared Function Stock(ByVal articulo As String, ByVal almacen As String) As Double
        Return CDbl(New ArticuloAlmacen().SelOnPrimaryKey(articulo, almacen).Rows(0)("StockFisico"))
    End Function

    Private Shared Function StockLote(ByVal articulo As String, ByVal lote As String, ByVal ubicacion As String) As Double
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", articulo))
        f.Add(New StringFilterItem("IDAlmacen", "C122ALM"))
        f.Add(New StringFilterItem("Lote", lote))
        f.Add(New StringFilterItem("Ubicacion", ubicacion))
        Return CDbl(New ArticuloAlmacenLote().Filter(f).Rows(0)("StockFisico"))
    End Function

    Private Shared Function Movimientos(ByVal articulo As String) As List(Of DataRow)
        Return New HistoricoMovimiento().Filter(New StringFilterItem("IDArticulo", articulo)).Rows.Cast(Of DataRow)().ToList()
    End Function

    ''' <summary>Puts the item's seeded stock back and removes the movements and lots a test made.</summary>
    Private Shared Sub Restaurar(ByVal articulo As String)
        Dim h As New HistoricoMovimiento
        h.Delete(h.Filter(New StringFilterItem("IDArticulo", articulo)))
        Dim aa As New ArticuloAlmacen
        Dim dt As DataTable = aa.Filter(New StringFilterItem("IDArticulo", articulo))
        For Each dr As DataRow In dt.Rows
            Select Case articulo & "/" & dr("IDAlmacen")
                Case "C122-TORN/C122ALM" : dr("StockFisico") = 12.3456
                Case "C122-TORN/C122ALM2" : dr("StockFisico") = 4
                Case "C122-LOTE/C122ALM" : dr("StockFisico") = 8
            End Select
            dr("Inventariado") = False
            dr("FechaUltimoInventario") = DBNull.Value
        Next
        aa.Update(dt)
        Dim l As New ArticuloAlmacenLote
        Dim lotes As DataTable = l.Filter(New StringFilterItem("IDArticulo", articulo))
        For Each dr As DataRow In lotes.Rows
            Select Case CStr(dr("Lote"))
                Case "L-A" : dr("StockFisico") = 5
                Case "L-B" : dr("StockFisico") = 3
                Case Else
                    Dim f As New Filter
                    f.Add(New StringFilterItem("IDArticulo", articulo))
                    f.Add(New StringFilterItem("Lote", dr("Lote")))
                    l.Delete(l.Filter(f))
            End Select
        Next
        Dim cambios As DataTable = lotes.GetChanges(DataRowState.Modified)
        If cambios IsNot Nothing Then l.Update(cambios)
    End Sub

#End Region

End Class
