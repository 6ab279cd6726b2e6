' 060 TesoreriaPorBanco: the treasury of each own bank opened from its menu item (Tesorería >
' Previsión): balance, overdue and period payments and collections, remittances and what is left;
' the detail of a bank's payments, whose due date is changed and saved through it; the rule the
' screen rests on (BancoPropio.CalcularTesoreriaPorBanco) without overdue items and with an open
' period; the treasury printed from its print command.
<TestFixture()> Public Class TesoreriaPorBancoTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    Private Shared Function Fila(ByVal dt As DataTable, ByVal banco As String) As DataRow
        Return dt.Select("IdBancoPropio = '" & banco & "'")(0)
    End Function

    <Test()> Public Sub CITesoreriaPorBancoMuestraLaTesoreriaDeCadaBanco()
        Dim form As CIMntoBase = DirectCast(Ayudas.Abrir("CITESORERIABANCO"), CIMntoBase)
        Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "fwiAtrasos").Checked = True
        Ayudas.Valor(form, "fwiFechaDesde", Today)
        Ayudas.Valor(form, "fwiFechaHasta", Today.AddDays(10))
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim dt As DataTable = DirectCast(Ayudas.Control(Of Grid)(form, "Grid").DataSource, DataTable)
        Dim b1 As DataRow = Fila(dt, "BPTES1")
        ' BPTES1: 1500 in its account; 200 to pay and 300 to collect overdue; 150 to pay and 400
        ' remitted in the period: 1500 - 350 + 700.
        Assert.AreEqual(1500.0, CDbl(b1("SaldoA")))
        Assert.AreEqual(200.0, CDbl(b1("PagosAtrasados")))
        Assert.AreEqual(300.0, CDbl(b1("CobrosAtrasados")))
        Assert.AreEqual(150.0, CDbl(b1("PagosPeriodo")))
        Assert.AreEqual(0.0, CDbl(b1("CobrosPeriodo")))
        Assert.AreEqual(400.0, CDbl(b1("Remesas")))
        Assert.AreEqual(1850.0, CDbl(b1("Total")))
        Dim b2 As DataRow = Fila(dt, "BPTES2")
        Assert.AreEqual(250.0, CDbl(b2("CobrosPeriodo")))
        Assert.AreEqual(950.0, CDbl(b2("Total")))
        ' The screen's totals add every bank's.
        Assert.AreEqual(CDbl(dt.Compute("SUM(Total)", Nothing)), CDbl(Ayudas.Control(Of NumericTextBox)(form, "fwiTotal").Value), 0.001)
    End Sub

    ' The treasury by bank prints the banks the query shows, with its dates and the overdue columns.
    <Test()> Public Sub CITesoreriaPorBancoImprimeLosBancosDeLaConsulta()
        Dim form As CIMntoBase = DirectCast(Ayudas.Abrir("CITESORERIABANCO"), CIMntoBase)
        Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "fwiAtrasos").Checked = True
        Ayudas.Valor(form, "fwiFechaDesde", Today)
        Ayudas.Valor(form, "fwiFechaHasta", Today.AddDays(10))
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim dt As DataTable = DirectCast(Ayudas.Control(Of Grid)(form, "Grid").DataSource, DataTable)
        Assert.IsEmpty(Ayudas.Imprimir(form, "TESB"))
        Dim informe As DataTable = Ayudas.Informe()
        Assert.AreEqual(dt.Rows.Count, informe.Rows.Count)
        Assert.AreEqual(1850.0, CDbl(Fila(informe, "BPTES1")("Total")))
        Dim doc As Object = Ayudas.Documento()
        StringAssert.Contains(CStr(Today.AddDays(10)), doc.DataDefinition.FormulaFields("FechaHasta").Text)
        StringAssert.Contains("-1", doc.DataDefinition.FormulaFields("Atrasados").Text)
        Assert.AreEqual(dt.Rows.Count, DirectCast(doc.Subreports("rptSubTesoreriaLineas").Database.Tables(0).DataSource, DataSet).Tables(0).Rows.Count)
    End Sub

    <Test()> Public Sub ElDetalleDePagosCambiaElVencimiento()
        Dim detalle As Form = Nothing
        Dim filas As Integer = -1
        Dim p As New Pago
        Dim original As Date = CDate(p.SelOnPrimaryKey(600011).Rows(0)("FechaVencimiento"))
        Try
            ' The dialog opens modally: its rows are read and one is changed, then it is accepted.
            Dim timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           If f.Modal AndAlso f.Visible AndAlso f.Name = "frmDetalle" AndAlso filas < 0 Then
                                               detalle = f
                                               Dim g As Grid = Ayudas.Control(Of Grid)(f, "jngDetalle")
                                               filas = g.RowCount
                                               Dim dt As DataTable = DirectCast(g.DataSource, DataTable)
                                               dt.Select("IDPago = 600011")(0)("FechaVencimiento") = original.AddDays(7)
                                               f.BeginInvoke(New MethodInvoker(Sub() Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "cmdAceptar").PerformClick()))
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            Try
                Dim res As DialogResult = New Cyrinex.Expertis.Application.ERP.TesoreriaPorBanco.frmDetalle().AbrirDetalle(enumOrigenDetalle.Pago, enumTipoDetalle.PagosPeriodo, "BPTES1", Today, Today.AddDays(10), "Pagos Periodo")
                Assert.AreEqual(DialogResult.OK, res)
            Finally
                timer.Dispose()
            End Try
            Assert.AreEqual(1, filas)
            Assert.AreEqual(original.AddDays(7), CDate(p.SelOnPrimaryKey(600011).Rows(0)("FechaVencimiento")))
        Finally
            Dim dt As DataTable = p.SelOnPrimaryKey(600011)
            dt.Rows(0)("FechaVencimiento") = original
            p.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub SinAtrasosYSinFechaHastaCuentaTodoLoPendienteDesdeLaFecha()
        Dim tabla As New DataTable
        For Each c As String In New String() {"DescBancoPropio", "IdBancoPropio"}
            tabla.Columns.Add(c, GetType(String))
        Next
        For Each c As String In New String() {"SaldoA", "PagosAtrasados", "CobrosAtrasados", "PagosPeriodo", "CobrosPeriodo", "Remesas", "PagosTotales", "CobrosTotales", "Total"}
            tabla.Columns.Add(c, GetType(Double))
        Next
        Dim datos As New BancoPropio.DatosCalcTesBanco(tabla, False, Today.AddDays(4), Date.MinValue)
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of BancoPropio.DatosCalcTesBanco, DataTable)(AddressOf BancoPropio.CalcularTesoreriaPorBanco, datos)
        Dim b1 As DataRow = Fila(dt, "BPTES1")
        ' Only the remittance, due in 5 days, falls on or after the date; nothing overdue counts.
        Assert.AreEqual(0.0, CDbl(b1("PagosAtrasados")))
        Assert.AreEqual(0.0, CDbl(b1("PagosPeriodo")))
        Assert.AreEqual(400.0, CDbl(b1("Remesas")))
        Assert.AreEqual(1900.0, CDbl(b1("Total")))
    End Sub

End Class
