' 002 AlbaranVenta, the note screen's events (MALB, over the seeded note AV-V002-1 of customer V002CLI):
' its "Dirección de Envio" search offers the customer's shipping addresses only and the one chosen is
' saved as the note's (db/app/seed/51_002_AlbaranVenta.sql), and the lines' context menu offers the
' order of a line only where the line comes from one.
<TestFixture()> Public Class AlbaranVentaEventosTests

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

    Private Shared Function Albaran() As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MALB"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDAlbaran}))
        Return form
    End Function

    <Test()> Public Sub LaDireccionDeEnvioSeBuscaEntreLasDelClienteYSeGuardaEnElAlbaran()
        Dim form As SimpleMnto = Albaran()
        ' On the shipping tab, where the note's address shows.
        Pantallas.Campo(Of Janus.Windows.UI.Tab.UITab)(form, "TabAlbaranes").SelectedTab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITabPage)(form, "TabPageEnvios")
        Application.DoEvents()
        Dim ofrecidas As New List(Of String)
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' The user runs the action; in the search it opens, the addresses its filter gives are
        ' listed and the first is chosen.
        Pantallas.Accion(form, "Dirección de Envio",
            Function(f As Form, texto As String)
                Dim filtro As New AdvSearchFilterEventArgs(New Filter)
                GetType(AdvancedSearch).GetMethod("OnSetPredefinedFilter", flags).Invoke(f, New Object() {filtro})
                Dim dt As DataTable = New ClienteDireccion().Filter(filtro.Filter)
                ofrecidas.AddRange(From r As DataRow In dt.Rows Select CStr(r("IDDireccion")))
                GetType(AdvancedSearch).GetMethod("OnSelectionChanged", flags).Invoke(f, New Object() {New AdvSearchSelectionChangedEventArgs(dt)})
                Return DialogResult.OK
            End Function)

        CollectionAssert.AreEquivalent({"990027"}, ofrecidas, "the customer's shipping address, not its invoicing one nor another customer's")
        Pantallas.SinMensajes(Sub() form.UpdateData())
        Assert.AreEqual(990027, CInt(New AlbaranVentaCabecera().SelOnPrimaryKey(IDAlbaran).Rows(0)("IDDireccion")))
    End Sub

    <Test()> Public Sub ElMenuDeUnaLineaOfreceSuPedidoSoloSiLaLineaVieneDeUno()
        Dim form As SimpleMnto = Albaran()
        Dim lineas As Grid = Pantallas.Campo(Of Grid)(form, "GridLineaAlbaran")
        lineas.Row = 0
        Dim abrirPedido As Janus.Windows.UI.CommandBars.UICommand = lineas.UiCommandManager1.ContextMenus("LinesContextMenu").Commands("Abrir Pedido Venta")
        Dim clicDerecho As System.Action = Sub() GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                                                     .Invoke(lineas, New Object() {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})

        clicDerecho()
        Assert.AreEqual(Janus.Windows.UI.InheritableBoolean.False, abrirPedido.Visible, "the seeded line comes from no order")

        DirectCast(lineas.DataSource, DataTable).Rows(0)("IDPedido") = 990025
        clicDerecho()
        Assert.AreEqual(Janus.Windows.UI.InheritableBoolean.True, abrirPedido.Visible)
    End Sub

End Class
