' 160 Mailing: CIEtiquetasMailing, the mailing labels (Ventas > CRM): a customer's own address and its
' shipping addresses, checked and printed through the report stand-in.
<TestFixture()> Public Class MailingTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub CIEtiquetasMailingDaLaDireccionGeneralYLaDeEnvioEImprime()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("ETIQMAILING"), CIMnto)
        Try
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtCodigo").Text = "C160CLI"
            Desmarcar(form)
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "chxGeneral").Checked = True
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "chxEnvio").Checked = True
            Pantallas.SinMensajes(Sub() form.Execute())
            CollectionAssert.AreEquivalent({"Palencia", "Burgos"}, Pantallas.Columna(form.Grid, "Poblacion"))

            Pantallas.Marcar(form, "Poblacion", "Palencia")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Imprimir Etiquetas", Function(f As Form, t As String) DialogResult.OK)
            CollectionAssert.IsEmpty(textos)
            Assert.AreEqual(0, form.Grid.CheckedRecordsCount)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub SinTipoDeDireccionSoloSaleLaGeneral()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("ETIQMAILING"), CIMnto)
        Try
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtCodigo").Text = "C160CLI"
            Desmarcar(form)
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "chxGeneral").Checked = True
            Pantallas.SinMensajes(Sub() form.Execute())
            CollectionAssert.AreEqual({"Burgos"}, Pantallas.Columna(form.Grid, "Poblacion"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ' The address checks open half-set, which reads as checked: the user clears them first.
    Private Shared Sub Desmarcar(ByVal form As Form)
        For Each nombre As String In New String() {"chxGeneral", "chxEnvio", "chxFactura", "chxGiro", "chxPreEnvio", "chxPreFactura", "chxPreGiro"}
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, nombre).Checked = False
        Next
    End Sub

End Class
