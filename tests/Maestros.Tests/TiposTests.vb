' 061 Tipos: the type masters opened from their menu items (Maestros > Tipos): taxes, delivery note,
' classification, purchase, voucher, line and VAT types; the lock of a system delivery note type;
' the history of a VAT type's rates that a change of rate asks to record.
<TestFixture()> Public Class TiposTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        Dialogos.Vigilar()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Dialogos.DejarDeVigilar()
        ShellSession.Close()
    End Sub

    Private Shared Function Valores(ByVal grid As Grid, ByVal campo As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(campo).Value)).ToList()
    End Function

    ''' <summary>
    ''' The screen of the alias shows the seeded row and saves a new one through its grid, read back
    ''' through the entity.
    ''' </summary>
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

    <Test()> Public Sub MntoImpuestosMuestraYGuarda()
        MuestraYGuarda("MIMPUESTOS", "Impuesto", "IDImpuesto", "I061", "DescImpuesto")
    End Sub

    <Test()> Public Sub MntoTipoAlbaranMuestraYGuarda()
        MuestraYGuarda("MTIPOALBARAN", "TipoAlbaran", "IDTipoAlbaran", "A061", "DescTipoAlbaran")
    End Sub

    <Test()> Public Sub MntoTipoClasifMuestraYGuarda()
        MuestraYGuarda("MTIPOCLASIF", "TipoClasif", "IDTipoClasif", "CL061", "DescTipoClasif")
    End Sub

    <Test()> Public Sub MntoTipoCompraMuestraYGuarda()
        MuestraYGuarda("MTIPOCOMPRA", "TipoCompra", "IDTipoCompra", "TC061", "DescTipoCompra")
    End Sub

    <Test()> Public Sub MntoTipoComprobanteMuestraYGuarda()
        MuestraYGuarda("MTIPOCOMPROBANTE", "TipoComprobante", "IDTipoComprobante", "CB061", "DescTipoComprobante")
    End Sub

    <Test()> Public Sub MntoTipoLineaMuestraYGuarda()
        MuestraYGuarda("MTIPOLINEA", "TipoLinea", "IDTipoLinea", "L061", "DescTipoLinea")
    End Sub

    <Test()> Public Sub MntoTipoIvaMuestraYGuarda()
        MuestraYGuarda("MTIPOIVA", "TipoIva", "IDTipoIva", "V061", "DescTipoIva")
    End Sub

    ' Whether the notes of a system delivery note type are invoiced can't be changed; of another, it can.
    <Test()> Public Sub UnTipoDeAlbaranDelSistemaNoCambiaSiSeFactura()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MTIPOALBARAN"), GridMnto)
        Try
            Dim ids As List(Of String) = Valores(form.Grid, "IDTipoAlbaran")
            form.Grid.Row = ids.IndexOf("A061S")
            Application.DoEvents()
            Assert.IsFalse(Dialogos.SePuedeEditar(form.Grid, "Facturable"))
            form.Grid.Row = ids.IndexOf("A061")
            Application.DoEvents()
            Assert.IsTrue(Dialogos.SePuedeEditar(form.Grid, "Facturable"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' Changing the rate of a VAT type asks to record the rates it had; answered yes, the history
    ' proposes them until today, and the user saves them with the date they started from.
    <Test()> Public Sub CambiarElIvaDeUnTipoGuardaSusTiposAnterioresEnElHistorico()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MTIPOIVA"), GridMnto)
        Dim historico As New HistoricoTipoIva
        Try
            form.Grid.Row = Valores(form.Grid, "IDTipoIva").IndexOf("V061")
            Application.DoEvents()
            Dim propuesta As DataTable = Nothing
            Dim mensajes As List(Of String) = Dialogos.Responder(
                Sub() Dialogos.Teclear(form.Grid, "Factor", "22"), DialogResult.Yes,
                Sub(f As Form)
                    Dim h As GridMnto = TryCast(f, GridMnto)
                    If h Is Nothing Then Exit Sub
                    propuesta = DirectCast(h.Grid.DataSource, DataTable)
                    Dim nueva As DataRow = propuesta.Select("FechaDesde IS NULL")(0)
                    nueva("FechaDesde") = New Date(2012, 9, 1)
                    h.UpdateData()
                End Sub)

            StringAssert.StartsWith("Deberá dar de alta un registro nuevo en el histórico de Tipos de IVA", mensajes(0))
            Dim guardado As DataRow = historico.Filter(New StringFilterItem("IDTipoIva", "V061"), "FechaDesde DESC").Rows(0)
            Assert.AreEqual(New Date(2012, 9, 1), CDate(guardado("FechaDesde")))
            Assert.AreEqual(Date.Today, CDate(guardado("FechaHasta")))
            Assert.AreEqual(21.0, CDbl(guardado("Factor")))
            Assert.AreEqual(5.2, CDbl(guardado("IVARE")))
        Finally
            Dim f As New Filter
            f.Add(New StringFilterItem("IDTipoIva", "V061"))
            f.Add(New NumberFilterItem("IDHistoricoTipoIva", FilterOperator.NotEqual, 610001))
            Dim dt As DataTable = historico.Filter(f)
            If dt.Rows.Count > 0 Then historico.Delete(dt)
            Dialogos.Responder(Sub() ShellSession.CloseForms(), DialogResult.No)
        End Try
    End Sub

End Class
