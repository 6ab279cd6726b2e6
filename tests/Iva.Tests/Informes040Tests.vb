' 040 IvaCompra: CIIVACINVERSION's print opens its VAT report dialog and prints, as a list, the
' investment goods' purchase VAT listing (IVACLT) by the screen's filter, with the dialog's title and
' the currency's decimals.
<TestFixture()> Public Class Informes040Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    <Test()> Public Sub InversionSujetoPasivoImprimeElListadoDelDialogo()
        Dim form As Form = Ayudas.Abrir("CIIVACINVERSION")
        Dim print As Janus.Windows.UI.CommandBars.UICommand = DirectCast(form.GetType().GetProperty("Print", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), Janus.Windows.UI.CommandBars.UICommand)
        Dim cmd As Janus.Windows.UI.CommandBars.UICommand = print.Commands.Cast(Of Janus.Windows.UI.CommandBars.UICommand)().First(Function(c) TypeOf c.Tag Is ReportInfo AndAlso DirectCast(c.Tag, ReportInfo).Alias = "IVACLT")
        Dim textos As List(Of String) = Ayudas.Responder(Sub() cmd.PerformClick(), Function(t) DialogResult.OK,
                                                         Sub(f) Ayudas.Control(Of System.Windows.Forms.Button)(f, "cmdAceptar").PerformClick())
        Assert.IsEmpty(textos)
        Dim doc As Object = Ayudas.Documento()
        Assert.AreEqual("IVACLT", doc.Name)
        Assert.IsNotEmpty(doc.DataDefinition.FormulaFields("Titulo").Text)
        Assert.IsNotEmpty(doc.RecordSelectionFormula)
    End Sub

End Class
