' 005 Bodega: the wines' analyses along their traceability (Bodega > Análisis). The barrels' lot T26 (D005B) was made
' from T25, whose racking analysis VA005-1 gave a "Rubí" colour, and from T24, whose last one VA079-2 gave "Teja"
' (its earlier VA079-1 "Granate"); T26 has no analysis of its own.
Partial Public Class BodegaMaestrosTests

    ''' <summary>Opened from its menu (it queries before its template is chosen, and asks for it), on the lot T26: the
    ''' analyses of the two wines it was made from, a step down; with "No" the earlier analysis of T24 too.</summary>
    <Test()> Public Sub AnalisisPorTrazabilidadMuestraLosDeLosVinosDeLosQueSeHizo()
        Try
            Dim form As CIMnto = Nothing
            Dim textos As List(Of String) = Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("BDGCIANALISISVINOTRAZ"), CIMnto))
            CollectionAssert.AreEqual(New String() {"Debe especificar un análisis de plantilla."}, textos)
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtLote").Text = "T26"
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.AreEquivalent(New String() {"Rubí", "Teja"}, Valores(form, "LoteActual = 'T26'", "B005COL"))
            CollectionAssert.AreEquivalent(New String() {"T25", "T24"}, Valores(form, "Nivel = 1", "LoteAnterior"))
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxUltimoAnalisis").Value = 0
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.AreEquivalent(New String() {"Rubí", "Granate", "Teja"}, Valores(form, "", "B005COL"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
