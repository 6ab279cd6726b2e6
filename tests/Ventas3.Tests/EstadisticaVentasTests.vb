' 142 EstadisticaVentas: the sales statistics (Ventas > Estadísticas) and the sales invoices' declaration
' marks (Ventas > Facturas > Actualizar Facturas de Venta), over 032's customer V032CLI: its delivery note
' AV-V142 of March 2026 (4 tables V032ART, 600, lot L142; db/app/seed/50_142_EstadisticaVentas.sql), its
' invoices FV032-0002 of April (1 table, 150) and FV032-0001 of May (3 tables, 450)
' (db/app/seed/50_032_FacturaVenta.sql).
<TestFixture()> Public Class EstadisticaVentasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        ShellSession.CloseForms()
    End Sub

    ''' <summary>The program of the alias, opened as the user does: a query it runs on opening that asks for a criterion is answered.</summary>
    Private Shared Function AbrirConsulta(ByVal [alias] As String) As CIMnto
        Dim form As Form = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form = ShellSession.OpenProgram([alias]))
        If form Is Nothing Then Assert.Fail([alias] & ": " & String.Join(" | ", textos))
        Return DirectCast(form, CIMnto)
    End Function

    ''' <summary>The values of a column of the grid, row by row, a row without one as empty text.</summary>
    Private Shared Function Valores(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal clave As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(clave).Value & String.Empty)).ToList()
    End Function

    ''' <summary>The index of the grid's row whose column holds this value.</summary>
    Private Shared Function Fila(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal clave As String, ByVal valor As String) As Integer
        Dim i As Integer = Valores(grid, clave).IndexOf(valor)
        Assert.GreaterOrEqual(i, 0, valor & " en " & clave)
        Return i
    End Function

    ''' <summary>The program of the alias, its query run; the values of a column of its grid.</summary>
    Private Shared Function Consultar(ByVal [alias] As String, ByVal columna As String) As List(Of String)
        Dim form As CIMnto = AbrirConsulta([alias])
        Pantallas.SinMensajes(Sub() form.Execute())
        Return Valores(form.Grid, columna)
    End Function

    <Test()> Public Sub EstFacVenMuestraLasFacturasDelCliente()
        CollectionAssert.IsSupersetOf(Consultar("ESTFACVEN", "NFactura"), {"FV032-0001", "FV032-0002"})
    End Sub

    <Test()> Public Sub EFVDetalladaMuestraLasLineasDelCliente()
        Dim form As CIMnto = AbrirConsulta("DFVD")
        Pantallas.Campo(Of AdvSearch)(form, "fwiCliente").Text = "V032CLI"
        Pantallas.SinMensajes(Sub() form.Execute())
        Dim i As Integer = Fila(form.Grid, "IDLineaFactura", "320011")
        Assert.AreEqual(300, CDbl(form.Grid.GetRow(i).Cells("Importe").Value))
    End Sub

    <Test()> Public Sub LasEstadisticasDeAlbaranesMuestranElAlbaranYSuLote()
        CollectionAssert.Contains(Consultar("ESTALBVEN", "NAlbaran"), "AV-V142")
        ShellSession.CloseForms()
        CollectionAssert.Contains(Consultar("EAVD", "IDLineaAlbaran"), "991421")
        ShellSession.CloseForms()
        CollectionAssert.Contains(Consultar("ESTAVDETLOT", "Lote"), "L142")
    End Sub

    <Test()> Public Sub LasDemasEstadisticasDeFacturasMuestranElCliente()
        Dim uni As CIMnto = AbrirConsulta("ESTFVUNI")
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(uni, "CmbUnidad").Value = "PAL142"
        Pantallas.SinMensajes(Sub() uni.Execute())
        Dim i As Integer = Fila(uni.Grid, "NFactura", "FV032-0002")
        Assert.AreEqual(0.25, CDbl(uni.Grid.GetRow(i).Cells("CantidadU").Value), 0.0001, "1 table is a quarter pallet")
        ShellSession.CloseForms()
        CollectionAssert.Contains(Consultar("ESTARTFV", "IDArticulo"), "V032ART")
        ShellSession.CloseForms()
        CollectionAssert.Contains(Consultar("ESTCLTEFV", "IDCliente"), "V032CLI")
    End Sub

    ' A line of 10 chairs (200) that went out in two lots, 6 and 4, shows each lot with its share of the
    ' line's amount, and the screen's totals count the line once: 10 chairs, 200.
    <Test()> Public Sub LosAlbaranesPorLoteRepartenElImporteDeLaLineaEntreSusLotes()
        Dim form As CIMnto = AbrirConsulta("ESTAVDETLOT")
        Pantallas.Campo(Of AdvSearch)(form, "fwiCliente").Text = "V142CLI"
        Pantallas.SinMensajes(Sub() form.Execute())
        Assert.AreEqual(120, CDbl(form.Grid.GetRow(Fila(form.Grid, "Lote", "L142-A")).Cells("ImporteTotal").Value), 0.0001)
        Assert.AreEqual(80, CDbl(form.Grid.GetRow(Fila(form.Grid, "Lote", "L142-B")).Cells("ImporteTotal").Value), 0.0001)
        Assert.AreEqual(200, CDbl(Pantallas.Campo(Of NumericTextBox)(form, "FwiTotalImporte").Value), 0.0001)
        Assert.AreEqual(10, CDbl(Pantallas.Campo(Of NumericTextBox)(form, "FwiTotalCantidad").Value), 0.0001)
    End Sub

    <Test()> Public Sub EstadisticaAVAnosSumaLoEntregadoPorMesDelCliente()
        Dim form As CIMnto = AbrirConsulta("ESTAVANOS")
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboTipo").Value = "Cliente"
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxAño").Value = 2026
        Pantallas.SinMensajes(Sub() form.Execute())
        Dim i As Integer = Fila(form.Grid, "ID1", "V032CLI")
        Assert.AreEqual(600, CDbl(form.Grid.GetRow(i).Cells("SMarzo").Value))
        Assert.AreEqual(600, CDbl(form.Grid.GetRow(i).Cells("STotalLinea").Value))
    End Sub

    ' Quantity, then net amount again: the statistics total the amounts, not the quantities.
    <Test()> Public Sub EstadisticaAVAnosVuelveAlImporteTrasLaCantidad()
        Dim form As CIMnto = AbrirConsulta("ESTAVANOS")
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboTipo").Value = "Cliente"
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxAño").Value = 2026
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.RadioButton)(form, "optCantidad").PerformClick()
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.RadioButton)(form, "optImporte").PerformClick()
        Pantallas.SinMensajes(Sub() form.Execute())
        Assert.AreEqual(600, form.Grid.GetRow(Fila(form.Grid, "ID1", "V032CLI")).Cells("SMarzo").Value, "the amount, not the quantity")
    End Sub

    <Test()> Public Sub EstadisticaFVAnosSumaLoFacturadoPorMesYComparaAños()
        Dim form As CIMnto = AbrirConsulta("ESTFVANOS")
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxTipo").Value = "Cliente"
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxAño1").Value = 2026
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxAño2").Value = 2025
        Pantallas.SinMensajes(Sub() form.Execute())
        Dim i As Integer = Fila(form.Grid, "ID1", "V032CLI")
        Assert.AreEqual(150, CDbl(form.Grid.GetRow(i).Cells("SAbril").Value))
        Assert.AreEqual(450, CDbl(form.Grid.GetRow(i).Cells("SMayo").Value))
        Assert.AreEqual(0, CDbl(form.Grid.GetRow(i).Cells("STotalLinea2").Value), "nothing in 2025")
    End Sub

    <Test()> Public Sub ActFacVenQuitaYDevuelveLaMarcaDel347()
        Dim cab As New FacturaVentaCabecera
        Try
            Dim form As CIMnto = AbrirConsulta("ACTFACVEN")
            Pantallas.SinMensajes(Sub() form.Execute())
            form.Grid.CheckRecord(Fila(form.Grid, "NFactura", "FV032-0001"))
            Dim textos As List(Of String) = Pantallas.Accion(form, "Desactivar Enviar347", Function(f As Form, t As String) DialogResult.OK)
            CollectionAssert.AreEqual({"Actualización finalizada."}, textos)
            Assert.AreEqual(False, cab.SelOnPrimaryKey(320001).Rows(0)("Enviar347"))
            Assert.AreEqual(True, cab.SelOnPrimaryKey(320002).Rows(0)("Enviar347"), "only the checked invoice")
        Finally
            Dim dt As DataTable = cab.SelOnPrimaryKey(320001)
            dt.Rows(0)("Enviar347") = True
            cab.Update(dt)
        End Try
    End Sub

End Class
