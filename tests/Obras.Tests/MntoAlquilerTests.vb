' 003 Alquiler: the rental contracts' screen opened from its menu item (Obras > Alquileres, OBALQUILER)
' on the seeded rental ALQ-003 (db/app/seed/51_003_Alquiler.sql: work order 1 with 10 units of
' OBRA-MAT in process, its contact person and a billing incident); a work order added from the orders'
' menu is saved with the contract, one with material out can't be deleted, and the contacts' and the
' billing incidents' dialogs list the rental's.
<TestFixture()> Public Class MntoAlquilerTests

    Private Const IDObra As Integer = 300301
    Private Const IDTrabajo As Integer = 300311

    <OneTimeSetUp()> Public Sub Abrir()
        Expertis.ScreenSupport.ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Expertis.ScreenSupport.ShellSession.Close()
    End Sub

    Private Shared Function AbrirAlquiler() As Cyrinex.Expertis.Engine.UI.SimpleMnto
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Expertis.ScreenSupport.Pantallas.Abrir("OBALQUILER"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDObra}))
        Return form
    End Function

    <Test()> Public Sub MntoAlquilerMuestraElAlquilerSusOrdenesYGuardaSuDescripcion()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirAlquiler()
        Try
            Assert.AreEqual("Alquiler de andamios (Valle)", form.CurrentRow("DescObra"))
            Dim arbol As System.Windows.Forms.TreeView = Expertis.ScreenSupport.Pantallas.Campo(Of System.Windows.Forms.TreeView)(form, "TvwTrabajos")
            Assert.AreEqual("1 -> PC-003", String.Join("|", (From n As System.Windows.Forms.TreeNode In arbol.Nodes Select n.Text).ToArray()))
            Assert.AreEqual("1", Expertis.ScreenSupport.Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtCodTrabajo").Text)
            form.CurrentRow("DescObra") = "Alquiler de andamios y vallas"
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Alquiler de andamios y vallas", New ObraCabecera().SelOnPrimaryKey(IDObra).Rows(0)("DescObra"))
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
            Dim o As New ObraCabecera
            Dim dt As DataTable = o.SelOnPrimaryKey(IDObra)
            dt.Rows(0)("DescObra") = "Alquiler de andamios (Valle)"
            o.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub UnaOrdenNuevaDelMenuSeGuardaConElAlquiler()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirAlquiler()
        Dim nueva As Object = Nothing
        Try
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() Expertis.ScreenSupport.Pantallas.Comando(form, "MnuNuevaOrden"))
            Assert.AreEqual("2", Expertis.ScreenSupport.Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtCodTrabajo").Text)
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.UpdateData())
            Dim dt As DataTable = New ObraTrabajo().Filter(New NumberFilterItem("IDObra", IDObra))
            Assert.AreEqual(New String() {"1", "2"}, (From r As DataRow In dt.Rows Order By CStr(r("CodTrabajo")) Select CStr(r("CodTrabajo"))).ToArray())
            nueva = (From r As DataRow In dt.Rows Where CStr(r("CodTrabajo")) = "2" Select r("IDTrabajo")).First()
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
            If nueva IsNot Nothing Then
                Dim t As New ObraTrabajo
                t.Delete(t.SelOnPrimaryKey(nueva))
            End If
        End Try
    End Sub

    <Test()> Public Sub UnaOrdenConMaterialEnProcesoNoSeBorra()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirAlquiler()
        Try
            Dim textos As List(Of String) = Expertis.ScreenSupport.Pantallas.Responder(Sub() Expertis.ScreenSupport.Pantallas.Comando(form, "MnuDeleteOrden"))
            StringAssert.Contains("Material en proceso", String.Join("|", textos))
            Assert.AreEqual(1, New ObraTrabajo().SelOnPrimaryKey(IDTrabajo).Rows.Count)
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub LasPersonasDeContactoSonLasDelAlquiler()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirAlquiler()
        Try
            Dim nombres As New List(Of String)
            Dim titulos As New List(Of String)
            Expertis.ScreenSupport.Pantallas.Accion(form, "Personas de Contacto", _
                Function(f As System.Windows.Forms.Form, texto As String)
                    titulos.Add(texto)
                    nombres.AddRange(Expertis.ScreenSupport.Pantallas.Columna(Expertis.ScreenSupport.Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(f, "GridContactos"), "Nombre"))
                    Return System.Windows.Forms.DialogResult.Cancel
                End Function)
            Assert.AreEqual(New String() {"Personas de Contacto - O78CLI"}, titulos.ToArray())
            Assert.AreEqual(New String() {"Ana Ruiz (jefa de obra)"}, nombres.ToArray())
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub LasIncidenciasDeFacturacionSonLasDelAlquiler()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirAlquiler()
        Try
            Dim incidencias As New List(Of String)
            Expertis.ScreenSupport.Pantallas.Accion(form, "Incidencias en la Facturación", _
                Function(f As System.Windows.Forms.Form, texto As String)
                    incidencias.AddRange(Expertis.ScreenSupport.Pantallas.Columna(Expertis.ScreenSupport.Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(f, "GridIncidencias"), "DescIncidenciasAlquiler"))
                    Return System.Windows.Forms.DialogResult.Cancel
                End Function)
            Assert.AreEqual(New String() {"Lluvia: obra parada"}, incidencias.ToArray())
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

End Class
