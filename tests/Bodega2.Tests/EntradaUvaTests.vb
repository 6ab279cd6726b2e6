' 005 Bodega: the grape intake (Bodega > Vendimia > Entradas de Uva, BDGENTR) with its weight read
' from 006's weighbridge stand-in (the scale's message in the file JH_COMMBASE_PORTFILE names), the
' must it puts into a deposit (a new wine standing there) and the grower's quota it declares against.
Partial Public Class BodegaMaestrosTests

    ''' <summary>The seeded intake shows; "Neto" reads the scale (1250 kg) and declares that weight; a variety line takes it and the intake is saved with them.</summary>
    <Test()> Public Sub EntradaMuestraLaEntradaYLeeElNetoDeLaBascula()
        Dim fichero As String = IO.Path.GetTempFileName()
        Environment.SetEnvironmentVariable("JH_COMMBASE_PORTFILE", fichero)
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGENTR"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {900510}))
            Application.DoEvents()
            Assert.AreEqual("E-0002", form.CurrentRow("NEntrada"))
            Assert.AreEqual("Cosechero Viñas del Alto", form.CurrentRow("DescCartillista"))
            IO.File.WriteAllText(fichero, "00B400100151" & Chr(3))
            ' The intake of the harvest in course shows locked, its weighing buttons too: their handler is run.
            Dim btnNeto As Reflection.MethodInfo = form.GetType().GetMethod("btnNeto_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Pantallas.SinMensajes(Sub() btnNeto.Invoke(form, New Object() {form, EventArgs.Empty}))
            Assert.AreEqual(1250, CDbl(Pantallas.Control(Of NumericTextBox)(form, "FwiNeto").Value))
            Assert.AreEqual(1250, CDbl(Pantallas.Control(Of NumericTextBox)(form, "fwiDeclarado").Value))
            ' A new variety line takes the rest of the net and of 100%.
            Dim variedades As Grid = Pantallas.Control(Of Grid)(form, "jsgVariedades")
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(variedades, -1, "IDVariedad", "B005TEM"))
            Dim linea As DataRow = CType(variedades.DataSource, DataTable).Rows(0)
            Assert.AreEqual(1250, CDbl(linea("Neto")))
            Assert.AreEqual(100, CDbl(linea("Porcentaje")))
            ' The must goes into the tank D005E (a second line beside the seeded one), as the harvest's red grape item.
            Dim depositos As Grid = Pantallas.Control(Of Grid)(form, "jsgDepositos")
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(depositos, -1, "IDDeposito", "D005E"))
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(depositos, 1, "IDArticulo", "V001-ART"))
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(depositos, 1, "Cantidad", "1250"))
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual(1250, CDbl(New BdgEntrada().SelOnPrimaryKey(900510).Rows(0)("Neto")))
            Assert.AreEqual(1250, CDbl(New BdgEntradaVariedad().Filter(New NumberFilterItem("IDEntrada", 900510)).Rows(0)("Neto")))
            Dim dep As DataRow = New BdgEntradaDeposito().Filter(New NumberFilterItem("IDEntrada", 900510)).Select("IDDeposito = 'D005E' AND Cantidad = 1250")(0)
            Dim vino As DataRow = New BdgVino().SelOnPrimaryKey(dep("IDVino")).Rows(0)
            Assert.AreEqual("V001-ART", vino("IDArticulo"))
            Assert.AreEqual(1250, CDbl(New BdgDepositoVino().SelOnPrimaryKey("D005E", dep("IDVino")).Rows(0)("Cantidad")))
        Finally
            Pantallas.Cerrar()
            Environment.SetEnvironmentVariable("JH_COMMBASE_PORTFILE", Nothing)
            IO.File.Delete(fichero)
            Dim bo As New BdgEntradaVariedad
            bo.Delete(bo.Filter(New NumberFilterItem("IDEntrada", 900510)))
            Dim boDep As New BdgEntradaDeposito
            Dim nuevas() As DataRow = boDep.Filter(New NumberFilterItem("IDEntrada", 900510)).Select("IDLinea <> 900511")
            If nuevas.Length > 0 Then boDep.Delete(nuevas.CopyToDataTable())
            Dim ent As DataTable = New BdgEntrada().SelOnPrimaryKey(900510)
            ent.Rows(0)("Neto") = 1000
            ent.Rows(0)("Declarado") = 1000
            Call New BdgEntrada().Update(ent)
        End Try
    End Sub

    ''' <summary>The theoretical degree is graded against its analysis variable's range (8 to 16): 13 is kept as the value, 20 is refused and the box goes back to 13.</summary>
    <Test()> Public Sub EntradaGradoFueraDelIntervaloSeRechaza()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGENTR"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {900501}))
            Application.DoEvents()
            Dim grado As NumericTextBox = Pantallas.Control(Of NumericTextBox)(form, "ntxtGradoTeorico")
            Dim analisis As DataTable = CType(Pantallas.Control(Of Grid)(form, "jsgAnalisis").DataSource, DataTable)
            grado.Text = "13"
            Pantallas.Salir(grado)
            Assert.AreEqual(13, CDbl(analisis.Select("IDVariable = 'B005GRA'")(0)("Valor")))
            grado.Text = "20"
            Dim ex As Exception = Assert.Catch(Sub() Pantallas.Salir(grado))
            StringAssert.Contains("intervalo", ex.GetBaseException().Message)
            Assert.AreEqual(13, CDbl(grado.Text))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The intakes query (BDGCIENTRADAS) lists the seeded intake's grower line of the latest harvest with its weights.</summary>
    <Test()> Public Sub ConsultaEntradasMuestraLaEntradaDelCartillista()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIENTRADAS"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim fila As Integer = Pantallas.Fila(form.Grid, "NEntrada", "E-0001")
            Assert.AreEqual("C005-01", CStr(form.Grid.GetRow(fila).Cells("IDCartillista").Value))
            Assert.AreEqual(3000, CDbl(form.Grid.GetRow(fila).Cells("Declarado").Value))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The intakes queries by deposit, vineyard, variety and billing line list the seeded intakes' lines.</summary>
    <Test()> Public Sub ConsultasDeEntradasMuestranSusLineas()
        For Each consulta As String() In New String()() {
                New String() {"BDGCIENTRADASDEP", "E-0002", "IDDeposito", "D005B"},
                New String() {"BDGCIENTRADASFINCA", "E-0001", "CFinca", "F116"},
                New String() {"BDGCIENTRADASVAR", "E-0001", "IDVariedad", "B005TEM"},
                New String() {"BDGCIENTRADASFACT", "E-0001", "IDProveedor", "A4PROV"}}
            Dim form As CIMnto = DirectCast(Pantallas.Abrir(consulta(0)), CIMnto)
            Try
                Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
                Dim fila As Integer = Pantallas.Fila(form.Grid, "NEntrada", consulta(1))
                Assert.AreEqual(consulta(3), CStr(form.Grid.GetRow(fila).Cells(consulta(2)).Value), consulta(0))
            Finally
                Pantallas.Cerrar()
            End Try
        Next
    End Sub

    ''' <summary>Deleting an intake's deposit line takes its wine out of the deposit again (stay, wine and occupancy).</summary>
    <Test()> Public Sub EntradaBorrarDepositoSacaElVino()
        Dim bo As New BdgEntradaDeposito
        Dim dt As DataTable = bo.AddNewForm()
        dt.Rows(0)("IDEntrada") = 900501
        dt.Rows(0)("IDDeposito") = "D005B"
        dt.Rows(0)("IDArticulo") = "V001-ART"
        dt.Rows(0)("Cantidad") = 3000
        bo.Update(dt)
        Dim lineas As DataTable = bo.Filter(New NumberFilterItem("IDEntrada", 900501))
        Dim idVino As Guid = CType(lineas.Rows(0)("IDVino"), Guid)
        Assert.AreEqual(3000, CDbl(New BdgDeposito().SelOnPrimaryKey("D005B").Rows(0)("Ocupacion")))
        bo.Delete(lineas)
        Assert.AreEqual(0, New BdgVino().SelOnPrimaryKey(idVino).Rows.Count)
        Assert.AreEqual(0, New BdgDepositoVino().SelOnPrimaryKey("D005B", idVino).Rows.Count)
        Assert.AreEqual(0, CDbl(New BdgDeposito().SelOnPrimaryKey("D005B").Rows(0)("Ocupacion")))
    End Sub

    ''' <summary>A grower's line saved brings his card's declared red grapes to what his intakes declare (3000 + 5000).</summary>
    <Test()> Public Sub EntradaDeclaraContraElCupoDelCartillista()
        Dim bo As New BdgEntradaCartillista
        Dim dt As DataTable = bo.AddNewForm()
        dt.Rows(0)("IDEntrada") = 900501
        dt.Rows(0)("IDCartillista") = "C005-01"
        dt.Rows(0)("TipoVariedad") = BdgTipoVariedad.Tinta
        dt.Rows(0)("Declarado") = 5000
        bo.Update(dt)
        Try
            Dim cv As DataRow = New BdgCartillistaVendimia().SelOnPrimaryKey("C005-01", 2025).Rows(0)
            Assert.AreEqual(8000, CDbl(cv("DclrdT")))
            Assert.AreEqual(12000, CDbl(cv("MaxT")) - CDbl(cv("DclrdT")))
        Finally
            bo.Delete(bo.Filter(New NumberFilterItem("IDEntrada", 900501)).Select("Declarado = 5000").CopyToDataTable())
            Dim cv As DataTable = New BdgCartillistaVendimia().SelOnPrimaryKey("C005-01", 2025)
            cv.Rows(0)("DclrdT") = 3000
            Call New BdgCartillistaVendimia().Update(cv)
        End Try
    End Sub

End Class
