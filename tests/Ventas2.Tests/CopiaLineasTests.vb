' 047 PedidoVenta and 077 Negocio: the sales order screen (MPED) copies whole lines of an order with
' Ctrl+C and pastes them with Ctrl+V into a new order, which hands them to ProcesoCopiaLineas.Copiar
' (vNegDatosCopiaPedidoVentaLinea); over the seeded order PV077-1 of customer CL077CLI, two lines of
' two articles (db/app/seed/70_077_CopiaLineas.sql).
<TestFixture()> Public Class CopiaLineasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>Keys pressed on the grid, as the user presses them there.</summary>
    Private Shared Sub Tecla(ByVal grid As Grid, ByVal teclas As Keys)
        GetType(System.Windows.Forms.Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, New Object() {New KeyEventArgs(teclas)})
        Application.DoEvents()
    End Sub

    ''' <summary>The grid's whole rows selected by their row headers, with no current column.</summary>
    Private Shared Sub SeleccionarFilas(ByVal grid As Grid)
        Pantallas.Campo(Of DataGridView)(grid, "dgv").CurrentCell = Nothing
        grid.SelectAll()
    End Sub

    ' The new order is saved and takes the copied lines: their articles and quantities, numbered after
    ' its own; the screen shows them.
    <Test()> Public Sub LasLineasCopiadasSePeganEnElPedidoNuevo()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MPED"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {9650001}))
            Dim grid As Grid = Pantallas.Campo(Of Grid)(form, "gridLineaPedido")
            SeleccionarFilas(grid)
            Tecla(grid, Keys.Control Or Keys.C)

            Pantallas.SinMensajes(Sub() form.GetType().GetMethod("AddNewRecord", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(form, Nothing))
            Dim id As Integer = CInt(form.CurrentRow("IDPedido"))
            form.CurrentRow("IDCliente") = "CL077CLI"
            form.CurrentRow("IDCondicionPago") = "CL077"
            SeleccionarFilas(grid)
            Pantallas.SinMensajes(Sub() Tecla(grid, Keys.Control Or Keys.V))

            Dim pegadas As DataTable = New PedidoVentaLinea().Filter(New NumberFilterItem("IDPedido", id), "IDOrdenLinea")
            Assert.AreEqual(New String() {"CL077-ART1", "CL077-ART2"}, (From r As DataRow In pegadas.Rows Select CStr(r("IDArticulo"))).ToArray())
            Assert.AreEqual(New Double() {12, 5}, (From r As DataRow In pegadas.Rows Select CDbl(r("QPedida"))).ToArray())
            Assert.AreEqual(New Integer() {1, 2}, (From r As DataRow In pegadas.Rows Select CInt(r("IDOrdenLinea"))).ToArray())
            Assert.AreEqual(New Double() {36, 35}, (From r As DataRow In pegadas.Rows Select CDbl(r("Importe"))).ToArray())
            Assert.AreEqual(id, CInt(form.CurrentRow("IDPedido")))
            CollectionAssert.AreEquivalent({"CL077-ART1", "CL077-ART2"}, Pantallas.Columna(grid, "IDArticulo"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
