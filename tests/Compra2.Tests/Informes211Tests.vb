' 211 OfertaCompra: the request for offers that CONSOFCOMP's "Mandar Oferta Agrupada por E-Mail" exports for
' each supplier with a mail, bound to the checked lines sent to it. One Shell session.
<TestFixture()> Public Class Informes211Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    <Test()> Public Sub LaOfertaAgrupadaExportaLasLineasDelProveedorParaElCorreo()
        Dim prov As New Proveedor
        Dim dt As DataTable = prov.SelOnPrimaryKey("O211PROV")
        dt.Rows(0)("Email") = "compras@o211prov.example"
        prov.Update(dt)
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Ayudas.Abrir("CONSOFCOMP"), Cyrinex.Expertis.Engine.UI.CIMnto)
            Ayudas.SinMensajes(Sub() form.Execute())
            form.Grid.CheckRecord(Ayudas.Columna(form.Grid, "IDLineaOferta").IndexOf("992111"))
            Dim fichero As String = IO.Path.Combine(Cyrinex.Expertis.Engine.UI.ExpertisApp.Path, "RptOferta-O211-0001-O211PROV.pdf")
            Dim exportado As String = Nothing
            Dim a As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Mandar Oferta Agrupada por E-Mail")
            Ayudas.Responder(Sub() a.ActionSub.Invoke(), Function(t As String) If(t.StartsWith("Se proceder"), System.Windows.Forms.DialogResult.Yes, System.Windows.Forms.DialogResult.OK),
                Sub(f As System.Windows.Forms.Form)
                    If IO.File.Exists(fichero) Then exportado = IO.File.ReadAllText(fichero)
                    f.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    f.Close()
                End Sub)
            StringAssert.StartsWith("Report: LMOFERTAAGRUP", exportado.TrimStart(ChrW(&HFEFF)))
            StringAssert.Contains("992111", exportado)
        Finally
            dt = prov.SelOnPrimaryKey("O211PROV")
            dt.Rows(0)("Email") = DBNull.Value
            prov.Update(dt)
        End Try
    End Sub

End Class
