' 162 Parametro: the parameters (MntoParametro), their groups (MntoGrupoParametro) and the parameters
' by group (CIParametros), opened from their menu items (Maestros > Generales); the check of the
' parameters left without a value.
<TestFixture()> Public Class ParametroTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        Dialogos.Vigilar()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Dialogos.DejarDeVigilar()
        ShellSession.Close()
    End Sub

    Private Shared Function Ids(ByVal grid As Grid, ByVal campo As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(campo).Value)).ToList()
    End Function

    Private Shared Sub Borrar(ByVal id As String)
        Dim p As New Cyrinex.Expertis.Business.General.Parametro
        Dim dt As DataTable = p.SelOnPrimaryKey(id)
        If dt.Rows.Count > 0 Then p.Delete(dt)
    End Sub

    ' Only the parameters that are not the system's show; a new one is saved through the grid.
    <Test()> Public Sub MntoParametroMuestraLosParametrosYGuardaUnoNuevo()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MPARAMETRO"), GridMnto)
        Try
            Dim ids As List(Of String) = ParametroTests.Ids(form.Grid, "IDParametro")
            CollectionAssert.Contains(ids, "DIASENTREG")
            CollectionAssert.DoesNotContain(ids, "VERSIONBD")

            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim row As DataRow = data.NewRow()
            row("IDParametro") = "TSTPARAM"
            row("DescParametro") = "Parámetro de prueba"
            row("Valor") = "12"
            row("TipoParametro") = 3
            row("IDGrupoParametro") = 2
            data.Rows.Add(row)
            form.UpdateData()

            Dim saved As DataTable = New Cyrinex.Expertis.Business.General.Parametro().SelOnPrimaryKey("TSTPARAM")
            Assert.AreEqual("12", saved.Rows(0)("Valor"))
            Assert.AreEqual(2, CInt(saved.Rows(0)("IDGrupoParametro")))
        Finally
            Borrar("TSTPARAM")
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The group column lists the groups, and the value of a yes/no parameter is chosen from the
    ' members of enumSiNo.
    <Test()> Public Sub MntoParametroOfreceLosGruposYLosValoresDeUnParametroSiNo()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MPARAMETRO"), GridMnto)
        Try
            Dim grupos As DataTable = DirectCast(form.Grid.Columns("IDGrupoParametro").DropDown.DataSource, DataTable)
            CollectionAssert.IsSubsetOf({"General", "Ventas"}, (From r As DataRow In grupos.Rows Select CStr(r("DescGrupoParametro"))).ToList())

            form.Grid.Row = Ids(form.Grid, "IDParametro").IndexOf("AVISOSTOCK")
            Application.DoEvents()
            Dim valores As DataTable = DirectCast(form.Grid.Columns("Valor").DropDown.DataSource, DataTable)
            CollectionAssert.AreEquivalent({0, 1}, (From r As DataRow In valores.Rows Select CInt(r("Value"))).ToList())
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' "Chequear Parámetros" shows only the parameters with no value, after saying so.
    <Test()> Public Sub ChequearParametrosMuestraLosQueNoTienenValor()
        Dim p As New Cyrinex.Expertis.Business.General.Parametro
        Dim dt As DataTable = p.AddNewForm()
        dt.Rows(0)("IDParametro") = "TSTVACIO"
        dt.Rows(0)("DescParametro") = "Parámetro sin valor"
        dt.Rows(0)("IDGrupoParametro") = 1
        p.Update(dt)
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MPARAMETRO"), GridMnto)
        Try
            Dim mensajes As List(Of String) = Dialogos.Responder(Sub() Dialogos.Comando(form, "Chequear Parámetros").PerformClick())

            CollectionAssert.AreEqual({"Los siguientes parámetros están mal configurados."}, mensajes)
            ' Other parts seed parameters left for the user to fill (certificates...): only the two are checked.
            CollectionAssert.Contains(Ids(form.Grid, "IDParametro"), "TSTVACIO")
            CollectionAssert.DoesNotContain(Ids(form.Grid, "IDParametro"), "GDRepoType")
        Finally
            Borrar("TSTVACIO")
            ShellSession.CloseForms()
        End Try
    End Sub

    ' A group with its subgroups; a new group is saved through the form.
    <Test()> Public Sub MntoGrupoParametroMuestraUnGrupoConSusSubgruposYGuardaUnoNuevo()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MGRUPOPARAMETRO"), SimpleMnto)
        Try
            form.GoFirst.PerformClick()
            Application.DoEvents()
            Assert.AreEqual("General", form.CurrentRow("DescGrupoParametro"))
            Dim subgrupos As Grid = Dialogos.Control(Of Grid)(form, "GridSubgrupos")
            CollectionAssert.AreEqual({"MON"}, Ids(subgrupos, "IDSubgrupoParametro"))

            form.NewRow.PerformClick()
            Application.DoEvents()
            form.CurrentRow("IDGrupoParametro") = 9
            form.CurrentRow("DescGrupoParametro") = "Grupo de prueba"
            form.UpdateData()
            Application.DoEvents()
            Assert.AreEqual(RecordsState.Saved, form.RecordsState)

            Dim saved As DataTable = New Cyrinex.Expertis.Business.General.ParametroGrupo().SelOnPrimaryKey(9)
            Assert.AreEqual("Grupo de prueba", saved.Rows(0)("DescGrupoParametro"))
        Finally
            Dim g As New Cyrinex.Expertis.Business.General.ParametroGrupo
            Dim dt As DataTable = g.SelOnPrimaryKey(9)
            If dt.Rows.Count > 0 Then g.Delete(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' One tab per group; the grid shows the parameters of the selected one.
    <Test()> Public Sub CIParametrosMuestraUnaPestanaPorGrupo()
        Dim form As Form = ShellSession.OpenProgram("CIPARAMETROS")
        Try
            Dim tabs As Janus.Windows.UI.Tab.UITab = Dialogos.Control(Of Janus.Windows.UI.Tab.UITab)(form, "TabGrupos")
            CollectionAssert.IsSubsetOf({"General", "Ventas"}, (From t As Janus.Windows.UI.Tab.UITabPage In tabs.TabPages Select t.Text).ToList())

            Dim grid As Grid = Dialogos.Control(Of Grid)(form, "GridParametros")
            tabs.SelectedTab = tabs.TabPages(1)
            Dialogos.Clic(tabs)
            Dim vista As DataView = DirectCast(grid.DataSource, DataTable).DefaultView
            CollectionAssert.AreEquivalent({"AVISOSTOCK", "DIASENTREG"}, (From r As DataRowView In vista Select CStr(r("IDParametro"))).ToList())
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
