' 005 Bodega: the barrels (Bodega > Maestros > Barricas), opened from their menu item.
Partial Public Class BodegaMaestrosTests

    ''' <summary>The barrel shows with its wood and structure and the purchase years to choose from; its description changed is saved.</summary>
    <Test()> Public Sub BarricasMuestraLaBarricaYLaGuarda()
        Dim bo As New BdgBarrica
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGBARRICA"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"B005B001"})
            Application.DoEvents()
            Assert.AreEqual("Bordelesa 225 l", form.CurrentRow("DescBarrica"))
            Assert.AreEqual("B005FR", form.CurrentRow("IDMadera"))
            Assert.AreEqual("B005DUR", form.CurrentRow("IDEstructura"))
            ' Its Load lists the purchase years, this one among them.
            Dim años As DataTable = DirectCast(Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboAñoCompra").DataSource, DataTable)
            CollectionAssert.Contains((From r As DataRow In años.Rows Select CInt(r("Año"))).ToList(), Today.Year)

            form.CurrentRow("DescBarrica") = "Bordelesa 225 l roble francés"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Bordelesa 225 l roble francés", bo.SelOnPrimaryKey("B005B001").Rows(0)("DescBarrica"))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey("B005B001")
            dt.Rows(0)("DescBarrica") = "Bordelesa 225 l"
            bo.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub OrigenesDeBarricaMuestraLosOrigenesYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGORIGENBARRICA", "IDOrigen", "B005TON",
                New Dictionary(Of String, Object) From {{"IDOrigen", "B005SEG"}, {"DescOrigen", "Tonelería Seguin"}}, New BdgOrigenBarrica)
            Assert.AreEqual("Tonelería Seguin", r("DescOrigen"))
        Finally
            Borrar(New BdgOrigenBarrica, "B005SEG")
        End Try
    End Sub

    ''' <summary>An origin's code is typed only in the new-record row; a saved origin's code stays, its name can change.</summary>
    <Test()> Public Sub ElCodigoDeUnOrigenSoloSeEscribeAlCrearlo()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("BDGORIGENBARRICA"), GridMnto)
        Try
            Dim grid As Janus.Windows.GridEX.GridEX = form.Grid
            Dim abre As Func(Of Integer, String, Boolean) =
                Function(fila As Integer, clave As String)
                    grid.Row = fila
                    grid.CurrentColumn = grid.RootTable.Columns(clave)
                    grid.EditMode = Janus.Windows.GridEX.EditMode.EditOn
                    Application.DoEvents()
                    Dim abierto As Boolean = grid.EditTextBox IsNot Nothing
                    grid.EditMode = Janus.Windows.GridEX.EditMode.EditOff
                    Return abierto
                End Function
            Dim sembrada As Integer = Pantallas.Fila(grid, "IDOrigen", "B005TON")
            Assert.IsFalse(abre(sembrada, "IDOrigen"))
            Assert.IsTrue(abre(sembrada, "DescOrigen"))
            Assert.IsTrue(abre(-1, "IDOrigen"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
