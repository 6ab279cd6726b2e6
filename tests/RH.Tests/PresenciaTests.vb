' Attendance totals (069 ControlPresencia): a day's worked hours are the spans between its entries and
' exits, set against the hours of the shift of the operator's calendar; an absence (an exit with a
' reason closed by the next punch) counts apart, as worked time when its reason is computable; a night
' shift's punches after midnight belong to the day it began; the next punch of the day follows the
' last one (first entry, exit, return from an absence); recalculating a period alternates entries and
' exits; an unknown reason is refused.
<TestFixture()> Public Class PresenciaTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    ''' <summary>A shift type with its spans (start and end hours; a span ending before it starts ends the next day).</summary>
    Private Function Turno(ByVal ParamArray horas() As Double) As String
        Dim id As String = NuevoCodigo("N", 6)
        For i As Integer = 0 To horas.Length - 1 Step 2
            Dim duracion As Double = horas(i + 1) - horas(i)
            If duracion < 0 Then duracion += 24
            Insertar(New TipoTurnoLinea(), "IDTipoTurno", id, "Inicio", #1/1/1900#.AddHours(horas(i)), _
                     "Fin", #1/1/1900#.AddHours(horas(i + 1)), "Duracion", duracion)
        Next
        Return id
    End Function

    Private Sub Calendario(ByVal op As String, ByVal dia As Date, ByVal turno As String)
        Insertar(New CalendarioOperario(), "IDOperario", op, "Fecha", dia, "TipoDia", 0, "IDTipoTurno", turno)
    End Sub

    ''' <summary>A punch of the operator at a date and time, an entry or an exit, with a reason of absence if given.</summary>
    Private Sub Fichaje(ByVal op As String, ByVal momento As Date, ByVal entrada As Boolean, Optional ByVal motivo As String = Nothing)
        Insertar(New Presencia(), "IDOperario", op, "Fecha", momento.Date, "Hora", momento, "Entrada", entrada, _
                 "MotivoAusencia", If(motivo, CObj(DBNull.Value)))
    End Sub

    Private Function Dedicacion(ByVal op As String, ByVal desde As Date, ByVal hasta As Date, Optional ByVal masDe As Double? = Nothing) As DataTable
        Dim data As New Presencia.DataGetDedicacion With {.IDOperario = op, .FechaDesde = desde, .FechaHasta = hasta, .HorasTrabajadas = masDe}
        Return Tarea(Of Presencia.DataGetDedicacion, DataTable)(AddressOf Presencia.GetDedicacionOperario, data)
    End Function

    <Test()> Public Sub LasHorasDeUnDiaSonLasDeSusFichajesFrenteALasDeSuTurno()
        Dim op As String = Trabajador(), dia As Date = #3/11/2024#
        Calendario(op, dia, Turno(8, 13, 14, 17))
        Fichaje(op, dia.AddHours(8), True)
        Fichaje(op, dia.AddHours(13), False)
        Fichaje(op, dia.AddHours(14), True)
        Fichaje(op, dia.AddHours(17.5), False)

        Dim dt As DataTable = Dedicacion(op, dia, dia)
        Assert.AreEqual(1, dt.Rows.Count)
        Assert.AreEqual(8.5, dt.Rows(0)("HorasTrabajadas"))
        Assert.AreEqual(8, dt.Rows(0)("HorasCalendario"))
        Assert.AreEqual(0.5, dt.Rows(0)("DiferenciaHoras"))
        Assert.AreEqual(0, dt.Rows(0)("HorasAusencia"))
        Assert.AreEqual(0, Dedicacion(op, dia, dia, 9).Rows.Count, "only days with more worked hours than asked")
    End Sub

    <Test()> Public Sub UnaAusenciaComputableCuentaComoTrabajada()
        Dim op As String = Trabajador(), dia As Date = #3/12/2024#
        Calendario(op, dia, Turno(8, 13, 14, 17))
        Fichaje(op, dia.AddHours(8), True)
        Fichaje(op, dia.AddHours(10), False, "MED")
        Fichaje(op, dia.AddHours(11), True, "MED")
        Fichaje(op, dia.AddHours(13), False)

        Dim r As DataRow = Dedicacion(op, dia, dia).Rows(0)
        Assert.AreEqual(4, r("HorasTrabajadas"))
        Assert.AreEqual(1, r("HorasAusencia"))
        Assert.AreEqual(1, r("HorasAusenciaComputables"))
        Assert.AreEqual(0, r("HorasAusenciaNoComputables"))
        Assert.AreEqual(4 + 1 - 8, r("DiferenciaHoras"))
    End Sub

    <Test()> Public Sub UnaAusenciaNoComputableNoCuenta()
        Dim op As String = Trabajador(), dia As Date = #3/13/2024#
        Calendario(op, dia, Turno(8, 13, 14, 17))
        Fichaje(op, dia.AddHours(8), True)
        Fichaje(op, dia.AddHours(10), False, "PER")
        Fichaje(op, dia.AddHours(11.5), True, "PER")
        Fichaje(op, dia.AddHours(13), False)

        Dim r As DataRow = Dedicacion(op, dia, dia).Rows(0)
        Assert.AreEqual(3.5, r("HorasTrabajadas"))
        Assert.AreEqual(1.5, r("HorasAusenciaNoComputables"))
        Assert.AreEqual(0, r("HorasAusenciaComputables"))
        Assert.AreEqual(3.5 - 8, r("DiferenciaHoras"))
    End Sub

    <Test()> Public Sub UnTurnoDeNocheCuentaEnElDiaEnQueEmpieza()
        Dim op As String = Trabajador(), dia As Date = #3/14/2024#
        Dim noche As String = Turno(22, 6)
        Calendario(op, dia, noche)
        Fichaje(op, dia.AddHours(22), True)
        Fichaje(op, dia.AddDays(1).AddHours(6), False)

        Dim dt As DataTable = Dedicacion(op, dia, dia.AddDays(1))
        Assert.AreEqual(1, dt.Rows.Count)
        Assert.AreEqual(dia, dt.Rows(0)("Fecha"))
        Assert.AreEqual(8, dt.Rows(0)("HorasTrabajadas"))
        Assert.AreEqual(8, dt.Rows(0)("HorasCalendario"))

        Dim fechas = Function(turno As String) Tarea(Of Presencia.DataGetTurnoPeriodo, Presencia.DataGetTurnoFechas)( _
                                                   AddressOf Presencia.GetTurnoFechas, New Presencia.DataGetTurnoPeriodo(turno, dia))
        Assert.AreEqual(dia.AddHours(22), fechas(noche).fechaInicio)
        Assert.AreEqual(dia.AddDays(1).AddHours(6), fechas(noche).fechaFin, "it ends the next day")
        Assert.AreEqual(Date.MinValue, fechas(NuevoCodigo("N", 6)).fechaInicio, "a shift with no lines has no bounds")
    End Sub

    <Test()> Public Sub ElSiguienteFichajeDelDiaSigueAlUltimo()
        Dim op As String = Trabajador()
        Dim siguiente = Function() Tarea(Of String, Presencia.enumTipoAltaParte)(AddressOf Presencia.CheckNextParte, op)
        Dim fichar = Sub(tipo As Presencia.enumTipoAltaParte, motivo As String)
                         Tarea(Of Presencia.DataParteOperario)(AddressOf Presencia.SaveDataParte, New Presencia.DataParteOperario(op, tipo, motivo))
                         Threading.Thread.Sleep(20)
                     End Sub

        Assert.AreEqual(Presencia.enumTipoAltaParte.TipoEntradaPrimera, siguiente())
        fichar(siguiente(), "")
        Assert.AreEqual(Presencia.enumTipoAltaParte.TipoSalida, siguiente())
        fichar(Presencia.enumTipoAltaParte.TipoSalida, "PER")
        Assert.AreEqual(Presencia.enumTipoAltaParte.TipoEntradaConAusencia, siguiente())
        fichar(Presencia.enumTipoAltaParte.TipoEntradaConAusencia, "")

        Dim dt As DataTable = New Presencia().Filter(New StringFilterItem("IDOperario", op), "Hora")
        Assert.AreEqual(3, dt.Rows.Count)
        Assert.AreEqual("PER", dt.Rows(2)("MotivoAusencia"), "the return carries the reason of the exit it closes")
        Assert.IsTrue(CBool(dt.Rows(2)("Entrada")))
        Assert.AreEqual(Presencia.enumTipoAltaParte.TipoSalida, siguiente())
    End Sub

    <Test()> Public Sub RecalcularAlternaEntradasYSalidas()
        Dim op As String = Trabajador(), dia As Date = #3/15/2024#
        Calendario(op, dia, Turno(8, 13, 14, 17))
        For Each h As Double In New Double() {8, 13, 14, 17}
            Fichaje(op, dia.AddHours(h), True)
        Next
        Dim data As New Presencia.DataGetDedicacion With {.IDOperario = op, .FechaDesde = dia, .FechaHasta = dia}
        Tarea(Of Presencia.DataGetDedicacion)(AddressOf Presencia.RecalcularPartes, data)
        Dim flags As Boolean() = New Presencia().Filter(New StringFilterItem("IDOperario", op), "Hora").AsEnumerable() _
                                 .Select(Function(r) CBool(r("Entrada"))).ToArray()
        CollectionAssert.AreEqual(New Boolean() {True, False, True, False}, flags)
        Assert.AreEqual(8, Dedicacion(op, dia, dia).Rows(0)("HorasTrabajadas"))

        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Tarea(Of Presencia.DataGetDedicacion)(AddressOf Presencia.RecalcularPartes, _
                                                                      New Presencia.DataGetDedicacion With {.IDOperario = op}))
        StringAssert.Contains("No se ha indicado el periodo que se desea recalcular.", Mensaje(ex))
    End Sub

    <Test()> Public Sub UnFichajeCambiadoSeGuardaEnSuPropioRegistro()
        Dim op As String = Trabajador()
        Fichaje(op, #3/18/2024#.AddHours(8), False)
        Dim id As Object = New Presencia().Filter(New StringFilterItem("IDOperario", op)).Rows(0)("IDControlPresencia")

        Modificar(New Presencia(), id, "MotivoAusencia", "MED")

        Dim dt As DataTable = New Presencia().Filter(New StringFilterItem("IDOperario", op))
        Assert.AreEqual(1, dt.Rows.Count)
        Assert.AreEqual(id, dt.Rows(0)("IDControlPresencia"), "the record keeps its key")
        Assert.AreEqual("MED", dt.Rows(0)("MotivoAusencia"))
    End Sub

    <Test()> Public Sub UnFichajeCambiadoAUnOperarioQueNoExisteSeRechaza()
        Dim op As String = Trabajador()
        Fichaje(op, #3/19/2024#.AddHours(8), True)
        Dim id As Object = New Presencia().Filter(New StringFilterItem("IDOperario", op)).Rows(0)("IDControlPresencia")

        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Modificar(New Presencia(), id, "IDOperario", "NOEXISTE"))
        StringAssert.Contains("El Operario 'NOEXISTE' no existe en la base de datos.", Mensaje(ex))
    End Sub

    <Test()> Public Sub UnMotivoDeAusenciaQueNoExisteSeRechaza()
        Dim op As String = Trabajador()
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Guardar(New Presencia(), "IDControlPresencia", NuevoID(), "IDOperario", op, _
                                                                        "Fecha", Today, "Hora", Now, "Entrada", False, "MotivoAusencia", "NOEXISTE"))
        StringAssert.Contains("El Motivo de Ausencia 'NOEXISTE' no existe en la base de datos.", Mensaje(ex))
    End Sub

End Class
