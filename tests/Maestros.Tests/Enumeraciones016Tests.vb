' 016's lists of db/system/seed/50_programs_016_Enumeraciones.sql on the customers' maintenance
' (MntoClientes, MCLIENTE): the invoicing period picked in its combo is saved as the customer's.
<TestFixture()> Public Class Enumeraciones016Tests

    <OneTimeSetUp()> Public Sub AbrirSesion()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub ElPeriodoDeFacturacionElegidoEnSuComboSeGuardaEnElCliente()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MCLIENTE"), SimpleMnto)
        Dim c As New Cliente
        Try
            form.GotoRecord("16001", New StringFilterItem("IDCliente", "16001"))
            Application.DoEvents()
            Dim combo As Cyrinex.Expertis.Engine.UI.ComboBox = Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "FwiPeriodoFacturacion")
            CollectionAssert.AreEqual({"Diaria", "Semanal", "Quincenal", "Mensual"}, From r As DataRowView In DirectCast(combo.DataSource, DataView) Select CStr(r("Text")))
            ' Picked as a user does: on its tab, the combo's value.
            Dim pagina As Control = combo.Parent
            Do Until TypeOf pagina Is Janus.Windows.UI.Tab.UITabPage
                pagina = pagina.Parent
            Loop
            DirectCast(pagina, Janus.Windows.UI.Tab.UITabPage).TabControl.SelectedTab = DirectCast(pagina, Janus.Windows.UI.Tab.UITabPage)
            Application.DoEvents()
            Assert.AreEqual("Diaria", combo.Text)
            combo.Value = 3
            Application.DoEvents()
            Ayudas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual(3, c.SelOnPrimaryKey("16001").Rows(0)("PeriodoFacturacion"))
        Finally
            Ayudas.Cerrar()
            Dim dt As DataTable = c.SelOnPrimaryKey("16001")
            dt.Rows(0)("PeriodoFacturacion") = 0
            c.Update(dt)
        End Try
    End Sub

End Class
