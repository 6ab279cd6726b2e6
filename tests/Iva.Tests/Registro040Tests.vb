' 040/151 frmIvas: the "Ivas" button of an invoice's row in the VAT screens of April 2019 opens the
' invoice's taxable bases (vCtlCIIVACompraBasesImp, vCtlCIIVAVentaBaseImp).
<TestFixture()> Public Class Registro040Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    ''' <summary>The bases the dialog lists ("type: description base"), opened by the "Ivas" button of the invoice's row.</summary>
    Private Shared Function Bases(ByVal [alias] As String, ByVal nFactura As String) As List(Of String)
        Dim form As CIMntoBase = DirectCast(Pantallas.Abrir([alias]), CIMntoBase)
        Pantallas.Control(Of CalendarBox)(form, "clbFechaDesde").Value = New Date(2019, 4, 1)
        Pantallas.Control(Of CalendarBox)(form, "clbFechaHasta").Value = New Date(2019, 4, 30)
        Pantallas.SinMensajes(Sub() form.ExecuteQuery.InvokeOnClick())
        Dim grid As GridEX = Pantallas.Control(Of GridEX)(form, "GridIVA")
        grid.Row = Pantallas.Fila(grid, "NFactura", nFactura)
        Dim lista As New List(Of String)
        Dim boton As New ColumnActionEventArgs(grid.RootTable.Columns("Ivas"))
        Pantallas.Responder(Sub() form.GetType().GetMethod("Grid_ColumnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {grid, boton}),
                            Function(f As Form, texto As String)
                                Dim g As GridEX = Pantallas.Control(Of GridEX)(f, "jsgBases")
                                lista.AddRange(From i In Enumerable.Range(0, g.RowCount) Select String.Format("{0}: {1} {2}", g.GetRow(i).Cells("IDTipoIva").Value, g.GetRow(i).Cells("DescTipoIva").Value, g.GetRow(i).Cells("BaseImponible").Value))
                                Return DialogResult.Cancel
                            End Function)
        Return lista
    End Function

    <Test()> Public Sub IvasDeUnaFacturaDeCompraListaSusBases()
        CollectionAssert.AreEqual({"G015: IVA general 21% 800"}, Bases("CIIVACOMPRA", "FC040-1"))
    End Sub

    <Test()> Public Sub IvasDeUnaFacturaDeVentaListaSusBases()
        CollectionAssert.AreEqual({"G015: IVA general 21% 1000"}, Bases("CIIVAVENTA", "FV151-1"))
    End Sub

End Class
