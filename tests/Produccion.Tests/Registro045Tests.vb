' 045 MntoExplosionOrdenes (MEXPLOSIONOF): an order moved to with the navigator shows its explosion, the
' tree of the orders made from it (their parent order, OFOrigen), and an order chosen for the implosion
' the orders it was made from.
<TestFixture()> Public Class Registro045Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Sub Padre(ByVal idOrden As Integer, ByVal padre As Object)
        Dim bo As New OrdenFabricacion
        Dim dt As DataTable = bo.SelOnPrimaryKey(idOrden)
        dt.Rows(0)("OFOrigen") = padre
        bo.Update(dt)
    End Sub

    <Test()> Public Sub UnaOrdenMuestraLasOrdenesHechasDeEllaYDeLasQueSale()
        Padre(990460, "990450")
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MEXPLOSIONOF"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {990450}))
            Dim arbol As System.Windows.Forms.TreeView = Pantallas.Control(Of System.Windows.Forms.TreeView)(form, "TvOrdenes")
            StringAssert.StartsWith("Orden: OF045-0001,", arbol.Nodes(0).Text)
            StringAssert.StartsWith("Orden: OF045-0002,", arbol.Nodes(0).Nodes(0).Text)

            Dim implosion As Object = Pantallas.Control(Of System.Windows.Forms.Control)(form, "AdvOFOrigenImplosion")
            implosion.Value = 990460
            form.GetType().GetMethod("PintarOrdenesImplosion", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)
            arbol = Pantallas.Control(Of System.Windows.Forms.TreeView)(form, "TvImplosion")
            StringAssert.StartsWith("Orden: OF045-0001,", arbol.Nodes(0).Nodes(0).Text)
        Finally
            Padre(990460, DBNull.Value)
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
