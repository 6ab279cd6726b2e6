' 005 Bodega: the dialogs that read the wines a deposit holds now (70_005_BodegaDepositoVinos). D005B holds the lots T26 (made from T25, 150 l, and
' T24, 50 l) and T23, both of the red V005-TINTO; D093A the young wine V093-JOVEN.
Partial Public Class BodegaMaestrosTests

    ''' <summary>The diagram's "Desglose de vinos" on D005B (frmDesgloseDeposito, as the diagram's menu opens it with the
    ''' deposit's wines): T26 chosen, the deposit is drawn in the wines it was made from, 75% T25 and 25% T24.</summary>
    <Test()> Public Sub DesgloseDeVinosDibujaElDepositoEnLosVinosDeLosQueSeHizo()
        Dim vinos() As DataRow = New BdgDepositoVino().Filter(New StringFilterItem("IDDeposito", "D005B")).Select()
        Dim dialogo As New Cyrinex.Lornezo.Application.ERP.Bodega.frmDesgloseDeposito(vinos)
        Dim partes As New Dictionary(Of Guid, Double)
        Dim textos As List(Of String) = Pantallas.Responder(Sub() dialogo.ShowDialog(),
            Function(f As Form, texto As String)
                If f Is dialogo Then
                    Dim grid As GridBase = Pantallas.Campo(Of GridBase)(f, "grdVinos")
                    grid.Row = Pantallas.Fila(grid, "Lote", "T26")
                    Application.DoEvents()
                    For Each v As Cyrinex.Expertis.Application.ERP.Bodega.Volumen In dialogo.CtrlDeposito.Volumenes
                        partes(v.ID) = Math.Round(v.Cantidad, 2)
                    Next
                End If
                Return DialogResult.Cancel
            End Function)
        Assert.AreEqual(75, partes(New Guid("c0050000-0000-0000-0000-000000000001")), String.Join(" | ", textos))
        Assert.AreEqual(25, partes(New Guid("c0050000-0000-0000-0000-000000000002")))
    End Sub

    ''' <summary>An operation's "Modificar Artículo y/o Lote" on a wine moved into D093A (frmCambioArticulo, as the
    ''' operation's destination opens it): the new article is one of the deposit's others, V093-JOVEN, with its description.</summary>
    <Test()> Public Sub CambioDeArticuloOfreceLosOtrosArticulosDelDeposito()
        Dim dialogo As New Cyrinex.Expertis.Application.ERP.Bodega.frmCambioArticulo
        dialogo.TipoMovimiento = TipoMovimiento.DesplazamientoVino
        Dim articulos As New List(Of String)
        Dim descripcion As String = Nothing
        Pantallas.Responder(Sub() dialogo.AbrirCambioArticulo("D093A", "V005-TINTO", "T25"),
            Function(f As Form, texto As String)
                If f Is dialogo Then
                    articulos.AddRange(DirectCast(dialogo.cbxNuevoArticulo.DataSource, DataTable).AsEnumerable().Select(Function(r) CStr(r("IDArticulo"))))
                    dialogo.cbxNuevoArticulo.Value = "V093-JOVEN"
                    Application.DoEvents()
                    descripcion = Pantallas.Campo(Of Control)(dialogo, "ulDescArticuloNuevo").Text
                End If
                Return DialogResult.Cancel
            End Function)
        CollectionAssert.AreEqual(New String() {"V093-JOVEN"}, articulos)
        Assert.AreEqual(New Cyrinex.Expertis.Business.Negocio.Articulo().SelOnPrimaryKey("V093-JOVEN").Rows(0)("DescArticulo"), descripcion)
    End Sub

End Class
