' 194 ProgramaCompra: the purchase programme screen (MntoProgramaCompra, Compras > Programas >
' Programas de Compra), the confirmation of programme lines into purchase orders
' (CIConfProgramaCompra) and the history of the lines' changes (MntoHistProg), over the seeded
' programme P194-0001 of supplier P194PROV (db/app/seed/50_194_ProgramaCompra.sql).
<TestFixture()> Public Class ProgramaCompraPantallasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Control(Of T As System.Windows.Forms.Control)(ByVal form As System.Windows.Forms.Form, ByVal name As String) As T
        Return DirectCast(form.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), T)
    End Function

    <Test()> Public Sub MntoProgramaCompraMuestraElProgramaConSusLineasYGuardaSuTexto()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MNTPROGCOMP"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Dim cab As New ProgramaCompraCabecera
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"P194-0001"}))
            Assert.AreEqual("P194PROV", form.CurrentRow("IDProveedor"))
            Assert.AreEqual("Aceros del Sur S.A.", form.CurrentRow("RazonSocial"))
            CollectionAssert.AreEquivalent({"991941", "991942"}, Pantallas.Columna(Control(Of Janus.Windows.GridEX.GridEX)(form, "jngLineaPrograma"), "IDLineaPrograma"))

            form.CurrentRow("Texto") = "Entregas quincenales"
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Assert.AreEqual("Entregas quincenales", cab.SelOnPrimaryKey("P194-0001").Rows(0)("Texto"))

            ' "Ver Plan de Entrega": the programme's delivery plan by month opens for it.
            Dim accion As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Ver Plan de Entrega")
            Dim textos As List(Of String) = Pantallas.Responder(Sub() accion.ActionSub.Invoke())
            Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
            StringAssert.Contains("[Nº Programa: P194-0001 - P194PROV]", textos(0))
        Finally
            Dim dt As DataTable = cab.SelOnPrimaryKey("P194-0001")
            dt.Rows(0)("Texto") = "Programa anual de chapa"
            cab.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The work order typed on a line of PG046-1 (db/app/seed/70_046_PedidoCompraBusquedas.sql) is found
    ' among the operations of the orders of the line's article (vFrmSearchArticuloOrdenRuta), and the
    ' line takes the order, its operation and sequence.
    <Test()> Public Sub LaOrdenDeFabricacionDeLaLineaLeDaSuOperacion()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MNTPROGCOMP"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"PG046-1"}))
            Dim grid As Janus.Windows.GridEX.GridEX = Control(Of Janus.Windows.GridEX.GridEX)(form, "jngLineaPrograma")
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(grid, 0, "NOrden", "OF045-0001"))
            Assert.AreEqual(990450, CInt(grid.GetValue("IDOrden")))
            Assert.AreEqual(990452, CInt(grid.GetValue("IDOrdenRuta")))
            Assert.AreEqual(10, CInt(grid.GetValue("Secuencia")))
        Finally
            Pantallas.Responder(Sub() ShellSession.CloseForms(), System.Windows.Forms.DialogResult.No)
        End Try
    End Sub

    <Test()> Public Sub CIConfProgramaCompraPideLaLineaMarcadaAlProveedorDelPrograma()
        Dim prg As String = Programas.Nuevo("P194PROV")
        Dim idLinea As Integer = Programas.Linea(prg, "P194-ART", 30, 2.5, 10)
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("CICONFPROGC"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim lineas As List(Of String) = Pantallas.Columna(form.Grid, "IDLineaPrograma")
            CollectionAssert.Contains(lineas, CStr(idLinea))
            CollectionAssert.Contains(lineas, "991941")

            form.Grid.CheckRecord(lineas.IndexOf(CStr(idLinea)))
            Dim accion As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Generar Pedido Compra")
            Pantallas.Responder(Sub() accion.ActionSub.Invoke())

            Dim lp As DataTable = New PedidoCompraLinea().Filter(New NumberFilterItem("IDLineaPrograma", idLinea))
            Assert.AreEqual(1, lp.Rows.Count)
            Assert.AreEqual(30, lp.Rows(0)("QPedida"), "the quantity still to confirm")
            Assert.AreEqual("P194PROV", New PedidoCompraCabecera().SelOnPrimaryKey(lp.Rows(0)("IDPedido")).Rows(0)("IDProveedor"))
            Dim l As DataRow = New ProgramaCompraLinea().SelOnPrimaryKey(idLinea).Rows(0)
            Assert.AreEqual(30, l("QConfirmada"))
            Assert.AreEqual(CInt(enumplEstadoLinea.plConfirmada), CInt(l("Confirmada")))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoHistProgMuestraElCambioDeCantidadDeUnaLinea()
        Dim prg As String = Programas.Nuevo("P194PROV")
        Dim idLinea As Integer = Programas.Linea(prg, "P194-ART", 12, 2.5, 0)
        Dim lin As New ProgramaCompraLinea
        Dim dt As DataTable = lin.SelOnPrimaryKey(idLinea)
        dt.Rows(0)("QPrevista") = 20
        lin.Update(dt)

        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("MHISTPROGC"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim i As Integer = Pantallas.Columna(form.Grid, "IDLineaPrograma").IndexOf(CStr(idLinea))
            Assert.GreaterOrEqual(i, 0)
            Assert.AreEqual(12, CDbl(form.Grid.GetRow(i).Cells("CantidadAntigua").Value))
            Assert.AreEqual(20, CDbl(form.Grid.GetRow(i).Cells("CantidadNueva").Value))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class

''' <summary>Purchase programmes made for a test through their business objects.</summary>
Public NotInheritable Class Programas

    ''' <summary>A new active programme of the supplier, numbered by the programmes' counter.</summary>
    Public Shared Function Nuevo(ByVal IDProveedor As String) As String
        Dim cab As New ProgramaCompraCabecera
        Dim dt As DataTable = cab.AddNewForm()
        dt.Rows(0)("IDProveedor") = IDProveedor
        dt.Rows(0)("IDMoneda") = "EUR"
        dt = cab.Update(dt)
        Return CStr(dt.Rows(0)("IDPrograma"))
    End Function

    ''' <summary>A line of the programme for the article, quantity, price and first discount, delivered in a month.</summary>
    Public Shared Function Linea(ByVal IDPrograma As String, ByVal IDArticulo As String, ByVal q As Double, ByVal precio As Double, ByVal dto1 As Double) As Integer
        Dim lin As New ProgramaCompraLinea
        Dim dt As DataTable = lin.AddNew()
        Dim dr As DataRow = dt.NewRow()
        dr("IDPrograma") = IDPrograma
        dr("IDArticulo") = IDArticulo
        dr("DescArticulo") = IDArticulo
        dr("IDUdMedida") = "KG"
        dr("FechaEntrega") = Date.Today.AddMonths(1)
        dr("QPrevista") = q
        dr("Precio") = precio
        dr("Dto1") = dto1
        dr("UdValoracion") = 1
        dr("Factor") = 1
        dt.Rows.Add(dr)
        dt = lin.Update(dt)
        Return CInt(dt.Rows(0)("IDLineaPrograma"))
    End Function

End Class
