' 215 EstadisticaCompras: the purchase statistics (Compras > Estadísticas) and the purchase invoices'
' declaration marks (Compras > Facturas > Actualizar Facturas de Compra), over supplier P215PROV's
' delivery note AC-P215 of March 2026 and its invoices FC-P215-1 (March, 30) and FC-P215-2 (May, 12)
' (db/app/seed/50_215_EstadisticaCompras.sql).
<TestFixture()> Public Class EstadisticaComprasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Control(Of T As System.Windows.Forms.Control)(ByVal form As System.Windows.Forms.Form, ByVal name As String) As T
        Return DirectCast(form.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), T)
    End Function

    ''' <summary>The program of the alias, opened as the user does: a query it runs on opening that asks for a criterion is answered.</summary>
    Private Shared Function AbrirConsulta(ByVal [alias] As String) As Cyrinex.Expertis.Engine.UI.CIMnto
        Dim form As System.Windows.Forms.Form = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form = ShellSession.OpenProgram([alias]))
        If form Is Nothing Then Assert.Fail([alias] & ": " & String.Join(" | ", textos))
        Return DirectCast(form, Cyrinex.Expertis.Engine.UI.CIMnto)
    End Function

    ''' <summary>The values of a column of the grid, row by row (empty for none).</summary>
    Private Shared Function Valores(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal clave As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(clave).Value & String.Empty)).ToList()
    End Function

    ''' <summary>The program of the alias, its query run; the values of a column of its grid.</summary>
    Private Shared Function Consultar(ByVal [alias] As String, ByVal columna As String) As List(Of String)
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = AbrirConsulta([alias])
        Pantallas.SinMensajes(Sub() form.Execute())
        Return Valores(form.Grid, columna)
    End Function

    <Test()> Public Sub EstFacComMuestraLasFacturasDelProveedor()
        Try
            CollectionAssert.IsSupersetOf(Consultar("ESTFACCOM", "NFactura"), {"FC-P215-1", "FC-P215-2"})
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub EFCDetalladaMuestraLasLineasConSuAlbaran()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = AbrirConsulta("ESTFCDET")
            Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "fwiProveedor").Text = "P215PROV"
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim i As Integer = Valores(form.Grid, "IDLineaFactura").IndexOf("992151")
            Assert.GreaterOrEqual(i, 0)
            Assert.AreEqual(30, CDbl(form.Grid.GetRow(i).Cells("Importe").Value))
            Assert.AreEqual("992151", CStr(form.Grid.GetRow(i).Cells("IDAlbaran").Value))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub CIDetalladaMuestraElAlbaranRecibido()
        Try
            CollectionAssert.Contains(Consultar("ESTACDET", "NAlbaran"), "AC-P215")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub CIDetalladaLoteMuestraElLoteRecibido()
        Try
            CollectionAssert.Contains(Consultar("ESTACDETLOT", "Lote"), "L215")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub LasDemasEstadisticasDeFacturasMuestranElProveedor()
        Try
            Dim uni As Cyrinex.Expertis.Engine.UI.CIMnto = AbrirConsulta("ESTFCUNI")
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(uni, "cbxUnidad").Value = "S215"
            Pantallas.SinMensajes(Sub() uni.Execute())
            Dim i As Integer = Valores(uni.Grid, "NFactura").IndexOf("FC-P215-1")
            Assert.GreaterOrEqual(i, 0)
            Assert.AreEqual(0.4, CDbl(uni.Grid.GetRow(i).Cells("CantidadU").Value), 0.0001, "10 kg are 0.4 sacks")
            ShellSession.CloseForms()
            CollectionAssert.Contains(Consultar("ESTARTFC", "IDArticulo"), "P215-ART")
            ShellSession.CloseForms()
            CollectionAssert.Contains(Consultar("ESTPROVFC", "IDProveedor"), "P215PROV")
            ShellSession.CloseForms()
            CollectionAssert.Contains(Consultar("ESTEXPCOMP", "NFactura"), "FC-P215-1")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub CIPorAnosSumaLoRecibidoPorMesDelProveedor()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = AbrirConsulta("ESTACANOS")
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboTipo").Value = "Proveedor"
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxAño").Value = 2026
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim i As Integer = Valores(form.Grid, "ID1").IndexOf("P215PROV")
            Assert.GreaterOrEqual(i, 0)
            Assert.AreEqual(30, CDbl(form.Grid.GetRow(i).Cells("SMarzo").Value))
            Assert.AreEqual(0, CDbl(form.Grid.GetRow(i).Cells("SMayo").Value))
            Assert.AreEqual(30, CDbl(form.Grid.GetRow(i).Cells("STotalLinea").Value))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub EstadisticaFCAnosSumaLoFacturadoPorMesYComparaAños()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = AbrirConsulta("ESTFCANOS")
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxTipo").Value = "Proveedor"
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxAño1").Value = 2026
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxAño2").Value = 2025
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim i As Integer = Valores(form.Grid, "ID1").IndexOf("P215PROV")
            Assert.GreaterOrEqual(i, 0)
            Assert.AreEqual(30, CDbl(form.Grid.GetRow(i).Cells("SMarzo").Value))
            Assert.AreEqual(12, CDbl(form.Grid.GetRow(i).Cells("SMayo").Value))
            Assert.AreEqual(42, CDbl(form.Grid.GetRow(i).Cells("STotalLinea").Value))
            Assert.AreEqual(0, CDbl(form.Grid.GetRow(i).Cells("STotalLinea2").Value), "nothing in 2025")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' Quantity, then amount again: the statistics total the amounts, not the quantities.
    <Test()> Public Sub EstadisticaFCAnosVuelveAlImporteTrasLaCantidad()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = AbrirConsulta("ESTFCANOS")
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxTipo").Value = "Proveedor"
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxAño1").Value = 2026
            Control(Of Cyrinex.Expertis.Engine.UI.RadioButton)(form, "optCantidad").PerformClick()
            Control(Of Cyrinex.Expertis.Engine.UI.RadioButton)(form, "optImporte").PerformClick()
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim i As Integer = Valores(form.Grid, "ID1").IndexOf("P215PROV")
            Assert.GreaterOrEqual(i, 0)
            Assert.AreEqual(30, CDbl(form.Grid.GetRow(i).Cells("SMarzo").Value), "30, not 10 kg")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The invoice range lookups find purchase invoices: from FC-P215-2 on, FC-P215-1 is left out.
    <Test()> Public Sub EFCUnidadFiltraPorLaFacturaDeCompraElegida()
        Try
            Dim uni As Cyrinex.Expertis.Engine.UI.CIMnto = AbrirConsulta("ESTFCUNI")
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(uni, "cbxUnidad").Value = "S215"
            Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(uni, "AdvFacturaDesde").Text = "FC-P215-2"
            Pantallas.SinMensajes(Sub() uni.Execute())
            Dim facturas As List(Of String) = Valores(uni.Grid, "NFactura")
            CollectionAssert.Contains(facturas, "FC-P215-2")
            CollectionAssert.DoesNotContain(facturas, "FC-P215-1")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The delivery note lookup finds purchase delivery notes: AC-P215 gives its invoice line.
    <Test()> Public Sub EFCDetalladaFiltraPorElAlbaranDeCompraElegido()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = AbrirConsulta("ESTFCDET")
            Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "FwiIDAlbaran").Text = "AC-P215"
            Pantallas.SinMensajes(Sub() form.Execute())
            CollectionAssert.AreEqual({"992151"}, Valores(form.Grid, "IDLineaFactura"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub ActFacComQuitaYDevuelveLaMarcaDel347()
        Dim cab As New FacturaCompraCabecera
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = AbrirConsulta("ACTFACCOM")
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim facturas As List(Of String) = Valores(form.Grid, "NFactura")
            form.Grid.CheckRecord(facturas.IndexOf("FC-P215-1"))
            Dim accion As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Desactivar Enviar347")
            Dim textos As List(Of String) = Pantallas.Responder(Sub() accion.ActionSub.Invoke())
            CollectionAssert.AreEqual({"Actualización finalizada."}, textos)
            Assert.AreEqual(False, cab.SelOnPrimaryKey(992151).Rows(0)("Enviar347"))
            Assert.AreEqual(True, cab.SelOnPrimaryKey(992152).Rows(0)("Enviar347"), "only the checked invoice")
        Finally
            Dim dt As DataTable = cab.SelOnPrimaryKey(992151)
            dt.Rows(0)("Enviar347") = True
            cab.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
