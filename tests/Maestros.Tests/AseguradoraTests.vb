' 131 Aseguradora: the insurers, reasons of no insurance and kinds of risk change (their screens
' opened from Maestros > Riesgo de clientes), the customers' risk history (also opened from the
' customer with its CIF), the insured customers, their collections and the customers whose risk is
' exceeded, and the insured risk by term at a date.
<TestFixture()> Public Class AseguradoraTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        Dialogos.Vigilar()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Dialogos.DejarDeVigilar()
        ShellSession.Close()
    End Sub

    Private Shared Function Valores(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal campo As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(campo).Value)).ToList()
    End Function

    Private Shared Sub MuestraYGuarda(ByVal [alias] As String, ByVal entidad As String, ByVal clave As String, ByVal sembrado As String,
                                      ByVal descripcion As String)
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram([alias]), GridMnto)
        Dim bo As Cyrinex.Expertis.Engine.BE.BusinessHelper = Cyrinex.Expertis.Engine.BE.BusinessHelper.CreateBusinessObject(entidad)
        Try
            CollectionAssert.Contains(Valores(form.Grid, clave), sembrado)
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim row As DataRow = data.NewRow()
            row(clave) = "TST"
            row(descripcion) = "Prueba de " & [alias]
            data.Rows.Add(row)
            form.UpdateData()
            Assert.AreEqual("Prueba de " & [alias], bo.SelOnPrimaryKey("TST").Rows(0)(descripcion))
        Finally
            Dim dt As DataTable = bo.SelOnPrimaryKey("TST")
            If dt.Rows.Count > 0 Then bo.Delete(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoAseguradoraMuestraYGuarda()
        MuestraYGuarda("ASEG", "Aseguradora", "IDAseguradora", "AS131", "DescAseguradora")
    End Sub

    <Test()> Public Sub MntoMotivosNoAseguradoMuestraYGuarda()
        MuestraYGuarda("MMOTIVONOASEG", "MotivoNoAsegurado", "IDMotivo", "M131", "DescMotivo")
    End Sub

    <Test()> Public Sub MntoTipoModificacionRiesgoMuestraYGuarda()
        MuestraYGuarda("MTIPOMODRIESGO", "TipoModificacionRiesgo", "IDTipoModificacion", "SOL131", "DescTipoModificacion")
    End Sub

    ' Opened from the customer (its id and CIF given), the history of its risk shows at once.
    <Test()> Public Sub CIHistoricoRiesgoClienteMuestraElDelClienteDado()
        Dim params As New Hashtable
        params.Add("IDCliente", "C131CLI")
        params.Add("CIFCliente", "B13100001")
        Dim form As CIMnto = DirectCast(ExpertisApp.OpenForm("CIHISTRGO", Nothing, params), CIMnto)
        Application.DoEvents()
        Try
            CollectionAssert.AreEqual({"AS131"}, Valores(form.Grid, "IDAseguradora"))
            Assert.AreEqual(1000.0, CDbl(form.Grid.GetRow(0).Cells("RiesgoConcedido").Value))
            Assert.IsFalse(Dialogos.Control(Of System.Windows.Forms.Control)(form, "txtCIF").Enabled)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The insured customers; the capital insured of one is changed and saved from the query.
    <Test()> Public Sub CIEntAsegMuestraLosAseguradosYGuardaSuCapital()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIENTASEG"), CIMnto)
        Try
            Dialogos.Control(Of AdvSearch)(form, "fwiIDAseguradora").Value = "AS131"
            form.Execute()
            Application.DoEvents()
            CollectionAssert.AreEqual({"C131CLI"}, Valores(form.Grid, "IDCliente"))
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            data.Rows(0)("LimiteCapitalAsegurado") = 2000
            form.UpdateData()
            Assert.AreEqual(2000.0, CDbl(New Cliente().SelOnPrimaryKey("C131CLI").Rows(0)("LimiteCapitalAsegurado")))
        Finally
            Dim c As New Cliente
            Dim dt As DataTable = c.SelOnPrimaryKey("C131CLI")
            dt.Rows(0)("LimiteCapitalAsegurado") = 1000
            c.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The collections of the insured customers; "Clientes con riesgo superado" lists the customers
    ' whose pending collections exceed the capital insured.
    <Test()> Public Sub CIRiesgoAsegMuestraLosCobrosYLosClientesConRiesgoSuperado()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIRIESGOASEG"), CIMnto)
        Try
            form.Execute()
            Application.DoEvents()
            Dim filas As List(Of String) = (From i As Integer In Enumerable.Range(0, form.Grid.RowCount)
                                           Where CStr(form.Grid.GetRow(i).Cells("IDCliente").Value) = "C131CLI"
                                           Select CStr(form.Grid.GetRow(i).Cells("FechaVencimiento").Value)).ToList()
            Assert.AreEqual(3, filas.Count)

            Dim superados As List(Of String) = Nothing
            Dim mensajes As List(Of String) = Dialogos.Responder(Sub() Dialogos.Comando(form, "Clientes con riesgo superado").PerformClick(), DialogResult.OK,
                Sub(f As Form)
                    Dim grid As Janus.Windows.GridEX.GridEX = f.Controls.Find("grid", True).OfType(Of Janus.Windows.GridEX.GridEX)().FirstOrDefault()
                    If grid IsNot Nothing Then superados = Valores(grid, "IDCliente")
                End Sub)
            CollectionAssert.Contains(superados, "C131CLI")
            CollectionAssert.DoesNotContain(superados, "C131SIN")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The insured risk at a date: the dues of invoices posted by then and not collected by then; no
    ' date, no query.
    <Test()> Public Sub ElRiesgoAseguradoPorPlazoSonLosCobrosPendientesALaFecha()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIRIESGOASEGPLAZO"), CIMnto)
        Try
            Dim fecha As Object = Dialogos.Control(Of System.Windows.Forms.Control)(form, "cbxFecha")
            CallByName(fecha, "Value", CallType.Let, DBNull.Value)
            CollectionAssert.AreEqual({"Para poder filtrar debe introducir una fecha."}, Dialogos.Responder(Sub() form.Execute()))

            CallByName(fecha, "Value", CallType.Let, New Date(2026, 2, 28))
            Dialogos.Control(Of AdvSearch)(form, "advIDCliente").Value = "C131CLI"
            form.Execute()
            Application.DoEvents()
            CollectionAssert.AreEquivalent({"1310001", "1310002"}, Valores(form.Grid, "IDCobro"))
            Assert.IsFalse(form.Grid.Columns("Empresa").Visible)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
