' 215 EstadisticaCompras: the purchase statistics' reports from their screens' print command:
' the formulas and data each handler gives the report viewer. One Shell session.
<TestFixture()> Public Class Informes215Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    <Test()> Public Sub LaEstadisticaDeFacturasRecibeLaMoneda()
        Assert.AreEqual("'Euro'", Ayudas.Formula(Ayudas.ImprimirEstadistica("ESTFACCOM", "LEFC"), "Moneda"))
    End Sub

    ''' <summary>The detailed statistics are told the screen's criteria.</summary>
    <Test()> Public Sub LaEstadisticaDetalladaRecibeLosCriterios()
        Dim d As Object = Ayudas.ImprimirEstadistica("ESTFCDET", "LEFCD", Nothing, Sub(f) Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(f, "fwiProveedor").Text = "P215PROV")
        Assert.AreEqual("'P215PROV'", Ayudas.Formula(d, "Proveedor"))
    End Sub

    ''' <summary>The files' invoices report binds the invoices ticked.</summary>
    <Test()> Public Sub LasFacturasDeExpedientesSonLasMarcadas()
        Dim d As Object = Ayudas.ImprimirEstadistica("ESTEXPCOMP", "EXPFACT", Nothing, Nothing, Sub(f) f.CheckRecord(Ayudas.Columna(f.Grid, "NFactura").IndexOf("FC-P215-1")))
        Assert.AreEqual({"FC-P215-1"}, (From r As DataRow In Ayudas.Informe().Rows Select CStr(r("NFactura"))).ToArray())
    End Sub

    ''' <summary>The two-level statistics by years bind the rows computed for the groupings chosen in the dialog.</summary>
    <TestCase("ESTACANOS", "EACAD", "cboTipo")>
    <TestCase("ESTFCANOS", "EFCAD", "cbxTipo")>
    Public Sub LaEstadisticaPorAñosAgrupaPorLasDosAgrupacionesElegidas(ByVal programa As String, ByVal [alias] As String, ByVal tipo As String)
        Dim d As Object = Ayudas.ImprimirEstadistica(programa, [alias], tipo)
        Assert.AreEqual("'PROVEEDOR y ARTÍCULO'", Ayudas.Formula(d, "TipoInforme"))
        Assert.Greater(Ayudas.Informe().Rows.Count, 0)
    End Sub

End Class
