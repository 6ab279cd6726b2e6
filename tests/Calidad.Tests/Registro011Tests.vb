' 011 Pautas (CCPAUTAREC): an article's delivery controls and annotations, each on its tab: a delivery
' control typed takes the article and the inspection type the screen gives it, is saved, and the tab
' lists it again once the other tabs have been visited.
<TestFixture()> Public Class Registro011Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Sub Pestana(ByVal form As CIMntoBase, ByVal tabs As String, ByVal clave As String)
        Dim tab As Janus.Windows.UI.Tab.UITab = Ayudas.Control(Of Janus.Windows.UI.Tab.UITab)(form, tabs)
        tab.SelectedTab = tab.TabPages.Cast(Of Janus.Windows.UI.Tab.UITabPage).First(Function(p) p.Key = clave)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tab, {EventArgs.Empty})
        Ayudas.SinMensajes(Sub() form.Execute())
    End Sub

    <Test()> Public Sub UnControlDeEntregaSeGuardaYSeMuestraConSuArticulo()
        Dim form As CIMntoBase = DirectCast(Ayudas.Abrir("CCPAUTAREC"), CIMntoBase)
        Try
            Ayudas.Control(Of AdvSearch)(form, "AdvArticulo").Text = "CAL-VALV"
            Pestana(form, "TbcPauta", "ControlEntregas")
            Dim grid As Grid = Ayudas.Control(Of Grid)(form, "GridControlEntrega")
            Dim dt As DataTable = DirectCast(grid.DataSource, DataTable)
            Dim r As DataRow = dt.NewRow()
            r("IDArticulo") = grid.Columns("IDArticulo").DefaultValue
            r("TipoPauta") = grid.Columns("TipoPauta").DefaultValue
            r("Texto") = "Certificado de estanqueidad"
            dt.Rows.Add(r)
            Ayudas.SinMensajes(Sub() form.UpdateData())
            Pestana(form, "TbcRevision", "Anotaciones")
            Pestana(form, "TbcPauta", "NivelesRevision")
            Pestana(form, "TbcRevision", "RevPauta")
            Pestana(form, "TbcPauta", "ControlEntregas")
            CollectionAssert.AreEqual({"Certificado de estanqueidad"}, Ayudas.Columna(grid, "Texto"))
        Finally
            Dim bo As New PautaControlEntrega
            bo.Delete(bo.Filter(New StringFilterItem("IDArticulo", "CAL-VALV")))
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
