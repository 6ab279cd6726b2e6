' 139 frmVisual (VISORINMUEBLES): its "Inmueble" menu opens the buildings' search (entity
' InmuebleCabecera, vFrmVisualInmueble), which lists each building by its code and address.
<TestFixture()> Public Class Registro139Tests

    <OneTimeSetUp()> Public Sub Abrir()
        Expertis.ScreenSupport.ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Expertis.ScreenSupport.ShellSession.Close()
    End Sub

    <Test()> Public Sub LaBusquedaDeInmueblesListaLosEdificios()
        Dim form As System.Windows.Forms.Form = Expertis.ScreenSupport.Pantallas.Abrir("VISORINMUEBLES")
        Dim edificios As New List(Of String)
        Try
            Expertis.ScreenSupport.Pantallas.Responder(
                Sub() form.GetType().GetMethod("mnuInmueble_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {Nothing, Nothing}),
                Function(f As System.Windows.Forms.Form, texto As String)
                    ' The user's search with no criteria.
                    Dim ctr As Object = Expertis.ScreenSupport.Pantallas.Campo(Of Object)(Expertis.ScreenSupport.Pantallas.Campo(Of Object)(f, "AdvancedSearchUtility1"), "AdvancedSearchCtr2")
                    CallByName(ctr, "ApplyFilter", CallType.Method, False)
                    Dim grid As Object = Expertis.ScreenSupport.Pantallas.Campo(Of Object)(ctr, "GridAdvSearch")
                    edificios.AddRange(From i In Enumerable.Range(0, CInt(grid.RowCount)) Select CStr(grid.GetRow(i).Cells("NInmueble").Value & ": " & grid.GetRow(i).Cells("DescInmueble").Value))
                    Return System.Windows.Forms.DialogResult.Cancel
                End Function)
            CollectionAssert.AreEqual({"LOCAL1: CL Mayor 1 Madrid"}, edificios)
        Finally
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

End Class
