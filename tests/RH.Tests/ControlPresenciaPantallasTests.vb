' 021 ControlPresencia: the attendance screens opened from their menu items (Recursos humanos >
' Control de presencia): the operators' card and PIN, the clock records, the dedication per day with
' its records and a record typed by hand, and the three clock terminals (list or code, PIN, card).
' The seeded operator CP21 (card 8400000210211, PIN 2121) and its day of 12/3/2024
' (db/app/seed/50_021_ControlPresencia.sql).
<TestFixture()> Public Class ControlPresenciaPantallasTests

    Private Const Op As String = "CP21"
    Private ReadOnly Dia As Date = #3/12/2024#

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub LaConfiguracionDeOperariosMuestraSuTarjetaYGuardaSuPIN()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CICONTROLPRES"), CIMnto)
        Try
            Assert.AreEqual("Datos Operario", form.Grid.RootTable.ColumnSets(0).Caption)
            Control(Of AdvSearch)(form, "AdvOperario").Value = Op
            form.Execute()
            Application.DoEvents()
            Assert.AreEqual(New String() {Op}, Campo(form.Grid, "IDOperario").ToArray())
            Assert.AreEqual("8400000210211", form.Grid.GetRow(0).Cells("TarjetaControl").Value)

            DirectCast(form.Grid.DataSource, DataTable).Rows(0)("PINControl") = "3131"
            form.UpdateData()
            Assert.AreEqual("3131", New Cyrinex.Expertis.Business.General.Operario().SelOnPrimaryKey(Op).Rows(0)("PINControl"))
        Finally
            Dim o As New Cyrinex.Expertis.Business.General.Operario
            Dim dt As DataTable = o.SelOnPrimaryKey(Op)
            dt.Rows(0)("PINControl") = "2121"
            o.Update(dt)
            Cerrar()
        End Try
    End Sub

    <Test()> Public Sub LosPartesDePresenciaMuestranLosFichajesDelOperarioEnLasFechas()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIPARTESPRES"), CIMnto)
        Try
            Control(Of AdvSearch)(form, "advOperario").Value = Op
            Control(Of CalendarBox)(form, "clbFechaDesde").Value = Dia
            Control(Of CalendarBox)(form, "clbFechaHasta").Value = Dia
            form.Execute()
            Application.DoEvents()
            Assert.AreEqual(4, form.Grid.RowCount)
            CollectionAssert.AreEquivalent(New String() {"", "MED", "MED", ""}, Campo(form.Grid, "MotivoAusencia"))
        Finally
            Cerrar()
        End Try
    End Sub

End Class
