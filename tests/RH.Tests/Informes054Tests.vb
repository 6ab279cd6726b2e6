' 054 RH: the listings the RH enquiry screens print from their print command: what each
' screen's report handler gives the report viewer (its formulas, the grid's rows). One Shell session.
<TestFixture()> Public Class Informes054Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    ''' <summary>
    ''' Opens the screen (its own request for the year it needs is all it may say), runs its query and
    ''' prints the report from its print command; the grid and the report document the viewer got.
    ''' </summary>
    Private Shared Function Imprimir(ByVal programa As String, ByVal [alias] As String, ByRef grid As Janus.Windows.GridEX.GridEX) As Object
        Dim form As CIMnto = Nothing
        Dim textos As List(Of String) = Ayudas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram(programa), CIMnto), DialogResult.OK)
        Assert.IsEmpty(textos.Where(Function(t) Not t.Contains("obligatorio")), String.Join(" | ", textos))
        Ayudas.SinMensajes(Sub() form.Execute())
        grid = form.Grid
        Assert.Greater(grid.RowCount, 0)
        Ayudas.SinMensajes(Sub() Ayudas.Imprimir(form, [alias]).ForEach(Sub(t) Assert.Fail(t)))
        Return Ayudas.Documento()
    End Function

    ''' <summary>The month's hires: the report is told the year, the month and that it lists hires.</summary>
    <Test()> Public Sub LasAltasDelMesDicenAlInformeElAñoElMesYElTipo()
        Contrato(Trabajador(), Today)
        Dim grid As Janus.Windows.GridEX.GridEX = Nothing
        Dim d As Object = Imprimir("CIALTASBAJASMENSUALES", "RHALTABAJAMENS", grid)
        Assert.AreEqual("'" & Today.Year & "'", Ayudas.Formula(d, "pAñoSeleccion"))
        Assert.AreEqual("'A'", Ayudas.Formula(d, "pTipoListado"))
        StringAssert.Contains("FechaIngreso", CStr(d.RecordSelectionFormula))
    End Sub

    ''' <summary>The seniority the screen computes is what the report gets, with the period.</summary>
    <Test()> Public Sub LaAntiguedadImprimeLasFilasCalculadas()
        Contrato(Trabajador(), Today.AddDays(-30))
        Dim grid As Janus.Windows.GridEX.GridEX = Nothing
        Dim d As Object = Imprimir("CIANTIGUEDAD", "RHANTIGUEDAD", grid)
        Assert.AreEqual(grid.RowCount, Ayudas.Informe().Rows.Count)
        StringAssert.StartsWith("'", Ayudas.Formula(d, "pFechaFinSeleccion"))
    End Sub

    <Test()> Public Sub LasBajasITDicenAlInformeElAño()
        Baja(Trabajador(), Today)
        Dim grid As Janus.Windows.GridEX.GridEX = Nothing
        Assert.AreEqual("'" & Today.Year & "'", Ayudas.Formula(Imprimir("CIBAJASIT", "RHBAJASIT", grid), "AñoSeleccion"))
    End Sub

    ''' <summary>The pending reports are the rows the screen sifted (leaves with their last report over 15 days old).</summary>
    <Test()> Public Sub LosPartesPendientesImprimenLasFilasDeLaPantalla()
        Baja(Trabajador(), Today.AddDays(-40))
        Dim grid As Janus.Windows.GridEX.GridEX = Nothing
        Dim d As Object = Imprimir("CIPARTESPENDIENTES", "RHPARTESPEND", grid)
        Assert.AreEqual(grid.RowCount, Ayudas.Informe().Rows.Count)
        Assert.AreEqual("'" & Today.ToShortDateString() & "'", Ayudas.Formula(d, "AñoSeleccion"))
    End Sub

    <Test()> Public Sub LasSustitucionesITDicenAlInformeElAño()
        Contrato(Trabajador(), Today, "Sustitucion", True, "IDSustitucion", "IT", "IDOperarioSustituye", Trabajador())
        Dim grid As Janus.Windows.GridEX.GridEX = Nothing
        Assert.AreEqual("'" & Today.Year & "'", Ayudas.Formula(Imprimir("CISUSTITUCIONESIT", "RHSUSTITUCIONIT", grid), "AñoSeleccion"))
    End Sub

End Class
