' 042 ObraPresup: the partial budget MGEPRE prints on the seeded budget 4200100 (chapter 1 Cimentación
' with its work 1.1): its chapter selection (CISELCAP) opens, and prints the ticked chapter.
<TestFixture()> Public Class Informes042Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub PresupuestoParcialSeleccionaLosCapitulosMarcados()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Ayudas.Abrir("MGEPRE"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {4200100})
            Assert.IsEmpty(Ayudas.Imprimir(form, "PRESPARVAL"))
            Dim ci As Cyrinex.Expertis.Engine.UI.CIMnto = ShellSession.Shell.MdiChildren.OfType(Of Cyrinex.Expertis.Engine.UI.CIMnto)().Single(Function(f) f.GetType().Name = "CISeleccionCapitulos")
            CollectionAssert.AreEqual(New String() {"1"}, Ayudas.Columna(ci.Grid, "CodTrabajo"))
            Ayudas.Marcar(ci, "CodTrabajo", "1")
            Assert.IsEmpty(Ayudas.Imprimir(ci, "PRESPARVAL"))
            Dim documento As CrystalDecisions.CrystalReports.Engine.ReportDocument = Ayudas.Documento()
            StringAssert.EndsWith("PRESPARVAL.rpt", documento.FileName)
            StringAssert.Contains("4200100", documento.RecordSelectionFormula)
            StringAssert.Contains("4200111", documento.RecordSelectionFormula)
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

End Class
