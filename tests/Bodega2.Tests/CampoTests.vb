' 005 Bodega: the vineyards' farms, who works them and the field work targets (Bodega > Campo),
' each opened from its menu item.
Partial Public Class BodegaMaestrosTests

    <Test()> Public Sub ExplotacionesMuestraLasExplotacionesYGuardaUna()
        Try
            Dim r As DataRow = GuardarFila("BDGEXPLOTACIONFINCA", "IDExplotacionFinca", "B005EX1",
                New Dictionary(Of String, Object) From {{"IDExplotacionFinca", "B005EX2"}, {"DescExplotacionFinca", "Explotación El Soto"}}, New BdgExplotacionFinca)
            Assert.AreEqual("Explotación El Soto", r("DescExplotacionFinca"))
        Finally
            Borrar(New BdgExplotacionFinca, "B005EX2")
        End Try
    End Sub

    <Test()> Public Sub ExplotadoresMuestraLosExplotadoresYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGEXPLOTADORFINCA", "IDExplotadorFincas", "B005XP1",
                New Dictionary(Of String, Object) From {{"IDExplotadorFincas", "B005XP2"}, {"DescExplotadorFincas", "Cosechero particular"}}, New BdgExplotadorFincas)
            Assert.AreEqual("Cosechero particular", r("DescExplotadorFincas"))
        Finally
            Borrar(New BdgExplotadorFincas, "B005XP2")
        End Try
    End Sub

    <Test()> Public Sub ObjetivosDeCampoMuestraLosObjetivosYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGOBJETIVOSCAMPO", "IDObjetivoCampo", "B005PODA",
                New Dictionary(Of String, Object) From {{"IDObjetivoCampo", "B005VEND"}, {"DescObjetivoCampo", "Vendimia manual"}, {"ObjetivoDia", 900}, {"PremioUnidad", 0.02}, {"HorasJornada", 7}, {"Vigencia", 20}}, New BdgObjetivosCampo)
            Assert.AreEqual(900, CDbl(r("ObjetivoDia")))
        Finally
            Borrar(New BdgObjetivosCampo, "B005VEND")
        End Try
    End Sub

End Class
