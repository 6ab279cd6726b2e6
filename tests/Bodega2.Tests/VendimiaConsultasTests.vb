' 005 Bodega: the harvest queries (Bodega > Vendimia), opened from their menu items, on grower C081-01's cards
' of 2024 and 2025 (the latest harvest), his vineyard F081 (polygon 12) and his intake E-0081 without a tare.
Partial Public Class BodegaMaestrosTests

    Private Shared Function Ver(ByVal form As CIMnto, ByVal accion As String, ByVal pantalla As String) As SimpleMnto
        Dim a As Cyrinex.Expertis.Engine.UI.Action = form.Grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = accion)
        Pantallas.SinMensajes(Sub() a.ActionSub.Invoke())
        Return Application.OpenForms.OfType(Of SimpleMnto)().First(Function(f) f.GetType().Name = pantalla)
    End Function

    ''' <summary>The growers' vineyards of polygon 12 are F081 alone; its "Ver Cartillista" opens grower C081-01.</summary>
    <Test()> Public Sub CartillistaFincaFiltraPorPoligonoYAbreElCartillista()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCICARTILLISTAFINCA"), CIMnto)
        Try
            Pantallas.Control(Of NumericTextBox)(form, "FwiPoligono").Text = "12"
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.AreEqual(New String() {"F081"}, Pantallas.Columna(form.Grid, "CFinca"))
            form.Grid.Row = 0
            Assert.AreEqual("C081-01", CStr(Ver(form, "Ver Cartillista", "BdgCartillista").CurrentRow("IDCartillista")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The declared weights start on the latest harvest (2025): C081-01's in kg, hectolitres and their yields per hectare.</summary>
    <Test()> Public Sub DeclaradoTotalizaLaUltimaVendimiaDelCartillista()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIDECLARADO"), CIMnto)
        Try
            Assert.AreEqual(2025, CInt(Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxVendimia").Value))
            Pantallas.SinMensajes(Sub() Pantallas.Control(Of AdvSearch)(form, "advIDCartillista").Text = "C081-01")
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.AreEqual(New String() {"8101"}, Pantallas.Columna(form.Grid, "NCartilla"))
            Assert.AreEqual(12000, Pantallas.Control(Of NumericTextBox)(form, "nbxDeclaradoT").Value)
            Assert.AreEqual(120, Pantallas.Control(Of NumericTextBox)(form, "nbxDeclaradoTHl").Value)
            Assert.AreEqual(18000, Pantallas.Control(Of NumericTextBox)(form, "nbxKgTotal").Value)
            Assert.AreEqual(60, Pantallas.Control(Of NumericTextBox)(form, "nbxRendimientoT").Value)
            Assert.AreEqual(40, Pantallas.Control(Of NumericTextBox)(form, "nbxRendimientoB").Value)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The delivered weights of the latest harvest: C081-01's 11500 kg of red grapes of a 9000 kg white maximum.</summary>
    <Test()> Public Sub EntregadoTotalizaLoEntregadoDelCartillista()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIENTREGADO"), CIMnto)
        Try
            Assert.AreEqual(2025, CInt(Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "fwiVendimia").Value))
            Pantallas.SinMensajes(Sub() Pantallas.Control(Of AdvSearch)(form, "FwiIDCartillista").Text = "C081-01")
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Assert.AreEqual(1, form.Grid.RowCount)
            Assert.AreEqual(11500, CDbl(Pantallas.Control(Of NumericTextBox)(form, "fwiEntregadoT").Text))
            Assert.AreEqual(9000, CDbl(Pantallas.Control(Of NumericTextBox)(form, "fwiMaxB").Text))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The intakes without their tare are E-0081 and not E-0001 (its tare weighed); "Ver Entrada" opens E-0081.</summary>
    <Test()> Public Sub GestionVendimiaListaLasEntradasSinTaraYAbreLaEntrada()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIGESTIONVENDIMIA"), CIMnto)
        Try
            Dim tara As Cyrinex.Expertis.Engine.UI.ComboBox = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cmbTaraPendiente")
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.IsSubsetOf(New String() {"E-0001", "E-0081"}, Pantallas.Columna(form.Grid, "NEntrada"))
            tara.Value = 1
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, "NEntrada"), "E-0081")
            CollectionAssert.DoesNotContain(Pantallas.Columna(form.Grid, "NEntrada"), "E-0001")
            form.Grid.Row = Pantallas.Fila(form.Grid, "NEntrada", "E-0081")
            Assert.AreEqual(908101, CInt(Ver(form, "Ver Entrada", "BdgEntrada").CurrentRow("IDEntrada")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' Declared hectolitres follow the chosen harvest's yield (2024: 95 % red, 90 % white); clearing the filter puts
    ''' the latest harvest back, where C005-01, with no white surface, has a white yield of 0.
    ''' </summary>
    <Test()> Public Sub DeclaradoUsaElRendimientoDeSuVendimiaYLimpiarVuelveALaUltima()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIDECLARADO"), CIMnto)
        Try
            Dim vendimia As Cyrinex.Expertis.Engine.UI.ComboBox = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxVendimia")
            Dim cartillista As AdvSearch = Pantallas.Control(Of AdvSearch)(form, "advIDCartillista")
            vendimia.Value = 2024
            Pantallas.SinMensajes(Sub() cartillista.Text = "C081-01")
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Assert.AreEqual(95, Pantallas.Control(Of NumericTextBox)(form, "nbxDeclaradoTHl").Value)
            Assert.AreEqual(45, Pantallas.Control(Of NumericTextBox)(form, "nbxDeclaradoBHl").Value)

            Pantallas.Comando(form, "ClearFilter")
            Assert.AreEqual(2025, CInt(vendimia.Value))
            Pantallas.SinMensajes(Sub() cartillista.Text = "C005-01")
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Assert.Greater(Pantallas.Control(Of NumericTextBox)(form, "nbxRendimientoT").Value, 0)
            Assert.AreEqual(0, Pantallas.Control(Of NumericTextBox)(form, "nbxRendimientoB").Value)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
