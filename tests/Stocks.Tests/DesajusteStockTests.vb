' 130 DesajusteStock: CIDesajusteStock opened from its menu item (Stocks > Inventario > Desajuste de
' Stock): the article-warehouse pairs whose lots or serial numbers disagree with their stock.
<TestFixture()> Public Class DesajusteStockTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    <Test()> Public Sub CIDesajusteStockMuestraLosLotesQueNoCuadranConElStock()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIDESAJUSTESTOCK"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "advAlmacen").Text = "D130ALM"
        Ayudas.SinMensajes(Sub() form.Execute())
        ' The article in step with its lots is not listed; the one whose lots hold 8 of its 10 is.
        Assert.AreEqual(New String() {"D130-LOTE"}, Ayudas.Columna(form.Grid, "IDArticulo").ToArray())
        Assert.AreEqual(8.0, CDbl(form.Grid.GetRow(0).Cells("StockFisico").Value))
        Assert.AreEqual(10.0, CDbl(form.Grid.GetRow(0).Cells("StockAlmacen").Value))
    End Sub

    <Test()> Public Sub CIDesajusteStockFiltraPorSeriesYPorInventariado()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIDESAJUSTESTOCK"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "advAlmacen").Text = "D130ALM"
        Ayudas.Control(Of System.Windows.Forms.RadioButton)(form, "optSeries").Checked = True
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.AreEqual(New String() {"D130-SERIE"}, Ayudas.Columna(form.Grid, "IDArticulo").ToArray())
        Assert.AreEqual(2.0, CDbl(form.Grid.GetRow(0).Cells("StockFisico").Value))

        ' Only the inventoried pairs: the serial article was never counted.
        Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboInventariados").Value = enumBoolean.Si
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.AreEqual(0, form.Grid.RowCount)
    End Sub

End Class
