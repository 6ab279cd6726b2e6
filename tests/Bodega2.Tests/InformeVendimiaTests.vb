' 005 Bodega: the harvest reports (Bodega > Vendimia > Informes de Vendimia), opened from their menu item.
Partial Public Class BodegaMaestrosTests

    ''' <summary>Its Load offers the sales notes' reports and the annexes' destinations; a report line is saved.</summary>
    <Test()> Public Sub InformesDeVendimiaOfreceLosInformesDeAlbaranesYGuardaUnaLinea()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("BDGINFVENDIMIA"), GridMnto)
        Try
            Dim grid As Janus.Windows.GridEX.GridEX = form.Grid
            Dim informes As DataTable = DirectCast(grid.DropDowns("DropDownInforme").DataSource, DataTable)
            CollectionAssert.IsSubsetOf(New String() {"AV", "AVNOVAL"}, (From r As DataRow In informes.Rows Select CStr(r("Alias"))).ToList())
            Dim destinos As Janus.Windows.GridEX.GridEXValueListItemCollection = grid.RootTable.Columns("Destino").ValueList
            Assert.AreEqual("Venta a vinificador", (From i As Janus.Windows.GridEX.GridEXValueListItem In destinos Where CInt(i.Value) = 2 Select i.Text).Single())
        Finally
            Pantallas.Cerrar()
        End Try
        Try
            Dim r As DataRow = GuardarFila("BDGINFVENDIMIA", "IDInformeVendimia", "B005UVA",
                New Dictionary(Of String, Object) From {{"IDInformeVendimia", "B005MOS"}, {"DescInformeVendimia", "Mosto a cooperativa"}, {"Informe", "AVNOVAL"}, {"AnexoVendimia", 1}, {"Destino", 1}}, New BdgInformeVendimia)
            Assert.AreEqual("AVNOVAL", r("Informe"))
            Assert.AreEqual(1, CInt(r("AnexoVendimia")))
        Finally
            Borrar(New BdgInformeVendimia, "B005MOS")
        End Try
    End Sub

    ''' <summary>A saved report's key is not edited; the new row's is.</summary>
    <Test()> Public Sub UnInformeDeVendimiaGuardadoNoDejaCambiarSuClave()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("BDGINFVENDIMIA"), GridMnto)
        Try
            Dim grid As Janus.Windows.GridEX.GridEX = form.Grid
            grid.Row = Pantallas.Fila(grid, "IDInformeVendimia", "B005UVA")
            grid.CurrentColumn = grid.RootTable.Columns("IDInformeVendimia")
            grid.EditMode = Janus.Windows.GridEX.EditMode.EditOn
            Application.DoEvents()
            Assert.IsNull(grid.EditTextBox)
            Pantallas.Escribir(grid, -1, "IDInformeVendimia", "B005NUE")
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
