' 215 EstadisticaCompras: the purchase statistics' reports from their screens' print command (issue 46):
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

    ''' <summary>
    ''' Opens the screen (with its first report type chosen where a combo is named), runs its query and
    ''' prints the report from its print command, choosing the first two groupings where it asks; the
    ''' report document the viewer got.
    ''' </summary>
    Private Shared Function Imprimir(ByVal programa As String, ByVal [alias] As String, Optional ByVal tipo As String = Nothing, Optional ByVal antes As Action(Of System.Windows.Forms.Form) = Nothing, Optional ByVal despues As Action(Of Cyrinex.Expertis.Engine.UI.CIMnto) = Nothing) As Object
        Dim form As System.Windows.Forms.Form = Nothing
        Ayudas.Responder(Sub() form = ShellSession.OpenProgram(programa), System.Windows.Forms.DialogResult.OK)
        If tipo IsNot Nothing Then CallByName(Ayudas.Control(Of System.Windows.Forms.Control)(form, tipo), "SelectedIndex", CallType.Let, 0)
        If antes IsNot Nothing Then antes(form)
        Ayudas.SinMensajes(Sub() DirectCast(form, Cyrinex.Expertis.Engine.UI.CIMnto).Execute())
        If despues IsNot Nothing Then despues(DirectCast(form, Cyrinex.Expertis.Engine.UI.CIMnto))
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

    <Test()> Public Sub LaEstadisticaDeFacturasRecibeLaMoneda()
        Assert.AreEqual("'Euro'", Formula(Imprimir("ESTFACCOM", "LEFC"), "Moneda"))
    End Sub

    ''' <summary>The detailed statistics are told the screen's criteria.</summary>
    <Test()> Public Sub LaEstadisticaDetalladaRecibeLosCriterios()
        Dim d As Object = Imprimir("ESTFCDET", "LEFCD", Nothing, Sub(f) Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(f, "fwiProveedor").Text = "P215PROV")
        Assert.AreEqual("'P215PROV'", Formula(d, "Proveedor"))
    End Sub

    ''' <summary>The files' invoices report binds the invoices ticked.</summary>
    <Test()> Public Sub LasFacturasDeExpedientesSonLasMarcadas()
        Dim d As Object = Imprimir("ESTEXPCOMP", "EXPFACT", Nothing, Nothing, Sub(f) f.CheckRecord(Ayudas.Columna(f.Grid, "NFactura").IndexOf("FC-P215-1")))
        Assert.AreEqual({"FC-P215-1"}, (From r As DataRow In DirectCast(d.Database.Tables(0).DataSource, DataSet).Tables(0).Rows Select CStr(r("NFactura"))).ToArray())
    End Sub

    ''' <summary>The two-level statistics by years bind the rows computed for the groupings chosen in the dialog.</summary>
    <TestCase("ESTACANOS", "EACAD", "cboTipo")>
    <TestCase("ESTFCANOS", "EFCAD", "cbxTipo")>
    Public Sub LaEstadisticaPorAñosAgrupaPorLasDosAgrupacionesElegidas(ByVal programa As String, ByVal [alias] As String, ByVal tipo As String)
        Dim d As Object = Imprimir(programa, [alias], tipo)
        Assert.AreEqual("'PROVEEDOR y ARTÍCULO'", Formula(d, "TipoInforme"))
        Assert.Greater(Filas(d), 0)
    End Sub

End Class
