' 220 Rules and 144 MntoRules (Utilidades > Reglas > Reglas): the rules, the groups each one names,
' and Rules.TienePermisos, which the receipt (AccessKey.Manager) and shipping screens ask.
<TestFixture()> Public Class RulesTests

    Private Shared ReadOnly Administradores As New Guid("90000000-0000-0000-0000-000000000001")

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub MntoRulesMuestraLasReglasYGuardaUnaNueva()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("RULES"), GridMnto)
        Dim reglas As New Cyrinex.Expertis.Business.Rules.Rules
        Try
            CollectionAssert.Contains(Pantallas.Campo(form.Grid, "IDRule"), "6")

            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim fila As DataRow = data.NewRow()
            fila("IDRule") = 90
            fila("DescRule") = "Regla de prueba"
            fila("Allow") = True
            data.Rows.Add(fila)
            form.UpdateData()

            Assert.AreEqual("Regla de prueba", reglas.SelOnPrimaryKey(90).Rows(0)("DescRule"))
        Finally
            Dim dt As DataTable = reglas.SelOnPrimaryKey(90)
            If dt.Rows.Count > 0 Then reglas.Delete(dt)
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub LosGruposDeUnaReglaSeGuardanDesdeSuDialogo()
        Dim otroGrupo As Guid = Guid.NewGuid()
        Dim restricciones As New Cyrinex.Expertis.Business.Rules.RulesRestriction
        Try
            Dim dialogo As New Cyrinex.Expertis.Application.ERP.Rules.frmMntoRulesRestriction
            Dim vistos As New List(Of String)
            Pantallas.Responder(Sub() dialogo.AbrirRestricciones(6),
                                Function(f As Form) As DialogResult
                                    If Not TypeOf f Is Cyrinex.Expertis.Application.ERP.Rules.frmMntoRulesRestriction Then
                                        vistos.Add(f.Text)
                                        Return DialogResult.OK
                                    End If
                                    Dim grid As Grid = Pantallas.Control(Of Grid)(f, "GridRestricciones")
                                    For i As Integer = 0 To grid.RowCount - 1
                                        vistos.Add(grid.GetRow(i).Cells("IDGroup").Value.ToString())
                                    Next
                                    Dim data As DataTable = DirectCast(grid.DataSource, DataTable)
                                    Dim fila As DataRow = data.NewRow()
                                    fila("IDRule") = 6
                                    fila("IDGroup") = otroGrupo
                                    data.Rows.Add(fila)
                                    Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "cmdAceptar").PerformClick()
                                    Return DialogResult.None
                                End Function)
            CollectionAssert.Contains(vistos, Administradores.ToString())
            Dim f2 As New Filter
            f2.Add(New NumberFilterItem("IDRule", 6))
            f2.Add(New GuidFilterItem("IDGroup", otroGrupo))
            Dim saved As DataTable = restricciones.Filter(f2)
            Assert.AreEqual(1, saved.Rows.Count)
            Assert.IsTrue(CInt(saved.Rows(0)("IDRuleRestriction")) > 0)
        Finally
            Dim f3 As New Filter
            f3.Add(New GuidFilterItem("IDGroup", otroGrupo))
            Dim dt As DataTable = restricciones.Filter(f3)
            If dt.Rows.Count > 0 Then restricciones.Delete(dt)
        End Try
    End Sub

    ''' <summary>
    ''' A rule that names groups: with Allow the groups named may, the rest may not; without Allow the
    ''' groups named may not, the rest may. A rule that names none lets everybody but for the received
    ''' quantity, which nobody may change until a group is named.
    ''' </summary>
    <Test()> Public Sub TienePermisosSegunLosGruposDeLaRegla()
        Assert.IsTrue(Permiso(Cyrinex.Expertis.Business.Rules.AccessKey.Manager), "Manager: the administrators are named")

        Dim reglas As New Cyrinex.Expertis.Business.Rules.Rules
        Dim restricciones As New Cyrinex.Expertis.Business.Rules.RulesRestriction
        Try
            Crear(reglas, restricciones, 91, True, Guid.NewGuid())
            Crear(reglas, restricciones, 92, False, Guid.NewGuid())
            Crear(reglas, restricciones, 93, False, Administradores)
            Assert.IsFalse(Permiso(91), "allowed to another group only")
            Assert.IsTrue(Permiso(92), "denied to another group only")
            Assert.IsFalse(Permiso(93), "denied to the administrators")
            Assert.IsTrue(Permiso(94), "no groups named")
            restricciones.Delete(restricciones.Filter(New NumberFilterItem("IDRule", 5)))
            Assert.IsFalse(Permiso(Cyrinex.Expertis.Business.Rules.Rules.enumRules.QRecepcionada), "received quantity, no groups named")
        Finally
            For Each id As Integer In New Integer() {91, 92, 93}
                Dim dt As DataTable = restricciones.Filter(New NumberFilterItem("IDRule", id))
                If dt.Rows.Count > 0 Then restricciones.Delete(dt)
                dt = reglas.SelOnPrimaryKey(id)
                If dt.Rows.Count > 0 Then reglas.Delete(dt)
            Next
            If restricciones.Filter(New NumberFilterItem("IDRule", 5)).Rows.Count = 0 Then Crear(Nothing, restricciones, 5, True, Administradores)
        End Try
    End Sub

    ''' <summary>The rule asked as the screens ask it.</summary>
    Private Shared Function Permiso(ByVal idRule As Integer) As Boolean
        Return ExpertisApp.ExecuteTask(Of Integer, Boolean)(AddressOf Cyrinex.Expertis.Business.Rules.Rules.TienePermisos, idRule)
    End Function

    Private Shared Sub Crear(ByVal reglas As Cyrinex.Expertis.Business.Rules.Rules, ByVal restricciones As Cyrinex.Expertis.Business.Rules.RulesRestriction,
                             ByVal id As Integer, ByVal allow As Boolean, ByVal grupo As Guid)
        If reglas IsNot Nothing Then
            Dim r As DataTable = reglas.AddNewForm()
            r.Rows(0)("IDRule") = id
            r.Rows(0)("DescRule") = "Regla " & id
            r.Rows(0)("Allow") = allow
            reglas.Update(r)
        End If
        Dim g As DataTable = restricciones.AddNewForm()
        g.Rows(0)("IDRule") = id
        g.Rows(0)("IDGroup") = grupo
        restricciones.Update(g)
    End Sub

End Class
