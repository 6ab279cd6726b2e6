' 120 BodegaCoste: the cost history queries (Bodega > Costes), opened from their menu items in the
' fixture's Shell session: an item's cost by concept, a wine's cost in its deposit, and the wine's
' cost broken down by kind and concept.
<TestFixture()> Public Class BodegaCosteTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Consultar(ByVal [alias] As String) As CIMnto
        Dim form As CIMnto = DirectCast(Pantallas.Abrir([alias]), CIMnto)
        Pantallas.SinMensajes(Sub() form.Execute())
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>The item's cost by concept shows the seeded calculation; a cost changed in the grid is saved in the history.</summary>
    <Test()> Public Sub HistoricoCosteArticuloMuestraElCosteYGuardaUnCambio()
        Dim bo As New BdgHistoricoCosteArticulo
        Dim id As New Guid("c1200000-0000-0000-0000-000000000002")
        Dim form As CIMnto = Consultar("BDGCIHISTCOSTEART")
        Try
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim filas() As DataRow = dt.Select("IDArticuloVino = 'V120TINTO' AND IDConceptoCoste = 'MOD'")
            Assert.AreEqual(1, filas.Length)
            Assert.AreEqual(200, CDbl(filas(0)("CosteTotal")))
            Assert.AreEqual("2024", filas(0)("IDAnada"))
            filas(0)("CosteUnitario") = 0.25
            filas(0)("CosteTotal") = 250
            form.UpdateData()
            Assert.AreEqual(250, CDbl(bo.SelOnPrimaryKey(id).Rows(0)("CosteTotal")))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey(id)
            dt.Rows(0)("CosteUnitario") = 0.2
            dt.Rows(0)("CosteTotal") = 200
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>By concept: the concepts come from the winery's cost concepts and one chosen keeps only its rows.</summary>
    <Test()> Public Sub HistoricoCosteArticuloPorConceptoFiltraPorElConceptoElegido()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIHISTCOSTEARTCONC"), CIMnto)
        Try
            Dim combo As Cyrinex.Expertis.Engine.UI.ComboBox = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxConceptoCoste")
            Dim conceptos As DataTable = DirectCast(combo.DataSource, DataTable)
            Assert.AreEqual(1, conceptos.Select("IDConceptoCoste = 'UVA'").Length)
            combo.Value = "UVA"
            Pantallas.SinMensajes(Sub() form.Execute())
            Application.DoEvents()
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Assert.AreEqual(1, dt.Select("IDArticuloVino = 'V120TINTO'").Length)
            Assert.AreEqual(0, dt.Select("IDConceptoCoste <> 'UVA'").Length)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The wine's cost shows its lot in its deposit, with the deposit's kind from TipoDeposito.</summary>
    <Test()> Public Sub HistoricoCosteVinoMuestraElLoteEnSuDeposito()
        Dim form As CIMnto = Consultar("BDGCIHISTCOSTEVINO")
        Try
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim filas() As DataRow = dt.Select("IDArticuloVino = 'V120TINTO' AND Lote = 'L120'")
            Assert.AreEqual(1, filas.Length)
            Assert.AreEqual("D120", filas(0)("IDDeposito"))
            Assert.AreEqual(1100, CDbl(filas(0)("CosteTotal")))
            Assert.IsTrue(form.Grid.RootTable.Columns("TipoDeposito").HasValueList, "TipoDeposito shows the enum's names")
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The wine's breakdown: grapes 800 and stay 300 of its 1100, each with its cost per litre.</summary>
    <Test()> Public Sub HistoricoCosteVinoPorConceptoDesglosaElCoste()
        Dim form As CIMnto = Consultar("BDGCIHISTCOSTEVINOCONC")
        Try
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim filas() As DataRow = dt.Select("Lote = 'L120'", "TipoCoste")
            CollectionAssert.AreEqual(New String() {"Estancia", "Uva"}, filas.Select(Function(r) CStr(r("TipoCoste"))).ToArray())
            Assert.AreEqual(300, CDbl(filas(0)("Coste")))
            Assert.AreEqual(0.8, CDbl(filas(1)("CosteUnitario")), 0.0001)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
