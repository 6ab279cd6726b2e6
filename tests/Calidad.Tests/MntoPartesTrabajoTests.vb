' 041 MntoPartesTrabajo (Calidad y mantenimiento > Mantenimiento > Partes de Trabajo), in the
' fixture's Shell session: a worker's labour on the work orders by date.
Partial Public Class MntoMaestroTests

    ''' <summary>
    ''' The seeded mechanic reported 2 h on order OT000412 on 6 April 2026. The screen opens on today,
    ''' where his labour grid is empty (its defaults are read from the new-record row); on that date it
    ''' shows his line, and a line of 3 h typed on the order (its cells take typing while the order
    ''' is open) is saved as his own labour (Tipo 5), of his trade, at his category's normal rate (25 an
    ''' hour).
    ''' </summary>
    <Test()> Public Sub MntoPartesTrabajoMuestraElParteDelOperarioYGuardaUnaLineaDeManoDeObra()
        Dim lineas As New Cyrinex.Expertis.Business.Mnto.MntoOTControlLinea
        Dim form As SimpleMnto = DirectCast(Abrir("MNTOPATRAB"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"MNTOP1"})
            Application.DoEvents()
            Assert.AreEqual("Mecánico de turno", form.CurrentRow("DescOperario"), String.Join(" / ", Dialogos))
            Dim mod_ As Grid = Control(Of Grid)(form, "GridMOD")
            Assert.AreEqual(0, mod_.RowCount)

            Control(Of Janus.Windows.CalendarCombo.CalendarCombo)(form, "cbxFechaControl").Value = #4/6/2026#
            Application.DoEvents()
            CollectionAssert.AreEqual({"410041"}, Campo(mod_, "IDMntoOTControl"))

            ' The order and the hours, typed in the new-record row as a user does (the grid got the focus).
            mod_.GetType().GetMethod("OnGotFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(mod_, New Object() {EventArgs.Empty})
            Pantallas.Escribir(mod_, -1, "NROT", "OT000412")
            Pantallas.Escribir(mod_, mod_.Row, "TiempoOperario", "3")
            mod_.UpdateData()
            form.UpdateData()

            Dim guardada As DataRow() = lineas.Filter(New NumberFilterItem("IDOT", 410041)).Select("TiempoOperario = 3")
            Assert.AreEqual(1, guardada.Length, String.Join(" / ", Dialogos))
            Assert.AreEqual("MNTOP1", guardada(0)("IDOperario"))
            Assert.AreEqual(5, CInt(guardada(0)("Tipo")))
            Assert.AreEqual("MEC", guardada(0)("IDOficio"))
            Assert.AreEqual(25.0, CDbl(guardada(0)("TasaModA")))
        Finally
            For Each r As DataRow In lineas.Filter(New NumberFilterItem("IDOT", 410041)).Select("IDMntoOTControl <> 410041")
                lineas.Delete(lineas.SelOnPrimaryKey(r("IDMntoOTControl")))
            Next
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' The route's work report (MNTOPATRAB "Generar Parte de Trabajo de una Ruta") offers the hour
    ''' types of the operator's category with their description and the rate it takes (PrecioHoraA).
    ''' </summary>
    <Test()> Public Sub ElParteDeUnaRutaOfreceLasHorasDeLaCategoriaConSuPrecio()
        Dim horas As DataTable = New DataEngine().Filter("advHoraCategoria", New StringFilterItem("IDCategoria", "OF1"))
        Assert.AreEqual(2, horas.Rows.Count)
        Assert.AreEqual(25.0, CDbl(horas.Select("IDHora = 'N'")(0)("PrecioHoraA")))
        Assert.AreEqual("Extra", horas.Select("IDHora = 'E'")(0)("DescHora"))
    End Sub

    ''' <summary>
    ''' The route's work report: a work order of the route planned on a date is listed on that date, and
    ''' the report of 8 hours gives it a labour line of its share of the time (50 %: 4 hours).
    ''' </summary>
    <Test()> Public Sub ElParteDeUnaRutaDaACadaOrdenSuParteDelTiempo()
        Dim ot As Integer = NuevoID()
        Insertar(New Cyrinex.Expertis.Business.Mnto.MntoOT(), "IDOT", ot, "NROT", "OTR1-" & ot, "IDRutaOT", "R1", "FechaRealizacion", #4/7/2026#, "Coeficiente", 50.0)
        Assert.AreEqual(1, New DataEngine().Filter("vFrmPartesOpRutaFechaRuta", New StringFilterItem("Ruta", "R1")).Select("Fecha = #4/7/2026#").Length)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDRutaOT", "R1"))
        f.Add(New DateFilterItem("FechaRealizacion", FilterOperator.Equal, #4/7/2026#))
        Dim ordenes As DataTable = New DataEngine().Filter("vFrmPartesOpRuta", f)
        Dim info As New Cyrinex.Expertis.Business.Mnto.AltaPartesInfo With {.Tiempo = 8, .ImporteTasa = 25, .IDHora = "N", .IDOperario = "MNTOP1",
            .IDCategoria = "OF1", .IDOficio = "MEC", .FechaParte = #4/7/2026#, .dtLineasPartes = ordenes.Select("IDOT = " & ot).CopyToDataTable()}
        ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Mnto.AltaPartesInfo)(AddressOf Cyrinex.Expertis.Business.Mnto.MntoOTControlLinea.ADDPartesRuta, info)
        Dim lineas As DataTable = New Cyrinex.Expertis.Business.Mnto.MntoOTControlLinea().Filter(New NumberFilterItem("IDOT", ot))
        Assert.AreEqual(4.0, CDbl(lineas.Rows(0)("TiempoOperario")))
    End Sub

End Class
