' 227 GestionContactos: MntoGestionContactos, the contact persons' master (070 CRM's PersonaContacto),
' opened from Ventas > CRM, with the customers the person is a contact of.
<TestFixture()> Public Class GestionContactosTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub MntoGestionContactosMuestraLaPersonaYSusClientesYGuardaUnCambio()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("GESTCONTACTOS"), SimpleMnto)
        Dim persona As New Cyrinex.Expertis.Business.CRM.PersonaContacto
        Try
            form.NavigateToPrimaryKey(New Object() {2270001})
            Application.DoEvents()
            Assert.AreEqual("Lucía", Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtNombre").Text)
            CollectionAssert.Contains(Pantallas.Columna(Pantallas.Campo(Of Grid)(form, "jsgCliente"), "IDCliente"), "C227CLI")

            form.CurrentRow("TelefonoPersonal") = "976999227"
            form.UpdateData()
            Assert.AreEqual("976999227", persona.SelOnPrimaryKey(2270001).Rows(0)("TelefonoPersonal"))
        Finally
            Dim dt As DataTable = persona.SelOnPrimaryKey(2270001)
            dt.Rows(0)("TelefonoPersonal") = "976000227"
            persona.Update(dt)
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub UnaPersonaNuevaRecibeSuIdentificador()
        Dim persona As New Cyrinex.Expertis.Business.CRM.PersonaContacto
        Dim dt As DataTable = persona.AddNewForm()
        Assert.Greater(CInt(dt.Rows(0)("IDPersonaContacto")), 0)
        dt.Rows(0)("Nombre") = "Persona de prueba"
        persona.Update(dt)
        Dim id As Integer = CInt(dt.Rows(0)("IDPersonaContacto"))
        Try
            Assert.AreEqual("Persona de prueba", persona.SelOnPrimaryKey(id).Rows(0)("Nombre"))
        Finally
            persona.Delete(persona.SelOnPrimaryKey(id))
        End Try
    End Sub

End Class
