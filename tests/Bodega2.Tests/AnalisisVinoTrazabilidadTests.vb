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

    ''' <summary>The current deposit D093A (the young wine V093-JOVEN) chosen, the current article's search offers only the
    ''' articles the deposit holds (negBdgDepositoArticulo), and the deposit's search, that article chosen, its deposits.</summary>
    <Test()> Public Sub AnalisisPorTrazabilidadBuscaElArticuloEntreLosDelDeposito()
        Try
            Dim form As CIMnto = Nothing
            Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("BDGCIANALISISVINOTRAZ"), CIMnto))
            Dim deposito As AdvSearch = Pantallas.Campo(Of AdvSearch)(form, "advDepositoActual")
            Dim articulo As AdvSearch = Pantallas.Campo(Of AdvSearch)(form, "advArticuloActual")
            deposito.Text = "D093A"
            Pantallas.SinMensajes(Sub() Pantallas.Salir(deposito))
            CollectionAssert.AreEquivalent(New String() {"V093-JOVEN"}, Ofrecidos(form, articulo, "advArticuloActual_SetPredefinedFilter", New Cyrinex.Expertis.Business.Negocio.Articulo(), "IDArticulo"))
            deposito.Text = String.Empty
            Pantallas.SinMensajes(Sub() Pantallas.Salir(deposito))
            articulo.Text = "V093-JOVEN"
            Pantallas.SinMensajes(Sub() Pantallas.Salir(articulo))
            CollectionAssert.AreEquivalent(New String() {"D093A", "D093E"}, Ofrecidos(form, deposito, "advDepositoActual_SetPredefinedFilter", New BdgDeposito(), "IDDeposito"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>What a search of the screen offers: its entity's rows through the predefined filter the screen gives it.</summary>
    Private Shared Function Ofrecidos(ByVal form As Form, ByVal busqueda As AdvSearch, ByVal manejador As String, ByVal entidad As BusinessHelper, ByVal campo As String) As String()
        Dim e As New AdvSearchFilterEventArgs(New Filter)
        form.GetType().GetMethod(manejador, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {busqueda, e})
        Return entidad.Filter(e.Filter).AsEnumerable().Select(Function(r) CStr(r(campo))).ToArray()
    End Function

End Class
