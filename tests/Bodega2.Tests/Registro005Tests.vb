' 005 BdgEntradaB (BDGENTRB): the growers' grid's card search (NCartilla, frmBdgCartillistaDisponibleVendimia)
' lists the growers' cards with their grower.
<TestFixture()> Public Class Registro005Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub LaBusquedaDeCartillasListaLasDeLaVendimia()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGENTRB"), SimpleMnto)
        Dim cartillas As New List(Of String)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {900510}))
            Dim grid As Object = Pantallas.Campo(Of Object)(form, "jsgCartillista")
            Pantallas.Responder(Sub() GetType(GridBase).GetMethod("OpenAdvancedSearch", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, New Object() {"NCartilla"}),
                                Function(f As Form, texto As String)
                                    ' The user's search with no criteria of its own.
                                    Dim ctr As Object = Pantallas.Campo(Of Object)(Pantallas.Campo(Of Object)(f, "AdvancedSearchUtility1"), "AdvancedSearchCtr2")
                                    CallByName(ctr, "ApplyFilter", CallType.Method, False)
                                    Dim g As Object = Pantallas.Campo(Of Object)(ctr, "GridAdvSearch")
                                    cartillas.AddRange(From i In Enumerable.Range(0, CInt(g.RowCount)) Select CStr(g.GetRow(i).Cells("NCartilla").Value & " " & g.GetRow(i).Cells("DescCartillista").Value))
                                    Return DialogResult.Cancel
                                End Function)
            CollectionAssert.IsSubsetOf({"1001 Cosechero Viñas del Alto", "8101 Cosechero del Majuelo"}, cartillas)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
