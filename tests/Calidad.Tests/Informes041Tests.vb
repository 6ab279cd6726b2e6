' 041 MntoMaestro: the reports its screens print from their print command, on the seeded work order
' OT000410 (410001): the order's sheet, the ticked orders' sheets and the period's expenses.
<TestFixture()> Public Class Informes041Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>The report document the viewer shows (its selection and formulas).</summary>
    ''' <summary>The order's sheet: the order selected, its currency's formula in the sheet and its subreports.</summary>
    <Test()> Public Sub OrdenDeTrabajoImprimeSuHojaEnSuMoneda()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MNTOOT"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {410001})
            Assert.IsEmpty(Ayudas.Imprimir(form, "LSTMNTOOT"))
            Dim d As Object = Ayudas.Documento()
            Assert.AreEqual("({LSTMNTOOT.IDOT} =  410001)", d.RecordSelectionFormula)
            Assert.AreEqual("'True'", d.DataDefinition.FormulaFields("MonedaOT").Text)
            Assert.AreEqual("'True'", d.Subreports("Gastos").DataDefinition.FormulaFields("MonedaOT").Text)
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

    ''' <summary>The orders' printing query prints the sheets of the ticked orders, after its options.</summary>
    <Test()> Public Sub ImpresionDeOTsImprimeLasMarcadas()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIOTIMPRESION"), CIMnto)
        Try
            form.Execute()
            Ayudas.Marcar(form, "NROT", "OT000410")
            CollectionAssert.AreEqual(New String() {"Opciones del informe"}, Ayudas.Imprimir(form, "LSTMNTOOT"))
            Assert.AreEqual("({LSTMNTOOT.IDOT} in [ 410001])", Ayudas.Documento().RecordSelectionFormula)
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

    ''' <summary>The closing query prints the order sheet of each ticked order, two ticked giving both.</summary>
    <Test()> Public Sub CierreDeOTsImprimeLasMarcadas()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIOTCIERRE"), CIMnto)
        Try
            form.Execute()
            Ayudas.Marcar(form, "NROT", "OT000410")
            Ayudas.Marcar(form, "NROT", "OT000412")
            ' No report is linked to the screen in the seed: the order sheet runs as its print command runs a linked one.
            Dim cmd As New Janus.Windows.UI.CommandBars.UICommand("LSTMNTOOT") With {.Tag = ExpertisApp.GetUserReport("LSTMNTOOT")}
            Ayudas.SinMensajes(Sub() GetType(CIMntoBase).GetMethod("OpenReport", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {cmd, New Janus.Windows.UI.CommandBars.CommandEventArgs(cmd)}))
            Assert.AreEqual("(({LSTMNTOOT.IDOT} =  410001 or {LSTMNTOOT.IDOT} =  410041))", Ayudas.Documento().RecordSelectionFormula)
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' The period's expenses (per order, per asset): the rows the query shows, between its control dates
    ''' (079's seeded work order OT-P079, of no asset, is one order and one asset more).
    ''' </summary>
    <TestCase("CIOTGASTOSPER", "GOT", 4)>
    <TestCase("CIACTIVOHORA", "GastosAct", 2)>
    Public Sub GastosDelPeriodoImprimenLasFilasEntreSusFechas(ByVal programa As String, ByVal [alias] As String, ByVal filas As Integer)
        Dim form As CIMnto = DirectCast(Ayudas.Abrir(programa), CIMnto)
        Try
            Ayudas.Valor(form, "ClbFechaControl", New Date(2000, 1, 1))
            Ayudas.Valor(form, "ClbFechaControlHasta", New Date(2030, 1, 1))
            form.Execute()
            Assert.IsEmpty(Ayudas.Imprimir(form, [alias]))
            Assert.AreEqual(filas, Ayudas.Informe().Rows.Count)
            Assert.AreEqual(CStr(New Date(2000, 1, 1)).Quoted(), Ayudas.Documento().DataDefinition.FormulaFields("FechaDesde").Text)
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

End Class
