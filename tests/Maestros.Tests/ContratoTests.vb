' 135 Contrato: the purchase contracts (MntoContrato) opened from their menu item (Maestros >
' Compras); the checks of a contract line and the lock of the supplier once the contract has lines.
<TestFixture()> Public Class ContratoTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        Dialogos.Vigilar()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Dialogos.DejarDeVigilar()
        ShellSession.Close()
    End Sub

    Private Shared Function Contratos() As Cyrinex.Expertis.Engine.BE.BusinessHelper
        Return Cyrinex.Expertis.Engine.BE.BusinessHelper.CreateBusinessObject("ContratoCabecera")
    End Function

    Private Shared Sub Ir(ByVal form As SimpleMnto, ByVal id As String)
        form.GotoRecord(id, New StringFilterItem("IDContrato", id))
        Application.DoEvents()
    End Sub

    ' A contract with its lines; a new one is saved through the form.
    <Test()> Public Sub MntoContratoMuestraUnContratoConSusLineasYGuardaUnoNuevo()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MCONTRATO"), SimpleMnto)
        Try
            Ir(form, "CT135-1")
            Assert.AreEqual("CT135-1", form.CurrentRow("IDContrato"))
            Dim lineas As Grid = Dialogos.Control(Of Grid)(form, "GridContrato")
            Assert.AreEqual(1, lineas.RowCount)
            Assert.AreEqual("C135ART", lineas.GetRow(0).Cells("IDArticulo").Value)

            form.NewRow.PerformClick()
            Application.DoEvents()
            form.CurrentRow("IDContrato") = "CT135-9"
            form.CurrentRow("DescContrato") = "Contrato de prueba"
            form.CurrentRow("IDProveedor") = "C135PROV"
            form.CurrentRow("IDMoneda") = "EUR"
            form.UpdateData()

            Dim saved As DataTable = Contratos().SelOnPrimaryKey("CT135-9")
            Assert.AreEqual("C135PROV", saved.Rows(0)("IDProveedor"))
        Finally
            Dim c As Cyrinex.Expertis.Engine.BE.BusinessHelper = Contratos()
            Dim dt As DataTable = c.SelOnPrimaryKey("CT135-9")
            If dt.Rows.Count > 0 Then c.Delete(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The currency of a contract with lines changed on the screen and saved: its lines' prices are
    ' taken to the new currency too (0.05 EUR at 0.9 EUR the dollar).
    <Test()> Public Sub CambiarLaMonedaDeUnContratoConLineasConvierteSusPrecios()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MCONTRATO"), SimpleMnto)
        Try
            Ir(form, "CT135-1")
            form.CurrentRow("IDMoneda") = "USD"
            form.UpdateData()
            Dim lineas As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("tbContratoLinea", New StringFilterItem("IDContrato", "CT135-1"))
            Assert.AreEqual(0.0556, CDbl(lineas.Rows(0)("Precio")), 0.000001)
        Finally
            ShellSession.CloseForms()
            Dim c As Cyrinex.Expertis.Engine.BE.BusinessHelper = Contratos()
            Dim dt As DataTable = c.SelOnPrimaryKey("CT135-1")
            dt.Rows(0)("IDMoneda") = "EUR"
            dt.Rows(0)("CambioA") = 1
            dt.Rows(0)("CambioB") = 1
            c.Update(dt)
            Dim l As Cyrinex.Expertis.Engine.BE.BusinessHelper = Cyrinex.Expertis.Engine.BE.BusinessHelper.CreateBusinessObject("ContratoLinea")
            dt = l.Filter(New StringFilterItem("IDContrato", "CT135-1"))
            dt.Rows(0)("Precio") = 0.05
            l.Update(dt)
        End Try
    End Sub

    ' A line needs its article, unit and dates, and a quantity other than zero; a full line is
    ' saved with the contract.
    <Test()> Public Sub UnaLineaNecesitaArticuloFechasYCantidad()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MCONTRATO"), SimpleMnto)
        Dim lineas As Grid = Dialogos.Control(Of Grid)(form, "GridContrato")
        Try
            Ir(form, "CT135-2")
            lineas.MoveToNewRecord()
            ' What a user leaves in the cell the new row starts in (the article).
            lineas.SetValue(lineas.CurrentColumn, DBNull.Value)
            lineas.SetValue("DescArticulo", "Sin artículo")
            Dim mensajes As List(Of String) = Dialogos.Responder(Sub() lineas.UpdateData())
            CollectionAssert.AreEqual({"El Artículo, la Unidad de Compra, la Fecha Inicio y Fecha Fin son datos obligatorios."}, mensajes)

            lineas.SetValue("IDArticulo", "C135ART")
            lineas.SetValue("IDUdCompra", "UD")
            lineas.SetValue("FechaInicioContrato", New Date(2026, 3, 1))
            lineas.SetValue("FechaFinContrato", New Date(2026, 6, 30))
            lineas.SetValue("QContratada", 0)
            mensajes = Dialogos.Responder(Sub() lineas.UpdateData())
            CollectionAssert.AreEqual({"La cantidad no puede ser cero."}, mensajes)

            lineas.SetValue("QContratada", 250)
            CollectionAssert.IsEmpty(Dialogos.Responder(Sub() lineas.UpdateData()))
            form.UpdateData()
            Dim guardadas As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("tbContratoLinea", New StringFilterItem("IDContrato", "CT135-2"))
            Assert.AreEqual(1, guardadas.Rows.Count)
            Assert.AreEqual(250.0, CDbl(guardadas.Rows(0)("QContratada")))
        Finally
            lineas.CancelCurrentEdit()
            Dim l As Cyrinex.Expertis.Engine.BE.BusinessHelper = Cyrinex.Expertis.Engine.BE.BusinessHelper.CreateBusinessObject("ContratoLinea")
            Dim dt As DataTable = l.Filter(New StringFilterItem("IDContrato", "CT135-2"))
            If dt.Rows.Count > 0 Then l.Delete(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The supplier can be changed on a contract shown; once lines are being added to it, only while
    ' it has none.
    <Test()> Public Sub ElProveedorSeBloqueaAlAnadirLineas()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MCONTRATO"), SimpleMnto)
        Dim lineas As Grid = Dialogos.Control(Of Grid)(form, "GridContrato")
        Try
            Dim proveedor As System.Windows.Forms.Control = Dialogos.Control(Of System.Windows.Forms.Control)(form, "AdvIDProveedor")
            Ir(form, "CT135-1")
            Assert.IsTrue(proveedor.Enabled)

            lineas.MoveToNewRecord()
            lineas.SetValue(lineas.CurrentColumn, "C135ART")
            lineas.SetValue("IDUdCompra", "UD")
            lineas.SetValue("FechaInicioContrato", New Date(2026, 3, 1))
            lineas.SetValue("FechaFinContrato", New Date(2026, 6, 30))
            lineas.SetValue("QContratada", 10)
            lineas.UpdateData()
            Application.DoEvents()
            Assert.AreEqual(RecordsState.Modified, form.RecordsState)
            Assert.IsFalse(proveedor.Enabled)
        Finally
            Dialogos.Responder(Sub() ShellSession.CloseForms(), DialogResult.No)
        End Try
    End Sub

    ' The code typed on a line that is no article of the list: the article of that id, else of that
    ' supplier's reference; none found, no article.
    <Test()> Public Sub ElArticuloTecleadoSeBuscaPorCodigoOReferenciaDelProveedor()
        Assert.AreEqual("C135ART", ExpertisApp.ExecuteTask(Of String, AlbaranCompraLinea.DataBuscarArt)(AddressOf AlbaranCompraLinea.BuscarArticulo, "C135ART").IDArticulo)
        Assert.AreEqual("C135ART", ExpertisApp.ExecuteTask(Of String, AlbaranCompraLinea.DataBuscarArt)(AddressOf AlbaranCompraLinea.BuscarArticulo, "LEV-M6").IDArticulo)
        Assert.IsNull(ExpertisApp.ExecuteTask(Of String, AlbaranCompraLinea.DataBuscarArt)(AddressOf AlbaranCompraLinea.BuscarArticulo, "NO-EXISTE").IDArticulo)
    End Sub

End Class
