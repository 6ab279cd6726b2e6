' 078 ObraPresupCabecera: a new revision of the seeded budget 97800001 (db/app/seed/50_078_Obra.sql:
' chapter 1 with its work 1.1, the work 2, lines of every kind) from the budgets screen (MGEPRE) and its
' action "Nueva Revisión Presupuesto": its works and lines are copied to the new budget by the
' procedures sp_CopiaTrabajoPresup, sp_CopiaPresup<Kind> and recalculated by sp_ActualizaTrabajoPresup.
<TestFixture()> Public Class Registro078Tests

    <OneTimeSetUp()> Public Sub Abrir()
        Expertis.ScreenSupport.ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Expertis.ScreenSupport.ShellSession.Close()
    End Sub

    <Test()> Public Sub LaNuevaRevisionCopiaLosTrabajosYSusLineas()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Expertis.ScreenSupport.Pantallas.Abrir("MGEPRE"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Try
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {97800001}))
            Expertis.ScreenSupport.Pantallas.Accion(form, "Nueva Revisión Presupuesto",
                Function(f, texto) If(texto.Contains("abrir"), System.Windows.Forms.DialogResult.No, System.Windows.Forms.DialogResult.Yes))
            Dim f2 As New Filter
            f2.Add(New NumberFilterItem("NumPresup", 1))
            f2.Add(New NumberFilterItem("IDPresup", FilterOperator.NotEqual, 97800001))
            Dim id As Integer = New ObraPresupCabecera().Filter(f2, "RevPresup DESC").Rows(0)("IDPresup")
            Dim t As DataTable = New ObraTrabajoPresup().Filter(New NumberFilterItem("IDPresup", id))
            Dim trabajo = Function(cod As String) t.Select("CodTrabajo = '" & cod & "'")(0)
            ' Work 1.1 under the copy of chapter 1; the chapter holds what the copies of its work's lines
            ' amount to for its 20 m3 (material 80, crane 3, transport 5 a unit), work 2 its other costs.
            Assert.AreEqual(trabajo("1")("IDTrabajoPresup"), trabajo("1.1")("IDTrabajoPresupPadre"))
            Assert.AreEqual(1760, trabajo("1")("ImpPresupQTrabajoA"))
            Assert.AreEqual(150, trabajo("2")("ImpPresupQTrabajoA"))
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
            Dim o As New ObraPresupCabecera
            Dim dt As DataTable = o.SelOnPrimaryKey(97800001)
            dt.Rows(0)("Estado") = 0
            o.Update(dt)
        End Try
    End Sub

End Class
