' 142 EstadisticaVentas: the sales statistics' reports from their screens' print command: the
' parameters, formulas and data each handler gives the report viewer. One Shell session.
<TestFixture()> Public Class Informes142Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    ''' <summary>The report by market of the delivery notes is a procedure given the screen's values as parameters.</summary>
    <Test()> Public Sub ElInformePorMercadoRecibeLosParametrosDeLaPantalla()
        Dim d As Object = Ayudas.ImprimirEstadistica("ESTALBVEN", "ESTMERCADO;1")
        Dim nombres As New List(Of String)
        For Each p As Object In d.ParameterFields
            nombres.Add(CStr(p.Name))
        Next
        CollectionAssert.AreEquivalent({"@fechadesde", "@fechahasta", "@clientedesde", "@clientehasta", "@mercado", "@tipocliente"}, nombres)
    End Sub

    ''' <summary>The agents' settlement is told the currency by its code (0 for A).</summary>
    <Test()> Public Sub LaLiquidacionDeRepresentantesRecibeLaMoneda()
        Assert.AreEqual("'0'", Ayudas.Formula(Ayudas.ImprimirEstadistica("ESTFACVEN", "ILIQR"), "Moneda"))
    End Sub

    ''' <summary>The two-level statistics by years bind the rows computed for the groupings chosen in the dialog.</summary>
    <TestCase("ESTAVANOS", "EAVAD", "cboTipo")>
    <TestCase("ESTFVANOS", "EFVAD", "cbxTipo")>
    Public Sub LaEstadisticaPorAñosAgrupaPorLasDosAgrupacionesElegidas(ByVal programa As String, ByVal [alias] As String, ByVal tipo As String)
        Dim d As Object = Ayudas.ImprimirEstadistica(programa, [alias], tipo)
        Assert.AreEqual("'CLIENTE y ARTÍCULO'", Ayudas.Formula(d, "TipoInforme"))
        Assert.Greater(Ayudas.Informe().Rows.Count, 0)
    End Sub

End Class
