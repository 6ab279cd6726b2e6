' 005 Bodega: the vineyard projects' screen (Bodega > Fincas, OBRAFINCA), opened from its menu item: a
' vineyard project shown with its works, changed and saved.
Partial Public Class BodegaMaestrosTests

    ''' <summary>B092OBRA shows, its finished pruning work in the works' tree only once the finished works are not left out; its description changed is saved.</summary>
    <Test()> Public Sub ObraFincaMuestraLaObraYLaGuarda()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("OBRAFINCA"), SimpleMnto)
        Dim obras As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraCabecera")
        Try
            form.NavigateToPrimaryKey(New Object() {90059201})
            Application.DoEvents()
            Assert.AreEqual("B092OBRA", form.CurrentRow("NObra"))
            ' Its pruning work is finished: the tree leaves finished works out until that filter is cleared.
            Assert.IsFalse(NodosDelArbol(form).Exists(Function(t) t.Contains("PODA")))
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxEstadoDistintoDE").Value = Nothing
            Application.DoEvents()
            Dim textos As List(Of String) = NodosDelArbol(form)
            Assert.IsTrue(textos.Exists(Function(t) t.Contains("PODA")), String.Join(" | ", textos))
            form.CurrentRow("DescObra") = "Campaña 2026 Viña de la Obra (poda)"
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "Ok"))
            Assert.AreEqual("Campaña 2026 Viña de la Obra (poda)", obras.SelOnPrimaryKey(90059201).Rows(0)("DescObra"))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = obras.SelOnPrimaryKey(90059201)
            dt.Rows(0)("DescObra") = "Campaña 2026 Viña de la Obra"
            obras.Update(dt)
        End Try
    End Sub

    Private Shared Function NodosDelArbol(ByVal form As Form) As List(Of String)
        Dim textos As New List(Of String)
        For Each nodo As TreeNode In Pantallas.Campo(Of TreeView)(form, "TvwTrabajos").Nodes
            textos.Add(nodo.Text)
            For Each hijo As TreeNode In nodo.Nodes
                textos.Add(hijo.Text)
            Next
        Next
        Return textos
    End Function

End Class
