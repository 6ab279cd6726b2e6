' 147 CondicionPago: MntoCondicionPago opened from its menu item (Maestros > Comercial > Condiciones
' de pago), over the seeded condition 3060 (30 and 60 days, half each).
<TestFixture()> Public Class CondicionPagoTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Porcentaje(ByVal periodo As Integer) As Double
        Return CDbl(New CondicionPagoLinea().SelOnPrimaryKey("3060", periodo).Rows(0)("Porcentaje"))
    End Function

    <Test()> Public Sub MntoCondicionPagoMuestraLaCondicionConSusPlazosYGuardaSusDatos()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MCONDPAGO"), SimpleMnto)
        Dim condicion As New CondicionPago
        Try
            form.NavigateToPrimaryKey(New Object() {"3060"})
            Application.DoEvents()
            Assert.AreEqual("30 y 60 días", Pantallas.Control(Of System.Windows.Forms.Control)(form, "FwiDescFPago").Text)
            Dim lineas As Grid = Pantallas.Control(Of Grid)(form, "jngCondicionPagoLinea")
            CollectionAssert.AreEquivalent(New String() {"30", "60"}, Pantallas.Campo(lineas, "Periodo"))

            form.CurrentRow("DtoProntoPago") = 1.5
            Dim plazos As DataTable = DirectCast(lineas.DataSource, DataTable)
            plazos.Select("Periodo = 30")(0)("Porcentaje") = 40
            plazos.Select("Periodo = 60")(0)("Porcentaje") = 60
            form.UpdateData()

            Assert.AreEqual(1.5, CDbl(condicion.SelOnPrimaryKey("3060").Rows(0)("DtoProntoPago")))
            Assert.AreEqual(40, Porcentaje(30))
            Assert.AreEqual(60, Porcentaje(60))
        Finally
            Dim c As DataTable = condicion.SelOnPrimaryKey("3060")
            c.Rows(0)("DtoProntoPago") = 0
            condicion.Update(c)
            Dim l As New CondicionPagoLinea
            For Each periodo As Integer In New Integer() {30, 60}
                Dim dt As DataTable = l.SelOnPrimaryKey("3060", periodo)
                dt.Rows(0)("Porcentaje") = 50
                l.Update(dt)
            Next
            Pantallas.Cerrar()
        End Try
    End Sub

    ' Instalments that do not add up to 100 are not saved: the screen says so and cancels.
    <Test()> Public Sub LosPlazosQueNoSumanCienNoSeGuardan()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MCONDPAGO"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"3060"})
            Application.DoEvents()
            Dim plazos As DataTable = DirectCast(Pantallas.Control(Of Grid)(form, "jngCondicionPagoLinea").DataSource, DataTable)
            plazos.Select("Periodo = 30")(0)("Porcentaje") = 40

            Dim mensajes As List(Of String) = Pantallas.Responder(Sub() form.Ok.PerformClick(), DialogResult.OK)
            Assert.AreEqual(New String() {"La suma total de porcentajes ha de ser igual a 100."}, mensajes.ToArray())
            Assert.AreEqual(50, Porcentaje(30))
        Finally
            form.CancelData()
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
