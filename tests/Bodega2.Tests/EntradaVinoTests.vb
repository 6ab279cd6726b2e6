' 005 Bodega: the wine entries (Bodega > Vendimia > Entradas de Vino, BDGENTVIN), the wine they put into
' deposits, their query (BDGCIENTVIN) and the contracts' wine entries query (BDGCICONTRATO).
Partial Public Class BodegaMaestrosTests

    ''' <summary>
    ''' The seeded entry shows with its contract; a new entry of 800 l into D005E (the deposit line takes the
    ''' entry's quantity) is saved and its wine stands in the deposit; deleting the entry takes it out again.
    ''' </summary>
    <Test()> Public Sub EntradaVinoGuardaSuDepositoYElVinoEntraEnElDeposito()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGENTVIN"), SimpleMnto)
        Dim nEntrada As Object = Nothing
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {900701}))
            Application.DoEvents()
            Assert.AreEqual("CT005-1", form.CurrentRow("NContrato"))
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "NewRow"))
            nEntrada = form.CurrentRow("NEntrada")
            form.CurrentRow("IDProveedor") = "B005PROV"
            form.CurrentRow("IDArticulo") = "B005-GRANEL"
            form.CurrentRow("Lote") = "EV-T1"
            Dim cantidad As NumericTextBox = Pantallas.Control(Of NumericTextBox)(form, "nbxCantidad")
            cantidad.Text = "800"
            Pantallas.Salir(cantidad)
            Dim depositos As Grid = Pantallas.Control(Of Grid)(form, "GridDepositos")
            ' The deposits' grid, entered, takes the header's item and lot for its new line.
            depositos.Focus()
            Application.DoEvents()
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(depositos, -1, "IDDeposito", "D005E"))
            Assert.AreEqual(800, CDbl(CType(depositos.DataSource, DataTable).Rows(0)("Cantidad")))
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "Ok"))

            Dim linea As DataRow = New BdgEntradaVinoDeposito().Filter(New NumberFilterItem("NEntrada", nEntrada)).Rows(0)
            Assert.AreEqual("B005-GRANEL", linea("IDArticulo"))
            Assert.AreEqual("EV-T1", New BdgVino().SelOnPrimaryKey(linea("IDVino")).Rows(0)("Lote"))
            Assert.AreEqual(800, CDbl(New BdgDepositoVino().SelOnPrimaryKey("D005E", linea("IDVino")).Rows(0)("Cantidad")))
            Assert.AreEqual(800, CDbl(New BdgDeposito().SelOnPrimaryKey("D005E").Rows(0)("Ocupacion")))

            Pantallas.Responder(Sub() Pantallas.Comando(form, "Delete"), DialogResult.Yes)
            Assert.AreEqual(0, New BdgEntradaVino().SelOnPrimaryKey(nEntrada).Rows.Count)
            Assert.AreEqual(0, New BdgDepositoVino().SelOnPrimaryKey("D005E", linea("IDVino")).Rows.Count)
            Assert.AreEqual(0, CDbl(New BdgDeposito().SelOnPrimaryKey("D005E").Rows(0)("Ocupacion")))
        Finally
            Pantallas.Cerrar()
            If nEntrada IsNot Nothing AndAlso Not IsDBNull(nEntrada) Then
                Dim bo As New BdgEntradaVino
                Dim dt As DataTable = bo.SelOnPrimaryKey(nEntrada)
                If dt.Rows.Count > 0 Then bo.Delete(dt)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The contracts' query lists the seeded entry with its contract, and its "Ver Entrada Vino" opens it; the
    ''' entries query, by its supplier, lists it among those whose wine is still to go into deposits.
    ''' </summary>
    <Test()> Public Sub ConsultasDeEntradasDeVinoMuestranLaEntradaYLaAbren()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCICONTRATO"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            form.Grid.Row = Pantallas.Fila(form.Grid, "NEntrada", "900701")
            Assert.AreEqual("CT005-1", CStr(form.Grid.GetValue("NContrato")))
            Dim ver As Cyrinex.Expertis.Engine.UI.Action = form.Grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(a) a.ActionName = "Ver Entrada Vino")
            Pantallas.SinMensajes(Sub() ver.ActionSub.Invoke())
            Dim entrada As SimpleMnto = Application.OpenForms.OfType(Of SimpleMnto)().First(Function(f) f.GetType().Name = "BdgEntradaVino")
            Assert.AreEqual(900701, CInt(entrada.CurrentRow("NEntrada")))

            Dim gestion As CIMnto = DirectCast(Pantallas.Abrir("BDGCIENTVIN"), CIMnto)
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(gestion, "cmbDepositoPendiente").Value = 1
            Pantallas.SinMensajes(Sub() Pantallas.Control(Of AdvSearch)(gestion, "FwiIDProveedorD").Text = "B005PROV")
            Pantallas.SinMensajes(Sub() Pantallas.Control(Of AdvSearch)(gestion, "FwiIDProveedorH").Text = "B005PROV")
            Pantallas.SinMensajes(Sub() Pantallas.Comando(gestion, "ExecuteQuery"))
            Assert.IsTrue(CBool(gestion.Grid.GetRow(Pantallas.Fila(gestion.Grid, "NEntrada", "900701")).Cells("DepositosPendiente").Value))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>An entry with a negative quantity is refused ("Cantidad no válida") and stays unsaved.</summary>
    <Test()> Public Sub EntradaVinoConCantidadNegativaNoSeGuarda()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGENTVIN"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "NewRow"))
            Dim nEntrada As Object = form.CurrentRow("NEntrada")
            form.CurrentRow("IDProveedor") = "B005PROV"
            Dim cantidad As NumericTextBox = Pantallas.Control(Of NumericTextBox)(form, "nbxCantidad")
            cantidad.Text = "-5"
            Pantallas.Salir(cantidad)
            CollectionAssert.AreEqual(New String() {"Cantidad no válida"}, Pantallas.Responder(Sub() Pantallas.Comando(form, "Ok")))
            Assert.AreEqual(0, New BdgEntradaVino().SelOnPrimaryKey(nEntrada).Rows.Count)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
