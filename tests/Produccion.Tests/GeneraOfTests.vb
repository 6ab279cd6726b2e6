' 045 work orders made from the screens that join the menu: the pending lines of a sales
' order (MntoGeneraOfDePedido, MGENOFPEDIDO) handed to the orders to create (MntoOrdenesACrear,
' MGOFSDC), and the components made in the factory of an order (MntoOFsComponentes, GENOFCOMP, as the
' order's screen opens it), each over its own article made in the factory.
<TestFixture()> Public Class GeneraOfTests

    Private mAlmacen As String
    Private mCentro As String

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        MonedaInterna()
        mAlmacen = Almacen()
        mCentro = Centro(30)
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Function Fabricado(ByVal componente As String, ByVal cantidad As Double) As String
        Return ArticuloFabricado(mAlmacen, enumofParametrosSalida.SalidaPrimeraOperacion, enumofParametrosEntrada.EntradaPorParte, 0, _
                                 New Object() {componente, cantidad}, New String() {mCentro})
    End Function

    Private Shared Function Abierta(ByVal [alias] As String) As Cyrinex.Expertis.Engine.UI.CIMnto
        Return ShellSession.Shell.MdiChildren.OfType(Of Cyrinex.Expertis.Engine.UI.CIMnto)().Single(Function(f) f.ProgramInfo IsNot Nothing AndAlso f.ProgramInfo.Alias = [alias])
    End Function

    ' Yes to the creation, no to opening the order made.
    Private Shared Function SinAbrirLaOrden(ByVal f As System.Windows.Forms.Form, ByVal texto As String) As System.Windows.Forms.DialogResult
        If texto IsNot Nothing AndAlso texto.StartsWith("¿Desea abrir") Then Return System.Windows.Forms.DialogResult.No
        Return System.Windows.Forms.DialogResult.Yes
    End Function

    ' A line of 12 to serve, with no stock and no order in the factory, is 12 to make; the orders to
    ' create make its order, whose origin is the sales order.
    <Test()> Public Sub LaLineaPendienteDeUnPedidoPasaALasOrdenesACrearQueCreanSuOrden()
        Dim art As String = Fabricado(Componente(mAlmacen, 100, 2), 1)
        Dim idPedido As Integer = NuevoID(), idLinea As Integer = NuevoID()
        Using TestSession.EnterCall()
            AdminData.Execute(String.Format("INSERT INTO tbPedidoVentaCabecera (IDPedido, NPedido, FechaPedido, IDCliente) VALUES ({0}, 'PV{0}', '{1:yyyy-MM-dd}', 'P50CLI')", idPedido, Today), ExecuteCommand.NonQuery)
            AdminData.Execute(String.Format("INSERT INTO tbPedidoVentaLinea (IDLineaPedido, IDPedido, IDArticulo, IDAlmacen, QPedida, QServida, Estado, FechaEntrega) VALUES ({0}, {1}, '{2}', '{3}', 12, 0, 0, '{4:yyyy-MM-dd}')", _
                                            idLinea, idPedido, art, mAlmacen, Today.AddDays(30)), ExecuteCommand.NonQuery)
        End Using
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("MGENOFPEDIDO"), Cyrinex.Expertis.Engine.UI.CIMnto)
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "AdvArticulo").Value = art
            Pantallas.SinMensajes(Sub() form.Execute())
            CollectionAssert.AreEqual({art}, Pantallas.Columna(form.Grid, "IDArticulo"))
            Pantallas.Marcar(form, "IDArticulo", art)
            Assert.AreEqual(12, CDbl(form.Grid.GetRow(0).Cells("QFabricar").Value))

            Pantallas.Accion(form, "Crear Ordenes", Function(f, t) System.Windows.Forms.DialogResult.Yes)
            ' A quantity typed in the orders to create works its dates out again, and is the order's.
            Dim crear As Cyrinex.Expertis.Engine.UI.CIMnto = Abierta("MGOFSDC")
            crear.Grid.GetRow(0).Cells("FechaFin").Value = DBNull.Value
            Pantallas.Escribir(crear.Grid, 0, "QFabricar", "20")
            Assert.AreEqual(Today.AddDays(30), CDate(crear.Grid.GetRow(0).Cells("FechaFin").Value), "no lead time: it ends on its delivery date")
            Pantallas.Accion(crear, "Generar Ordenes", AddressOf SinAbrirLaOrden)

            Dim ordenes As DataTable = New OrdenFabricacion().Filter(New StringFilterItem("IDArticulo", art))
            Assert.AreEqual(1, ordenes.Rows.Count)
            Assert.AreEqual(20, CDbl(ordenes.Rows(0)("QFabricar")))
            Dim origen As DataTable = New OrdenFabricacionOrigen().Filter(New NumberFilterItem("IDOrden", ordenes.Rows(0)("IDOrden")))
            Assert.AreEqual("PV" & idPedido, origen.Rows(0)("NOrigen"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ' An order of 4 tables whose board (3 a table) is made in the factory explodes into 12 boards to
    ' make; their order is made from the order's components, and the explosion then has none left to make.
    <Test()> Public Sub LaExplosionDeLaOrdenCreaLaOrdenDeSuComponenteFabricado()
        Dim tablero As String = Fabricado(Componente(mAlmacen, 100, 2), 2)
        Dim mesa As String = Fabricado(tablero, 3)
        Dim orden As DataRow = OrdenCreada(CrearOF(mesa, mAlmacen, 4, enumofoTipoOrigen.ofPedido, "PV-COMP"))
        Try
            Dim params As New Hashtable
            params.Add("IDOrden", orden("IDOrden"))
            params.Add("NOrden", orden("NOrden"))
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = Nothing
            Pantallas.SinMensajes(Sub() form = DirectCast(Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("GENOFCOMP", Nothing, params), Cyrinex.Expertis.Engine.UI.CIMnto))
            CollectionAssert.AreEqual({tablero}, Pantallas.Columna(form.Grid, "IDComponente"))
            Assert.AreEqual(12, CDbl(form.Grid.GetRow(0).Cells("QAFabricar").Value))
            Pantallas.Marcar(form, "IDComponente", tablero)

            Pantallas.Accion(form, "Ejecutar Proceso", AddressOf SinAbrirLaOrden)

            Dim ordenes As DataTable = New OrdenFabricacion().Filter(New StringFilterItem("IDArticulo", tablero))
            Assert.AreEqual(1, ordenes.Rows.Count)
            Assert.AreEqual(12, CDbl(ordenes.Rows(0)("QFabricar")))
            Assert.AreEqual(0, CDbl(form.Grid.GetRow(0).Cells("QAFabricar").Value))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
