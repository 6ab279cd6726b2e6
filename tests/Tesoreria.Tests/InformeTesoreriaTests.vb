' 104 InformeTesoreria: the 347 and 349 declarations screen opened from its menu item (Tesorería >
' Informes): the years and declaration numbers it offers, a list printed through the report
' stand-in; the files of both declarations (Negocio's GenerarFicheros): the 347's threshold and its
' totals per third party, the 349's intra-community operators of the declarations chosen.
<TestFixture()> Public Class InformeTesoreriaTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    ''' <summary>The year of the seeded invoices and declarations: last year (the 347 list offers three years around this one).</summary>
    Private Shared ReadOnly Año As Integer = Today.Year - 1

    Private Shared Function Valores(ByVal combo As Cyrinex.Expertis.Engine.UI.ComboBox, ByVal columna As String) As List(Of String)
        Return (From dr As DataRow In DirectCast(combo.DataSource, DataTable).Rows Select CStr(dr(columna))).ToList()
    End Function

    <Test()> Public Sub InformeTesoreriaOfreceLasDeclaracionesEImprime347()
        Dim form As Form = Ayudas.Abrir("INFORMETESORERIA")
        Dim año2 As Cyrinex.Expertis.Engine.UI.ComboBox = Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "fwiAño2")
        CollectionAssert.Contains(Valores(año2, "AñoDeclaracionIVA"), CStr(Año))

        ' The sales declarations of last year (1 and 3) once the customers' 349 list is chosen.
        Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "fwiInformeClte349").Checked = True
        Ayudas.Valor(form, "fwiAño2", Año)
        Assert.AreEqual(New String() {"1", "3"}, Valores(Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "fwiDeclaracionDesde"), "NDeclaracionIVA").ToArray())

        ' The customers' 347 list of last year, printed through the report stand-in.
        Ayudas.Valor(form, "fwiAño", Año)
        Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "fwiInformeClte347").Checked = True
        Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "fwiInformeProv347").Checked = False
        Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "fwiDisquete347").Checked = False
        Ayudas.SinMensajes(Sub() Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(form, "cmbAceptar").PerformClick())
        Assert.IsTrue(ShellSession.Shell.MdiChildren.Any(Function(f) f.GetType().FullName = "Cyrinex.Expertis.Engine.UI.ReportViewer"))
    End Sub

    ' The 349 file alone, chosen after the year, offers the declarations (the purchases' 2 of last year).
    <Test()> Public Sub ElFichero349SoloOfreceLasDeclaraciones()
        Dim form As Form = Ayudas.Abrir("INFORMETESORERIA")
        Ayudas.Valor(form, "fwiAño2", Año)
        Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "fwiDisquete349").Checked = True
        Dim desde As Cyrinex.Expertis.Engine.UI.ComboBox = Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "fwiDeclaracionDesde")
        Assert.IsNotNull(desde.DataSource)
        CollectionAssert.Contains(Valores(desde, "NDeclaracionIVA"), "2")
    End Sub

    <Test()> Public Sub SinAñoNoSeImprime()
        Dim form As Form = Ayudas.Abrir("INFORMETESORERIA")
        Dim textos As List(Of String) = Ayudas.Responder(Sub() Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(form, "cmbAceptar").PerformClick(), DialogResult.OK)
        Assert.AreEqual(New String() {"El Campo Año es obligatorio."}, textos.ToArray())
    End Sub

    <Test()> Public Sub Fichero347DeclaraLosTercerosQueSuperanElUmbral()
        Dim dt As DataTable = New GenerarFicheros().GenerarFichero347(Año)
        Dim lineas As List(Of String) = (From dr As DataRow In dt.Rows Select CStr(dr("Linea"))).ToList()
        Assert.IsTrue(lineas.All(Function(l) l.Length = 500))
        ' The declarant, then the customer of 6050 (3000 + 2000 and their VAT); the supplier of 1210 is under 3005.06.
        Assert.AreEqual(2, lineas.Count)
        StringAssert.StartsWith("1347" & Año, lineas(0))
        Assert.AreEqual("000000001", lineas(0).Substring(135, 9))
        Assert.AreEqual(" 00000000605000", lineas(0).Substring(144, 15))
        StringAssert.StartsWith("2347" & Año, lineas(1))
        Assert.AreEqual("B12345678", lineas(1).Substring(17, 9))
        StringAssert.StartsWith("CLIENTE TESORERÍA 347 SL", lineas(1).Substring(35, 40))
        Assert.AreEqual("ES", lineas(1).Substring(78, 2))
        Assert.AreEqual("B", lineas(1).Substring(81, 1))
        Assert.AreEqual(" 00000000605000", lineas(1).Substring(82, 15))
    End Sub

    <Test()> Public Sub Fichero349DeclaraLasOperacionesIntracomunitarias()
        ' Declaration 1 of last year: the French customer's delivery (key E); the Spanish customer's invoice is not intra-community.
        Dim dt As DataTable = New GenerarFicheros().GenerarFichero349(Año, 1, "1", "1")
        Dim lineas As List(Of String) = (From dr As DataRow In dt.Rows Select CStr(dr("Linea"))).ToList()
        Assert.AreEqual(2, lineas.Count)
        StringAssert.StartsWith("1349" & Año, lineas(0))
        Assert.AreEqual("1T", lineas(0).Substring(135, 2))
        Assert.AreEqual("000000001", lineas(0).Substring(137, 9))
        Assert.AreEqual("FR12345678901", lineas(1).Substring(75, 17).Trim())
        Assert.AreEqual("E", lineas(1).Substring(132, 1))
        Assert.AreEqual("0000000200000", lineas(1).Substring(133, 13))
        ' A range with no intra-community invoice gives the declarant's record alone.
        Assert.AreEqual(1, New GenerarFicheros().GenerarFichero349(Año, 0, "2", "3").Rows.Count)
    End Sub

End Class
