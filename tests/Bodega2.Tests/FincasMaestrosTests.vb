' 005 Bodega: the vineyards' soils and zones (Bodega > Campo), each opened from its menu item.
Partial Public Class BodegaMaestrosTests

    <Test()> Public Sub SuelosMuestraLosSuelosYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGSUELO", "IDSuelo", "B005ARC",
                New Dictionary(Of String, Object) From {{"IDSuelo", "B005ARE"}, {"DescSuelo", "Arenoso"}}, New BdgSuelo)
            Assert.AreEqual("Arenoso", r("DescSuelo"))
        Finally
            Borrar(New BdgSuelo, "B005ARE")
        End Try
    End Sub

    <Test()> Public Sub ZonasMuestraLasZonasConSuExplotacionYGuardaUna()
        Try
            Dim r As DataRow = GuardarFila("BDGZONASFINCA", "IDZonaFinca", "B005ZAL",
                New Dictionary(Of String, Object) From {{"IDZonaFinca", "B005ZBA"}, {"DescZonaFinca", "Zona Baja"}, {"IDExplotacionFinca", "B005EX1"}}, New BdgZonaFinca)
            Assert.AreEqual("B005EX1", r("IDExplotacionFinca"))
        Finally
            Borrar(New BdgZonaFinca, "B005ZBA")
        End Try
    End Sub

    ''' <summary>The vineyards' irrigation types, the entity whose declaration codes the field notebook offers.</summary>
    <Test()> Public Sub RiegosMuestraLosRiegosYGuardaUno()
        Dim bo As BusinessHelper = BusinessHelper.CreateBusinessObject("BdgRiego")
        Try
            Dim r As DataRow = GuardarFila("BDGRIEGO", "IDRiego", "GOT",
                New Dictionary(Of String, Object) From {{"IDRiego", "B005ASP"}, {"DescRiego", "Aspersión"}}, bo)
            Assert.AreEqual("Aspersión", r("DescRiego"))
        Finally
            Borrar(bo, "B005ASP")
        End Try
    End Sub

    ''' <summary>A saved zone keeps its key; a new zone without one is not added.</summary>
    <Test()> Public Sub UnaZonaGuardadaNoCambiaSuClaveYSinClaveNoSeAnade()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("BDGZONASFINCA"), GridMnto)
        Try
            Dim grid As Janus.Windows.GridEX.GridEX = form.Grid
            grid.Row = Pantallas.Fila(grid, "IDZonaFinca", "B005ZAL")
            grid.CurrentColumn = grid.RootTable.Columns("IDZonaFinca")
            grid.EditMode = Janus.Windows.GridEX.EditMode.EditOn
            Application.DoEvents()
            Assert.IsNull(grid.EditTextBox)
            Pantallas.Escribir(grid, -1, "DescZonaFinca", "Zona sin clave")
            ' The cancelled row stays in edit, out of the screen's table.
            Assert.AreEqual(0, DirectCast(grid.DataSource, DataTable).Select("DescZonaFinca = 'Zona sin clave'").Length)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
