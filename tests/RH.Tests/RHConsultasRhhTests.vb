' 054 RH: the five consultations that did not open from their menu items (Recursos humanos): the
' seniority of the employees in a period, the operators' shifts of a month, the contracts per
' disability and sex and per age range worked out by their "Lanzar Cálculo" action, and the choice of
' the people a survey goes to; and the hours of an operator's calendar per month of a year. One Shell
' session for the fixture.
<TestFixture()> Public Class RHConsultasRhhTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    ''' <summary>The program of the menu item; a dialog on opening may only be the screen's request for the filter its first query needs.</summary>
    Private Function AbrirConsulta(ByVal [alias] As String) As CIMnto
        Dim form As Form = Nothing
        Dim errores As List(Of String) = Pantallas.Responder(Sub() form = ShellSession.OpenProgram([alias])) _
                                         .Where(Function(t) t.IndexOf("obligatori", StringComparison.OrdinalIgnoreCase) < 0).ToList()
        Assert.IsEmpty(errores, String.Join(" | ", errores))
        Assert.IsTrue(form.Visible)
        Return DirectCast(form, CIMnto)
    End Function

    <Test()> Public Sub LaAntiguedadCuentaLosDiasHastaLaBajaYDejaFueraLosContratosAcabadosAntesDelPeriodo()
        Dim reciente As String = Trabajador()
        Dim c As Integer = Contrato(reciente, Today.AddDays(-300))
        Modificar(New RHOperarioContrato(), c, "IDEstado", "BAJA", "FechaBaja", Today.AddDays(-120), "IDTipoBaja", "FIN", "IDCausaBaja", "FINC")
        Dim antiguo As String = Trabajador()
        c = Contrato(antiguo, Today.AddDays(-1000))
        Modificar(New RHOperarioContrato(), c, "IDEstado", "BAJA", "FechaBaja", Today.AddDays(-950), "IDTipoBaja", "FIN", "IDCausaBaja", "FINC")

        Dim form As CIMnto = AbrirConsulta("CIANTIGUEDAD")
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim i As Integer = Pantallas.Fila(form.Grid, "IDOperario", reciente)
            Assert.AreEqual(180, CInt(form.Grid.GetRow(i).Cells("DiasAntiguedad").Value))
            CollectionAssert.DoesNotContain(Pantallas.Columna(form.Grid, "IDOperario"), antiguo)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub LosTurnosDelMesMuestranElDiaYLasHorasDelOperarioYGuardanElTurnoCambiado()
        Dim form As CIMnto = AbrirConsulta("CICONTROLTURNOSOPERARIO")
        Dim dia As Date = #3/11/2024#
        Try
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboAño").Value = 2024
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboMes").Value = 3
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim fila As Janus.Windows.GridEX.GridEXRow = form.Grid.GetRow(Pantallas.Fila(form.Grid, "IDOperario", "RH01"))
            Assert.AreEqual("M", CStr(fila.Cells("11").Value))
            Assert.AreEqual(8, CDbl(fila.Cells("HorasTrabajadas").Value), "the shift M: 5 + 3 hours")

            ' The day's shift chosen in the grid goes into the month's calendar rows; F9 saves them.
            Dim datos As DataTable = Pantallas.Campo(Of DataTable)(form, "mdtDatos")
            datos.Select("IDOperario = 'RH01' AND Fecha = #3/11/2024#")(0)("IDTipoTurno") = "N"
            form.GetType().GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {Keys.F9})
            Dim f As New Filter
            f.Add(New StringFilterItem("IDOperario", "RH01"))
            f.Add(New DateFilterItem("Fecha", dia))
            Assert.AreEqual("N", New Cyrinex.Expertis.Business.General.CalendarioOperario().Filter(f).Rows(0)("IDTipoTurno"))
        Finally
            ShellSession.CloseForms()
            Dim bo As New Cyrinex.Expertis.Business.General.CalendarioOperario
            Dim f As New Filter
            f.Add(New StringFilterItem("IDOperario", "RH01"))
            f.Add(New DateFilterItem("Fecha", dia))
            Dim dt As DataTable = bo.Filter(f)
            dt.Rows(0)("IDTipoTurno") = "M"
            bo.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub ElCalculoPorDiscapacidadYSexoCuentaLosContratosEnVigorDelMes()
        Dim form As CIMnto = AbrirConsulta("CITRABAJADORESDISCAPACIDADSEXO")
        Try
            Dim textos As List(Of String) = Pantallas.Accion(form, "Lanzar Cálculo", Function(f As Form, t As String) DialogResult.Yes)
            CollectionAssert.Contains(textos, "Proceso finalizado correctamente.")
            Dim personas As Integer = 0
            For i As Integer = 0 To form.Grid.RowCount - 1
                If CStr(form.Grid.GetRow(i).Cells("IDEmpresa").Value) = Empresa Then
                    personas += CInt(form.Grid.GetRow(i).Cells("NumHombres").Value) + CInt(form.Grid.GetRow(i).Cells("NumMujeres").Value)
                End If
            Next
            Assert.GreaterOrEqual(personas, 2, "RH01 and RH02 are in force in E1")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub ElCalculoPorRangoDeEdadCuentaLosContratosEnVigorDelMes()
        Dim form As CIMnto = AbrirConsulta("CITRABAJADORESRANGOEDAD")
        Try
            Dim textos As List(Of String) = Pantallas.Accion(form, "Lanzar Cálculo", Function(f As Form, t As String) DialogResult.Yes)
            CollectionAssert.Contains(textos, "Proceso finalizado correctamente.")
            Dim fila As Janus.Windows.GridEX.GridEXRow = form.Grid.GetRow(Pantallas.Fila(form.Grid, "IdEmpresa", Empresa))
            Assert.GreaterOrEqual(CDbl(fila.Cells("TotalContratosRango").Value), 2, "RH01 and RH02 are in force in E1")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' A second calculation of the month while the grid shows no rows replaces the counts stored by
    ''' the first one instead of adding onto them.
    ''' </summary>
    <Test()> Public Sub RecalcularElRangoDeEdadConLaRejillaVaciaNoDuplicaLosContratos()
        Dim form As CIMnto = AbrirConsulta("CITRABAJADORESRANGOEDAD")
        Try
            Pantallas.Accion(form, "Lanzar Cálculo", Function(f As Form, t As String) DialogResult.Yes)
            Dim antes As Integer = ContratosPorRangoDeEdad()
            Assert.GreaterOrEqual(antes, 2, "RH01 and RH02 are in force in E1")
            Pantallas.Campo(Of DataTable)(form, "mdtGrid").Rows.Clear()
            Pantallas.Accion(form, "Lanzar Cálculo", Function(f As Form, t As String) DialogResult.Yes)
            Assert.AreEqual(antes, ContratosPorRangoDeEdad())
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    Private Function ContratosPorRangoDeEdad() As Integer
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEmpresa", Empresa))
        f.Add(New NumberFilterItem("Año", Today.Year))
        f.Add(New NumberFilterItem("Mes", Today.Month))
        Dim total As Integer = 0
        For Each dr As DataRow In New RHEmpresaRangoEdad().Filter(f).Rows
            total += CInt(dr("NumContratos"))
        Next
        Return total
    End Function

    ''' <summary>
    ''' The month is calculated while the grid still shows the query of another month, which has no
    ''' rows: the counts already stored for the chosen month are replaced, with no error.
    ''' </summary>
    <Test()> Public Sub RecalcularPorDiscapacidadYSexoTrasConsultarOtroMesSustituyeLoGuardado()
        Dim form As CIMnto = AbrirConsulta("CITRABAJADORESDISCAPACIDADSEXO")
        Try
            Pantallas.Accion(form, "Lanzar Cálculo", Function(f As Form, t As String) DialogResult.Yes)
            Dim mes As Cyrinex.Expertis.Engine.UI.ComboBox = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboMes")
            mes.Value = Today.Month Mod 12 + 1
            Pantallas.SinMensajes(Sub() form.Execute())
            Assert.AreEqual(0, form.Grid.RowCount)
            mes.Value = Today.Month
            Dim textos As List(Of String) = Pantallas.Accion(form, "Lanzar Cálculo", Function(f As Form, t As String) DialogResult.Yes)
            CollectionAssert.AreEqual(New String() {"Se borrarán los datos existentes para el mes y año seleccionado. ¿Desea continuar?", "Proceso finalizado correctamente."}, textos)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub LaSeleccionDeOrigenDeEncuestaListaLosOperarios()
        Dim form As CIMnto = AbrirConsulta("CISELECCIONORIGENENCUESTA")
        Try
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, "IDOperario"), "RH01")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' The month's calendar of the fitter P49OPE (db/app/seed/52_049_PlanificadorRecursos.sql: 8 hours a
    ''' weekday from a week ago for two months, 8 hours of holiday a weekend day of the week before today
    ''' and of the week from today) for this year: each month's worked and holiday hours in its grid
    ''' row and in the month boxes, and the year's totals.
    ''' </summary>
    <Test()> Public Sub ElCalendarioMesDaLasHorasTrabajadasYDeVacacionesDeCadaMes()
        Dim meses() As String = Split("Enero Febrero Marzo Abril Mayo Junio Julio Agosto Septiembre Octubre Noviembre Diciembre")
        Dim trabajadas(12) As Double, vacaciones(12) As Double
        For i As Integer = -7 To 60
            Dim d As Date = Today.AddDays(i)
            If d.Year <> Today.Year Then Continue For
            If d.DayOfWeek <> DayOfWeek.Saturday AndAlso d.DayOfWeek <> DayOfWeek.Sunday Then
                trabajadas(d.Month) += 8
            ElseIf i <= 6 Then
                vacaciones(d.Month) += 8
            End If
        Next
        Dim form As CIMnto = AbrirConsulta("CICALENDARIOMES")
        Try
            Pantallas.Control(Of AdvSearch)(form, "advOperario").Value = "P49OPE"
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboAnio").Value = Today.Year
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim fila As Janus.Windows.GridEX.GridEXRow = form.Grid.GetRow(Pantallas.Fila(form.Grid, "IDOperario", "P49OPE"))
            For m As Integer = 1 To 12
                Assert.AreEqual(trabajadas(m), CDbl(fila.Cells("ST" & meses(m - 1)).Value), "ST" & meses(m - 1))
                Assert.AreEqual(vacaciones(m), CDbl(fila.Cells("SV" & meses(m - 1)).Value), "SV" & meses(m - 1))
                Assert.AreEqual(trabajadas(m), CDbl(Pantallas.Control(Of NumericTextBox)(form, "ntbT" & meses(m - 1)).Value), "ntbT" & meses(m - 1))
                Assert.AreEqual(vacaciones(m), CDbl(Pantallas.Control(Of NumericTextBox)(form, "ntbV" & meses(m - 1)).Value), "ntbV" & meses(m - 1))
            Next
            Assert.AreEqual(trabajadas.Sum(), CDbl(fila.Cells("STTotalLinea").Value))
            Assert.AreEqual(vacaciones.Sum(), CDbl(fila.Cells("SVTotalLinea").Value))
            Assert.AreEqual(trabajadas.Sum(), CDbl(Pantallas.Control(Of NumericTextBox)(form, "ntbTTotal").Value))
            Assert.AreEqual(vacaciones.Sum(), CDbl(Pantallas.Control(Of NumericTextBox)(form, "ntbVTotal").Value))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
