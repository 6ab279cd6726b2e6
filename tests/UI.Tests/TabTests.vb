' 095's tab strip (Tab): each translation (its handle made, or its translations refreshed) gives every
' page the translation of that page's own design caption, also for pages added or removed since the first.
<TestFixture()> Public Class TabTests

    <Test()> Public Sub LasPaginasAñadidasOQuitadasTrasTraducirConservanSuTitulo()
        Using tab As New Cyrinex.Expertis.Engine.UI.Tab()
            Dim uno As New Janus.Windows.UI.Tab.UITabPage("Uno")
            tab.TabPages.Add(uno)
            tab.TabPages.Add(New Janus.Windows.UI.Tab.UITabPage("Dos"))
            tab.RefreshTranslations()

            tab.TabPages.Add(New Janus.Windows.UI.Tab.UITabPage("Tres"))
            tab.RefreshTranslations()
            tab.TabPages.Remove(uno)
            tab.RefreshTranslations()

            Assert.AreEqual(New String() {"Dos", "Tres"}, (From p As Janus.Windows.UI.Tab.UITabPage In tab.TabPages Select p.Text).ToArray())
        End Using
    End Sub

End Class
