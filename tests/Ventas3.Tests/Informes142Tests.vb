' 142 EstadisticaVentas: the sales statistics' reports from their screens' print command (issue 46): the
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

    ''' <summary>
    ''' Opens the screen (with its first report type chosen where a combo is named), runs its query and
    ''' prints the report from its print command, choosing the first two groupings where it asks; the
    ''' report document the viewer got.
    ''' </summary>
    Private Shared Function Imprimir(ByVal programa As String, ByVal [alias] As String, Optional ByVal tipo As String = Nothing) As Object
        Dim form As System.Windows.Forms.Form = Nothing
        Ayudas.Responder(Sub() form = ShellSession.OpenProgram(programa), System.Windows.Forms.DialogResult.OK)
        If tipo IsNot Nothing Then CallByName(Ayudas.Control(Of System.Windows.Forms.Control)(form, tipo), "SelectedIndex", CallType.Let, 0)
        Ayudas.SinMensajes(Sub() DirectCast(form, Cyrinex.Expertis.Engine.UI.CIMnto).Execute())
        Dim textos As List(Of String) = Ayudas.Responder(Sub() Ayudas.Imprimir(form, [alias]), Function(t As String) System.Windows.Forms.DialogResult.OK,
            Sub(f As System.Windows.Forms.Form)
                If f.GetType().Name <> "frmSelAgrupacion" Then
                    f.DialogResult = System.Windows.Forms.DialogResult.OK
                    f.Close()
                    Return
                End If
                CallByName(Ayudas.Control(Of System.Windows.Forms.Control)(f, "cboAgrupacion1"), "SelectedIndex", CallType.Let, 0)
                CallByName(Ayudas.Control(Of System.Windows.Forms.Control)(f, "cboAgrupacion2"), "SelectedIndex", CallType.Let, 1)
                CallByName(Ayudas.Control(Of System.Windows.Forms.Control)(f, "cmdAceptar"), "PerformClick", CallType.Method)
            End Sub)
        Assert.IsEmpty(textos, String.Join(" | ", textos))
        Return Ayudas.Documento()
    End Function

    Private Shared Function Formula(ByVal documento As Object, ByVal nombre As String) As String
        Return CStr(documento.DataDefinition.FormulaFields(nombre).Text)
    End Function

    Private Shared Function Filas(ByVal documento As Object) As Integer
        Return CInt(documento.Database.Tables(0).DataSource.Tables(0).Rows.Count)
    End Function

    ''' <summary>The report by market of the delivery notes is a procedure given the screen's values as parameters.</summary>
    <Test()> Public Sub ElInformePorMercadoRecibeLosParametrosDeLaPantalla()
        Dim d As Object = Imprimir("ESTALBVEN", "ESTMERCADO;1")
        Dim nombres As New List(Of String)
        For Each p As Object In d.ParameterFields
            nombres.Add(CStr(p.Name))
        Next
        CollectionAssert.AreEquivalent({"@fechadesde", "@fechahasta", "@clientedesde", "@clientehasta", "@mercado", "@tipocliente"}, nombres)
    End Sub

    ''' <summary>The agents' settlement is told the currency by its code (0 for A).</summary>
    <Test()> Public Sub LaLiquidacionDeRepresentantesRecibeLaMoneda()
        Assert.AreEqual("'0'", Formula(Imprimir("ESTFACVEN", "ILIQR"), "Moneda"))
    End Sub

    ''' <summary>The two-level statistics by years bind the rows computed for the groupings chosen in the dialog.</summary>
    <TestCase("ESTAVANOS", "EAVAD", "cboTipo")>
    <TestCase("ESTFVANOS", "EFVAD", "cbxTipo")>
    Public Sub LaEstadisticaPorAñosAgrupaPorLasDosAgrupacionesElegidas(ByVal programa As String, ByVal [alias] As String, ByVal tipo As String)
        Dim d As Object = Imprimir(programa, [alias], tipo)
        Assert.AreEqual("'CLIENTE y ARTÍCULO'", Formula(d, "TipoInforme"))
        Assert.Greater(Filas(d), 0)
    End Sub

End Class
