' 140 Configurador under 017's screens: the wardrobe C140-ARM and the shelving C140-EST with their
' height and colour (db/app/seed/70_140_Configurador.sql).
Partial Public Class ConfiguradorPantallasTests

    ''' <summary>
    ''' "Importacion" on the wardrobe itself in the structure screen: the configured characteristics of
    ''' the wardrobe (its height) and of the hinge two levels below it (its colour) enter the structure,
    ''' each at its structure line and level, with their limits and defaults; the door has none.
    ''' </summary>
    <Test()> Public Sub LaImportacionTomaLasCaracteristicasDelArticuloYDeSusComponentes()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Abrir("ANRTICULOCONFIG", "C140-ARM")
        Try
            Dim arbol As System.Windows.Forms.TreeView = Pantallas.Control(Of System.Windows.Forms.TreeView)(form, "tvwEstructuras")
            Pantallas.SinMensajes(Sub() arbol.SelectedNode = arbol.Nodes(0))
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "Importacion"))
            Dim dt As DataTable = New CfgEstructuraCaracteristica().Filter(New StringFilterItem("IDPadre", "C140-ARM"), "Nivel")
            Assert.AreEqual(2, dt.Rows.Count)
            Dim alto As DataRow = dt.Rows(0)
            Assert.AreEqual({"C140-ARM", "0", "0", "C140ALTO", "180", "100", "250", "S1"}, {alto("IDComponente"), CStr(alto("IDEstrComp")), CStr(alto("Nivel")), alto("IDCaracteristica"), alto("ValorPredeterminado"), CStr(alto("ValorMin")), CStr(alto("ValorMax")), alto("IDEstructura")})
            Assert.IsTrue(CBool(alto("SignificativaArticulo")))
            Dim color As DataRow = dt.Rows(1)
            Assert.AreEqual({"C140-BISAGRA", "9670302", "2", "C140COLOR", "ROJO"}, {color("IDComponente"), CStr(color("IDEstrComp")), CStr(color("Nivel")), color("IDCaracteristica"), color("ValorPredeterminado")})
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' The evaluation EV140-1 of the shelving configured 180 high and 30 deep, both ticked as mandatory:
    ''' its shelves' line takes 6 from table C140TBALDAS (formula C140F1, from a height of 151), and its
    ''' price adds 25 for the height's range from 151 to 250, 12 for the depth of 30 and 7.5 for the
    ''' lacquering its main subcontractor charges.
    ''' </summary>
    <Test()> Public Sub LaEvaluacionTomaLasBaldasDeLaTablaYElPrecioDeSusCaracteristicasYSuOperacionExterna()
        Dim engine As New DataEngine
        Call engine.ExecuteTask(GetType(CfgEvaluadorCaracteristica), "GetCaracteristicas", New CfgEvaluadorCaracteristica.DataGetCaracteristicas(9670318, "C140-EST", "S1", "R1"))
        Call engine.ExecuteTask(GetType(CfgEvaluadorCondicion), "GetCondicionesAcciones", New CfgEvaluadorCondicion.DataGetCondicionesAcciones(9670318, "C140-EST", "S1", "R1"))
        Dim c As New CfgEvaluadorCaracteristica
        Dim dt As DataTable = c.Filter(New NumberFilterItem("IDEvaluador", 9670318))
        For Each r As DataRow In dt.Rows
            r("Obligatoria") = True
            r("Valor") = If(CStr(r("IDCaracteristica")) = "C140ALTO", "180", "30")
        Next
        c.Update(dt)
        Dim resultado As InfoResultEvaluador = engine.ExecuteTask(GetType(cfgEvaluadorCabecera), "Evaluar", New DataEvaluacion(9670318, True))
        Assert.IsTrue(resultado.EvaluacionCorrecta, resultado.MensajeError)
        Assert.AreEqual(6, CDbl(resultado.EstructuraFinal.Select("IDComponente = 'C140-BALDA'")(0)("Cantidad")))
        Assert.AreEqual(44.5, resultado.Precio, 0.0001)
    End Sub

    ''' <summary>
    ''' A second external operation of the shelving's route (varnishing) with no price of a main
    ''' subcontractor adds nothing to the price of EV140-1: still 44.5.
    ''' </summary>
    <Test()> Public Sub UnaOperacionExternaSinPrecioNoSumaElPrecioDeLaAnterior()
        Dim ruta As New Ruta
        Dim op As DataTable = ruta.AddNew()
        Dim r As DataRow = op.NewRow()
        r("IDRutaOp") = 9670393 : r("IDArticulo") = "C140-EST" : r("IDRuta") = "R1" : r("Secuencia") = 20
        r("TipoOperacion") = 1 : r("IDOperacion") = "C140BAR" : r("DescOperacion") = "Barnizado" : r("IDCentro") = "C140CEN"
        op.Rows.Add(r)
        ruta.Update(op)
        Try
            Dim engine As New DataEngine
            Call engine.ExecuteTask(GetType(CfgEvaluadorCaracteristica), "GetCaracteristicas", New CfgEvaluadorCaracteristica.DataGetCaracteristicas(9670318, "C140-EST", "S1", "R1"))
            Call engine.ExecuteTask(GetType(CfgEvaluadorCondicion), "GetCondicionesAcciones", New CfgEvaluadorCondicion.DataGetCondicionesAcciones(9670318, "C140-EST", "S1", "R1"))
            Dim c As New CfgEvaluadorCaracteristica
            Dim dt As DataTable = c.Filter(New NumberFilterItem("IDEvaluador", 9670318))
            For Each row As DataRow In dt.Rows
                row("Obligatoria") = True
                row("Valor") = If(CStr(row("IDCaracteristica")) = "C140ALTO", "180", "30")
            Next
            c.Update(dt)
            Dim resultado As InfoResultEvaluador = engine.ExecuteTask(GetType(cfgEvaluadorCabecera), "Evaluar", New DataEvaluacion(9670318, True))
            Assert.IsTrue(resultado.EvaluacionCorrecta, resultado.MensajeError)
            Assert.AreEqual(44.5, resultado.Precio, 0.0001)
        Finally
            op = ruta.SelOnPrimaryKey(9670393)
            ruta.Delete(op)
        End Try
    End Sub

End Class
