' 142 EFVDetallada (DFVD) with "Detalle Componentes" ticked queries the invoice lines with their kits'
' components (vFrmEstadisticaFVDetalladaAKits): the customer V032CLI's line of 3 tables, 300.
<TestFixture()> Public Class Registro142Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub EFVDetalladaConComponentesMuestraLasLineasDelCliente()
        Dim form As CIMnto = Nothing
        Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("DFVD"), CIMnto))
        Try
            Pantallas.Campo(Of AdvSearch)(form, "fwiCliente").Text = "V032CLI"
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "ChkDetalle").Checked = True
            Pantallas.SinMensajes(Sub() form.Execute())
            Assert.AreEqual("vFrmEstadisticaFVDetalladaAKits", form.Grid.ViewName)
            Dim i As Integer = Pantallas.Fila(form.Grid, "IDLineaFactura", "320011")
            Assert.AreEqual(300, CDbl(form.Grid.GetRow(i).Cells("Importe").Value))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' In currency B the lines come from the currency-B view, as the report heading and the total's rounding
    ' are in B; the components' detail is in currency A alone.
    <Test()> Public Sub EFVDetalladaEnMonedaBConComponentesMuestraLaMonedaB()
        Dim form As CIMnto = Nothing
        Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("DFVD"), CIMnto))
        Try
            Pantallas.Campo(Of AdvSearch)(form, "fwiCliente").Text = "V032CLI"
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.RadioButton)(form, "fwiMonedaB").Checked = True
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "ChkDetalle").Checked = True
            Pantallas.SinMensajes(Sub() form.Execute())
            Assert.AreEqual("VFrmEstadisticaFVDetalladaB", form.Grid.ViewName)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
