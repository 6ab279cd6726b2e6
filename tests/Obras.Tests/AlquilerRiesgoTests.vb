' With rental management (parameter GESTALQ), the customers' risk analysis (115 CIBloqueoCltes, Ventas >
' Riesgo) adds to each customer's risk what its rentals have still to bill (078 CalculoFacturacion): on
' the seeded rental A-EJ-01 of O78CLI (db/app/seed/70_078_Alquiler.sql) 10 scaffolds went out on 2 April
' 2024 at 9:00 and came back on 11 April at 10:00, before the return hour: 2 to 10 April, nine days of
' 10 at 4.5 less 10%, 364.5; its job 1, billed as one unit with no rate for its article, adds nothing.
<TestFixture()> Public Class AlquilerRiesgoTests

    <OneTimeSetUp()> Public Sub Abrir()
        Expertis.ScreenSupport.ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Expertis.ScreenSupport.ShellSession.Close()
    End Sub

    <Test()> Public Sub ElCalculoDelRiesgoSumaLoQueLosAlquileresTienenPorFacturar()
        Dim antes As String = New Parametro().Texto("GESTALQ")
        Parametro("GESTALQ", "1")
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Expertis.ScreenSupport.Pantallas.Abrir("CIBLOQUEOCLTES"), Cyrinex.Expertis.Engine.UI.CIMnto)
            Expertis.ScreenSupport.Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "FwIIdCliente").Text = Cliente
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.Execute())
            Expertis.ScreenSupport.Pantallas.Marcar(form, "IDCliente", Cliente)
            Dim textos As List(Of String) = Expertis.ScreenSupport.Pantallas.Accion(form, "Lanzar Cálculo del Riesgo",
                Function(f As System.Windows.Forms.Form, texto As String) System.Windows.Forms.DialogResult.Yes)
            Assert.AreEqual("Proceso finalizado.", textos.Last(), String.Join(" | ", textos))
            Dim i As Integer = Expertis.ScreenSupport.Pantallas.Fila(form.Grid, "IDCliente", Cliente)
            Assert.AreEqual(364.5, CDbl(form.Grid.GetRow(i).Cells("PdteFacturarMatAlquilado").Value), 0.001)
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
            Parametro("GESTALQ", antes)
            Dim car As New ClienteAnalisisRiesgo
            Dim dt As DataTable = car.SelOnPrimaryKey(Cliente)
            If dt.Rows.Count > 0 Then car.Delete(dt)
        End Try
    End Sub

End Class
