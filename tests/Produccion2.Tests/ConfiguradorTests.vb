' 017 Configurador: the configurator's screens (Producción > Configurador) over the configurable desk
' C17-MESA (structure S1: a top and legs), its width characteristic C17ANCHO, formula C17F1, family
' C17FAM and the pending evaluation EV17-1 (db/app/seed/51_017_Configurador.sql).
<TestFixture()> Public Class ConfiguradorPantallasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Abrir(ByVal [alias] As String, ByVal ParamArray clave() As Object) As Cyrinex.Expertis.Engine.UI.SimpleMnto
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir([alias]), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(clave))
        Return form
    End Function

    <Test()> Public Sub MntoFormulaMuestraLaFormulaYGuardaSuDescripcion()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Abrir("FORMULAS", "C17F1")
        Try
            Assert.AreEqual("C17F1 = IIf(C17ANCHO > 100, 6, 4)", form.CurrentRow("Formula"))
            form.CurrentRow("DescFormula") = "Patas según el ancho"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Patas según el ancho", New CfgMaestroFormula().SelOnPrimaryKey("C17F1").Rows(0)("DescFormula"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ' The formula editor's table characteristic menu, with a table named but its closing quote not yet
    ' typed, opens no search and leaves the formula as it is.
    <Test()> Public Sub CaracteristicaDeTablaConLaTablaSinCerrarNoFalla()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Abrir("FORMULAS", "C17F1")
        Try
            Dim editor As System.Windows.Forms.Control = Pantallas.Control(Of System.Windows.Forms.Control)(form, "EditorFormula1")
            Dim rtb As System.Windows.Forms.RichTextBox = Pantallas.Campo(Of System.Windows.Forms.RichTextBox)(editor, "rtbFormula")
            rtb.Text = "C17F1 = TABLA(""T1"
            rtb.SelectionStart = rtb.Text.Length
            Pantallas.SinMensajes(Sub() Pantallas.Campo(Of Janus.Windows.UI.CommandBars.UICommand)(editor, "mnuCaractTabla").PerformClick())
            Assert.AreEqual("C17F1 = TABLA(""T1", rtb.Text)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub MntoCaracteristicaConfigMuestraLaCaracteristicaYGuardaSuInversion()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Abrir("CFGCARACT", "C17ANCHO")
        Try
            Assert.AreEqual("Ancho", form.CurrentRow("DescCaracteristica"))
            CollectionAssert.AreEquivalent({"80", "120"}, Pantallas.Columna(Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GridValores"), "Valor"))
            form.CurrentRow("CaracteristicaPadreInversa") = True
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.IsTrue(CBool(New Caracteristica().SelOnPrimaryKey("C17ANCHO").Rows(0)("CaracteristicaPadreInversa")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub DuplicarCaracteristicaCopiaLaCaracteristicaConSusValores()
        Dim c As New Caracteristica
        Try
            Dim datos As New Caracteristica.DatosDuplicarCarac
            datos.IDCaracteristicaOrigen = "C17ANCHO"
            datos.IDCaracteristicaDestino = "C17LARGO"
            datos.DescCaracteristicaDestino = "Largo"
            Call New DataEngine().ExecuteTask(GetType(Caracteristica), "DuplicarCaracteristica", datos)
            Dim copia As DataTable = c.SelOnPrimaryKey("C17LARGO")
            Assert.AreEqual("Largo", copia.Rows(0)("DescCaracteristica"))
            Dim valores As DataTable = New CaracteristicaValor().Filter(New StringFilterItem("IDCaracteristica", "C17LARGO"))
            CollectionAssert.AreEquivalent({"80", "120"}, (From r As DataRow In valores.Rows Select CStr(r("Valor"))).ToList())

            Dim ex As Exception = Assert.Catch(Sub() Call New DataEngine().ExecuteTask(GetType(Caracteristica), "DuplicarCaracteristica", datos))
            StringAssert.Contains("ya existe", ex.Message)
        Finally
            Dim v As New CaracteristicaValor
            v.Delete(v.Filter(New StringFilterItem("IDCaracteristica", "C17LARGO")))
            c.Delete(c.SelOnPrimaryKey("C17LARGO"))
        End Try
    End Sub

    <Test()> Public Sub MntoFamiliaConfigMuestraLaFamiliaYGuardaSuNota()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Abrir("CFGFAMILIA", "C17FAM")
        Try
            Assert.AreEqual("Mesas de oficina", form.CurrentRow("DescFamiliaConfiguracion"))
            CollectionAssert.Contains(Pantallas.Columna(Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GridCaracteristicas"), "IDCaracteristica"), "C17ANCHO")
            form.CurrentRow("Nota") = "Anchos de 80 y 120"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Anchos de 80 y 120", New CfgMaestroFamiliaConfiguracion().SelOnPrimaryKey("C17FAM").Rows(0)("Nota"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The structure screen paints the desk's structure S1 and shows the legs' line's rules.</summary>
    <Test()> Public Sub MntoEstructuraConfigMuestraLaEstructuraYGuardaLaCaracteristicaDeUnComponente()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Abrir("ANRTICULOCONFIG", "C17-MESA")
        Try
            Assert.AreEqual("S1", Pantallas.Control(Of System.Windows.Forms.Control)(form, "AdvIDEstructura").Text)
            Dim arbol As System.Windows.Forms.TreeView = Pantallas.Control(Of System.Windows.Forms.TreeView)(form, "tvwEstructuras")
            Assert.AreEqual(1, arbol.Nodes.Count)
            Dim patas As System.Windows.Forms.TreeNode = arbol.Nodes(0).Nodes.Cast(Of System.Windows.Forms.TreeNode)().First(Function(n) n.Text.StartsWith("C17-PATA"))
            Pantallas.SinMensajes(Sub() arbol.SelectedNode = patas)
            Dim acciones As Janus.Windows.GridEX.GridEX = Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GridAccion")
            CollectionAssert.AreEqual({"C17F1"}, Pantallas.Columna(acciones, "Valor"))
            CollectionAssert.AreEqual({"C17F2"}, Pantallas.Columna(Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GridCondicion"), "FormulaCondicion"))
            Dim caracts As Janus.Windows.GridEX.GridEX = Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GridCaracteristicas")
            DirectCast(caracts.DataSource, DataTable).Rows(0)("ValorPredeterminado") = "120"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("120", New CfgEstructuraCaracteristica().SelOnPrimaryKey(991711).Rows(0)("ValorPredeterminado"))
        Finally
            Dim c As New CfgEstructuraCaracteristica
            Dim dt As DataTable = c.SelOnPrimaryKey(991711)
            dt.Rows(0)("ValorPredeterminado") = "80"
            c.Update(dt)
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The route screen lists the operations of the desk's route R1 and saves the time of its action.</summary>
    <Test()> Public Sub MntoRutaConfigMuestraLaOperacionDeLaRutaYGuardaSuAccion()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Abrir("CFGRUTA", "C17-MESA")
        Try
            Assert.AreEqual("R1", Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "AdvIDRuta").Value)
            Dim arbol As System.Windows.Forms.TreeView = Pantallas.Control(Of System.Windows.Forms.TreeView)(form, "tvwEstructuras")
            Pantallas.SinMensajes(Sub() arbol.SelectedNode = arbol.Nodes(0))
            CollectionAssert.AreEqual({"C17MONT"}, Pantallas.Columna(Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GridRutas"), "IDOperacion"))
            Dim acciones As Janus.Windows.GridEX.GridEX = Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GridAccion")
            CollectionAssert.AreEqual({"10"}, Pantallas.Columna(acciones, "Valor"))
            DirectCast(acciones.DataSource, DataTable).Rows(0)("Valor") = "12"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("12", New CfgRutaAccion().SelOnPrimaryKey(991731).Rows(0)("Valor"))
        Finally
            Dim a As New CfgRutaAccion
            Dim dt As DataTable = a.SelOnPrimaryKey(991731)
            dt.Rows(0)("Valor") = "10"
            a.Update(dt)
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' Configuring the desk: the evaluation takes the characteristics of its structure (the width with
    ''' its default), then its conditions and actions (the legs' quantity by formula C17F1).
    ''' </summary>
    <Test()> Public Sub MntoEvaluadorCargaLasCaracteristicasCondicionesYAccionesDeLaEstructura()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Abrir("EVALUADOR", 991720)
        Try
            Assert.AreEqual("EV17-1", form.CurrentRow("NEvaluador"))
            Pantallas.Responder(Sub() Pantallas.Comando(form, "Caracteristicas1"), System.Windows.Forms.DialogResult.OK)
            Dim caracts As Janus.Windows.GridEX.GridEX = Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GridCaracteristicas")
            Dim i As Integer = Pantallas.Fila(caracts, "IDCaracteristica", "C17ANCHO")
            Assert.AreEqual("80", caracts.GetRow(i).Cells("Valor").Value)
            Assert.AreEqual(CInt(EnumEstadoEvaluador.BorradorEvaluador), CInt(New cfgEvaluadorCabecera().SelOnPrimaryKey(991720).Rows(0)("Estado")))

            Pantallas.Responder(Sub() Pantallas.Comando(form, "CondicionAccion1"), System.Windows.Forms.DialogResult.OK)
            Dim acciones As DataTable = New CfgEvaluadorAccion().Filter(New NumberFilterItem("IDEvaluador", 991720))
            Assert.AreEqual(1, acciones.Rows.Count)
            Assert.AreEqual("C17F1", acciones.Rows(0)("Valor"))
            Assert.AreEqual(1, New CfgEvaluadorCondicion().Filter(New NumberFilterItem("IDEvaluador", 991720)).Rows.Count)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The evaluation of EV17-1 with the desk's width at this value: its result and final structure.</summary>
    Private Shared Function Evaluar(ByVal ancho As String) As InfoResultEvaluador
        Dim engine As New DataEngine
        Call engine.ExecuteTask(GetType(CfgEvaluadorCaracteristica), "GetCaracteristicas", New CfgEvaluadorCaracteristica.DataGetCaracteristicas(991720, "C17-MESA", "S1", "R1"))
        Call engine.ExecuteTask(GetType(CfgEvaluadorCondicion), "GetCondicionesAcciones", New CfgEvaluadorCondicion.DataGetCondicionesAcciones(991720, "C17-MESA", "S1", "R1"))
        Dim c As New CfgEvaluadorCaracteristica
        Dim dt As DataTable = c.Filter(New NumberFilterItem("IDEvaluador", 991720))
        dt.Rows(0)("Valor") = ancho
        c.Update(dt)
        Return engine.ExecuteTask(GetType(cfgEvaluadorCabecera), "Evaluar", New DataEvaluacion(991720, True))
    End Function

    ''' <summary>
    ''' Configuring the desk 120 wide: formula C17F1 of the legs' action gives 6, so the final
    ''' structure takes 6 legs (and the top as it is).
    ''' </summary>
    <Test()> Public Sub EvaluarAplicaLaFormulaDeLaAccionALaCantidadDelComponente()
        Dim r As InfoResultEvaluador = Evaluar("120")
        Assert.IsTrue(r.EvaluacionCorrecta, r.MensajeError)
        Assert.AreEqual(6, CDbl(r.EstructuraFinal.Select("IDComponente = 'C17-PATA'")(0)("Cantidad")))
        Assert.AreEqual(1, CDbl(r.EstructuraFinal.Select("IDComponente = 'C17-TABLERO'")(0)("Cantidad")))
    End Sub

    ''' <summary>
    ''' Configuring the desk 50 wide: the legs' condition C17F2 (a width from 60) is false, so the
    ''' final structure leaves the legs out.
    ''' </summary>
    <Test()> Public Sub EvaluarDejaFueraElComponenteCuyaCondicionEsFalsa()
        Dim r As InfoResultEvaluador = Evaluar("50")
        Assert.IsTrue(r.EvaluacionCorrecta, r.MensajeError)
        Assert.AreEqual(0, r.EstructuraFinal.Select("IDComponente = 'C17-PATA'").Length)
        Assert.AreEqual(1, r.EstructuraFinal.Select("IDComponente = 'C17-TABLERO'").Length)
    End Sub

    ''' <summary>An evaluation already generated into an item cannot be evaluated again.</summary>
    <Test()> Public Sub EvaluarRechazaUnaEvaluacionYaGenerada()
        Dim cab As New cfgEvaluadorCabecera
        Dim dt As DataTable = cab.SelOnPrimaryKey(991720)
        dt.Rows(0)("Estado") = EnumEstadoEvaluador.Generado
        cab.Update(dt)
        Try
            Dim ex As Exception = Assert.Catch(Sub() Call New DataEngine().ExecuteTask(GetType(cfgEvaluadorCabecera), "Evaluar", New DataEvaluacion(991720, True)))
            StringAssert.Contains("ya generado", ex.Message)
        Finally
            dt = cab.SelOnPrimaryKey(991720)
            dt.Rows(0)("Estado") = EnumEstadoEvaluador.Pendiente
            cab.Update(dt)
        End Try
    End Sub

End Class
