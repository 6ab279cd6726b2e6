' 224 PuntoVerde (Ventas > Punto Verde): the items' green-dot fee set and cleared from their list
' (MntoPuntoVerde), the yearly declaration of the invoiced packages (CIDeclaracionAnual), the glass
' packages delivered (CIEcoVidrio) and the packaging masters.
<TestFixture()> Public Class PuntoVerdeTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    Private Shared Function PuntoVerde(ByVal articulo As String) As Double
        Return CDbl(New Articulo().SelOnPrimaryKey(articulo).Rows(0)("PuntoVerde"))
    End Function

    <Test()> Public Sub MntoPuntoVerdeFijaYBorraElPuntoVerdeDeLosArticulosListados()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("PUNTOVERDE"), CIMnto)
        Pantallas.Control(Of AdvSearch)(form, "AdvArticulo").Text = "P224-CAJ"
        Pantallas.SinMensajes(Sub() form.Execute())
        CollectionAssert.AreEqual({"P224-CAJ"}, Pantallas.Columna(form.Grid, "IDArticulo"))

        Pantallas.Control(Of NumericTextBox)(form, "NtbNuevoPuntoVerde").Value = 0.02
        Dim textos As List(Of String) = Pantallas.Accion(form, "Actualizar Punto Verde", Function(f As Form, t As String) DialogResult.Yes)
        Assert.AreEqual(2, textos.Count, String.Join(" | ", textos))
        Assert.AreEqual(0.02, PuntoVerde("P224-CAJ"), 0.000001)
        Assert.AreEqual(0.02, CDbl(form.Grid.GetRow(0).Cells("PuntoVerde").Value), 0.000001)

        Pantallas.Accion(form, "Borrar Punto Verde", Function(f As Form, t As String) DialogResult.Yes)
        Assert.AreEqual(0.0, PuntoVerde("P224-CAJ"))
    End Sub

    <Test()> Public Sub SinNuevoPuntoVerdeNoSeActualiza()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("PUNTOVERDE"), CIMnto)
        Pantallas.Control(Of AdvSearch)(form, "AdvArticulo").Text = "P224-BOT"
        Pantallas.SinMensajes(Sub() form.Execute())
        Dim textos As List(Of String) = Pantallas.Accion(form, "Actualizar Punto Verde", Function(f As Form, t As String) DialogResult.OK)
        CollectionAssert.AreEqual({"Debe rellenar el nuevo Punto Verde."}, textos)
        Assert.AreEqual(0.05, PuntoVerde("P224-BOT"), 0.000001)
    End Sub

    ''' <summary>
    ''' A query whose dates are required: opened, its first query runs with none and says so (the
    ''' message it must show, answered); the grid stays empty.
    ''' </summary>
    Private Shared Function AbrirSinFechas(ByVal [alias] As String, ByVal mensaje As String) As CIMnto
        Dim form As CIMnto = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram([alias]), CIMnto), DialogResult.OK)
        CollectionAssert.AreEqual({mensaje}, textos)
        Assert.AreEqual(0, form.Grid.RowCount)
        Return form
    End Function

    <Test()> Public Sub CIDeclaracionAnualSumaEnvasesKilosYContribucionDeLoFacturado()
        Dim form As CIMnto = AbrirSinFechas("DECLAPV", "Debes seleccionar la fecha desde y hasta para el filtrado de la ventana.")
        Pantallas.Control(Of CalendarBox)(form, "ClbFechaDesde").Value = New Date(2026, 3, 1)
        Pantallas.Control(Of CalendarBox)(form, "ClbFechaHasta").Value = New Date(2026, 3, 31)
        Pantallas.SinMensajes(Sub() form.Execute())
        ' Only the bottle has a fee: 100 bottles of 0,4 kg at 0,05.
        Dim fila As Janus.Windows.GridEX.GridEXRow = form.Grid.GetRow(Pantallas.Fila(form.Grid, "IDTipoSubMaterial", "VIDVE"))
        Assert.AreEqual(100.0, CDbl(fila.Cells("CantidadAnualEnvases").Value))
        Assert.AreEqual(40.0, CDbl(fila.Cells("CantidadAnualKgs").Value), 0.000001)
        Assert.AreEqual(5.0, CDbl(Pantallas.Control(Of NumericTextBox)(form, "fwiTotalContribucionAnual").Value), 0.000001)
        CollectionAssert.DoesNotContain(Pantallas.Columna(form.Grid, "IDTipoSubMaterial"), "CARON")
    End Sub

    <Test()> Public Sub CIEcoVidrioDaLosEnvasesDeVidrioServidos()
        Dim form As CIMnto = AbrirSinFechas("ECOVIDRIO", "Los campos Fecha Desde y Fecha Hasta son obligatorios.")
        Pantallas.Control(Of CalendarBox)(form, "cblFechaAlbaranDesde").Value = New Date(2026, 3, 1)
        Pantallas.Control(Of CalendarBox)(form, "cblFechaAlbaranHasta").Value = New Date(2026, 3, 31)
        Pantallas.SinMensajes(Sub() form.Execute())
        Dim fila As Janus.Windows.GridEX.GridEXRow = form.Grid.GetRow(Pantallas.Fila(form.Grid, "IDArticulo", "P224-BOT"))
        Assert.AreEqual(40.0, CDbl(fila.Cells("Kgs").Value), 0.000001)
        Assert.AreEqual(5.0, CDbl(fila.Cells("Importe").Value), 0.000001)
    End Sub

    <Test()> Public Sub MntoEcoTipoMaterialGuardaUnMaterialNuevo()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("ECOTIPOMAT"), GridMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(form.Grid, -1, "IDTipoMaterial", "PLA"))
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(form.Grid, Pantallas.Fila(form.Grid, "IDTipoMaterial", "PLA"), "DescTipoMaterial", "Plástico"))
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "Ok"))
            Dim guardado As DataTable = New EcoTipoMaterial().SelOnPrimaryKey("PLA")
            Assert.AreEqual(1, guardado.Rows.Count)
            Assert.AreEqual("Plástico", guardado.Rows(0)("DescTipoMaterial"))
        Finally
            Dim m As New EcoTipoMaterial
            Dim dt As DataTable = m.SelOnPrimaryKey("PLA")
            If dt.Rows.Count > 0 Then m.Delete(dt)
        End Try
    End Sub

    ' A code with an apostrophe is checked against the listed materials like any other and saved.
    <Test()> Public Sub MntoEcoTipoMaterialGuardaUnCodigoConApostrofo()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("ECOTIPOMAT"), GridMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(form.Grid, -1, "IDTipoMaterial", "PL'A"))
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(form.Grid, Pantallas.Fila(form.Grid, "IDTipoMaterial", "PL'A"), "DescTipoMaterial", "Plástico"))
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "Ok"))
            Assert.AreEqual(1, New EcoTipoMaterial().SelOnPrimaryKey("PL'A").Rows.Count)
        Finally
            Dim m As New EcoTipoMaterial
            Dim dt As DataTable = m.SelOnPrimaryKey("PL'A")
            If dt.Rows.Count > 0 Then m.Delete(dt)
        End Try
    End Sub

    <Test()> Public Sub LosMaestrosDeEnvasesMuestranSusFilas()
        For Each p As String() In {New String() {"ECOTIPOPROD", "IDTipoProducto", "BEB"}, New String() {"ECOTIPOMAT", "IDTipoMaterial", "VID"},
                                   New String() {"ECOTIPOENV", "IDTipoEnvase", "BOT"}, New String() {"ECOCOMIND", "IDComerIndus", "IND"}}
            Dim form As Form = Pantallas.Abrir(p(0))
            Dim grid As Janus.Windows.GridEX.GridEX = Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(form, "Grid")
            Application.DoEvents()
            CollectionAssert.Contains(Pantallas.Columna(grid, p(1)), p(2), p(0))
        Next
    End Sub

End Class
