' 044 Obras: the projects' weekly time sheet opened from its menu item (Obras > Proyectos) on the
' seeded operator O44OPE, who booked 8 normal hours on Monday 4 March 2024 and 6 on the Tuesday on the
' task T-01 of the project P-EJ-01 (week 10 of 2024). The sheet shows those hours and saves a day's
' hours as a labour line of the project; a day set back to zero loses its line.
<TestFixture()> Public Class BonosTrabajoSemanaTests

    Private Const IDOperario As String = "O44OPE"
    Private Const IDTarea As Integer = 94400111

    <OneTimeSetUp()> Public Sub Abrir()
        Expertis.ScreenSupport.ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Expertis.ScreenSupport.ShellSession.Close()
    End Sub

    ''' <summary>The sheet of the operator in week 10 of 2024, as the user chooses it.</summary>
    Private Shared Function AbrirSemana() As Cyrinex.Expertis.Application.ERP.Obras.MntoBonosTrabajoSemana
        Dim form As Cyrinex.Expertis.Application.ERP.Obras.MntoBonosTrabajoSemana = DirectCast(Expertis.ScreenSupport.Pantallas.Abrir("MBOBRASEM"), Cyrinex.Expertis.Application.ERP.Obras.MntoBonosTrabajoSemana)
        Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDOperario}))
        ' Another year empties the weeks' list: the screen asks for a week until one is chosen.
        Expertis.ScreenSupport.Pantallas.Responder(Sub() form.cmbAno.Value = 2024)
        Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.cmbSemana.Value = 10)
        Return form
    End Function

    Private Shared Function Columna(ByVal dia As Integer, ByVal IDHora As String) As String
        Return WeekdayName(dia, False, FirstDayOfWeek.Monday) & IDHora
    End Function

    Private Shared Function FilaTarea(ByVal form As Cyrinex.Expertis.Application.ERP.Obras.MntoBonosTrabajoSemana) As DataRow
        Return DirectCast(form.grdBonos.DataSource, DataTable).Select("IDTarea = '" & IDTarea & "'")(0)
    End Function

    Private Shared Function Lineas(ByVal fecha As Date) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDOperario", IDOperario))
        f.Add(New FilterItem("FechaInicio", FilterOperator.Equal, fecha, FilterType.Date))
        Return New ObraMODControl().Filter(f)
    End Function

    <Test()> Public Sub MntoBonosTrabajoSemanaMuestraLasHorasYGuardaUnDia()
        Dim form As Cyrinex.Expertis.Application.ERP.Obras.MntoBonosTrabajoSemana = AbrirSemana()
        Try
            Dim dr As DataRow = FilaTarea(form)
            Assert.AreEqual("P-EJ-01", dr("NObra"))
            Assert.AreEqual(8, CDbl(dr(Columna(1, "N"))))
            Assert.AreEqual(14, CDbl(dr("TotalN")))
            dr(Columna(3, "N")) = 4
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() Expertis.ScreenSupport.Pantallas.Comando(form, "Ok"))
            Dim dt As DataTable = Lineas(#3/6/2024#)
            Assert.AreEqual(1, dt.Rows.Count)
            Assert.AreEqual(4, CDbl(dt.Rows(0)("HorasRealMod")))
            Assert.AreEqual(IDTarea, CInt(dt.Rows(0)("IDTarea")))
        Finally
            Dim o As New ObraMODControl
            Dim dt As DataTable = Lineas(#3/6/2024#)
            If dt.Rows.Count > 0 Then o.Delete(dt)
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>MBOBRASEMOPE opens on the user's own operator: its move under the operator's filter (named
    ''' with the new-record action) lands on that operator's stored record, name and category, no blank one.</summary>
    <Test()> Public Sub MisPartesSeAbrenEnElOperarioDelUsuario()
        Dim o As New Operario
        Dim dt As DataTable = o.SelOnPrimaryKey(IDOperario)
        dt.Rows(0)("IDUsuario") = Cyrinex.Expertis.Engine.UI.ExpertisApp.Token.UserID
        o.Update(dt)
        Try
            Dim form As Cyrinex.Expertis.Application.ERP.Obras.MntoBonosTrabajoSemana = DirectCast(Expertis.ScreenSupport.Pantallas.Abrir("MBOBRASEMOPE"), Cyrinex.Expertis.Application.ERP.Obras.MntoBonosTrabajoSemana)
            ' An operator linked to the user by an earlier test may come first: the one shown is the user's own, as stored.
            Dim mio As DataRow = o.SelOnPrimaryKey(form.CurrentRow("IDOperario")).Rows(0)
            Assert.AreEqual(Cyrinex.Expertis.Engine.UI.ExpertisApp.Token.UserID, mio("IDUsuario"))
            Assert.AreEqual(mio("DescOperario"), form.CurrentRow("DescOperario"))
            Assert.AreEqual(mio("IDCategoria"), form.CurrentRow("IDCategoria"))
        Finally
            dt = o.SelOnPrimaryKey(IDOperario)
            dt.Rows(0)("IDUsuario") = DBNull.Value
            o.Update(dt)
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>In a year that begins on a Sunday (2023) week 10 is the one from Monday 27 February, as the combo counts it.</summary>
    <Test()> Public Sub UnAnoQueEmpiezaEnDomingoMuestraLaSemanaElegida()
        Dim form As Cyrinex.Expertis.Application.ERP.Obras.MntoBonosTrabajoSemana = AbrirSemana()
        Try
            Expertis.ScreenSupport.Pantallas.Responder(Sub() form.cmbAno.Value = 2023)
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.cmbSemana.Value = 10)
            Dim lunes As String = WeekdayName(1, False, FirstDayOfWeek.Monday)
            Assert.AreEqual(lunes & System.Environment.NewLine & "27", form.grdBonos.RootTable.ColumnSets(lunes).Caption)
        Finally
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>Hours booked on two projects alone (no job, no task) the same day show each on its own project's row.</summary>
    <Test()> Public Sub DosObrasSinTrabajoMuestranCadaUnaSusHoras()
        Dim obraA As Integer = Datos.Obra(), obraB As Integer = Datos.Obra()
        Fila(New ObraMODControl(), "IDLineaMODControl", NuevoID(), "IDObra", obraA, "IDOperario", IDOperario, "IDHora", "N", "FechaInicio", #3/18/2024#, "HorasRealMod", 3)
        Fila(New ObraMODControl(), "IDLineaMODControl", NuevoID(), "IDObra", obraB, "IDOperario", IDOperario, "IDHora", "N", "FechaInicio", #3/18/2024#, "HorasRealMod", 5)
        Dim form As Cyrinex.Expertis.Application.ERP.Obras.MntoBonosTrabajoSemana = AbrirSemana()
        Try
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.cmbSemana.Value = 12)
            Dim dr As DataRow = DirectCast(form.grdBonos.DataSource, DataTable).Select("IDObra = '" & obraA & "'")(0)
            Assert.AreEqual(3, CDbl(dr(Columna(1, "N"))))
            Assert.AreEqual(3, CDbl(dr("TotalN")))
        Finally
            ' Straight from the table: the new projects have no resource row for the delete rules to update.
            Dim dt As DataTable = Lineas(#3/18/2024#)
            For Each r As DataRow In dt.Rows : r.Delete() : Next
            dt.TableName = New ObraMODControl().Entity
            Using TestSession.EnterCall()
                BusinessHelper.UpdateTable(dt)
            End Using
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>A day whose hours are set to zero loses its labour line; the other days keep theirs.</summary>
    <Test()> Public Sub UnDiaACeroBorraSuLinea()
        Dim form As Cyrinex.Expertis.Application.ERP.Obras.MntoBonosTrabajoSemana = AbrirSemana()
        Dim dtMartes As DataTable = Lineas(#3/5/2024#)
        Try
            FilaTarea(form)(Columna(2, "N")) = 0
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() Expertis.ScreenSupport.Pantallas.Comando(form, "Ok"))
            Assert.AreEqual(0, Lineas(#3/5/2024#).Rows.Count)
            Assert.AreEqual(1, Lineas(#3/4/2024#).Rows.Count)
        Finally
            If Lineas(#3/5/2024#).Rows.Count = 0 Then
                Dim dt As DataTable = dtMartes.Copy()
                dt.Rows(0).SetAdded()
                Call New ObraMODControl().Update(dt)
            End If
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

End Class
