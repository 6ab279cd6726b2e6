' 062 VisorOfs: the work orders' time-line (Producción > Planificación > Visor de Órdenes de
' Fabricación) over the order OF-V62 of 10 desks, its operation at centre P50CEN from 08:00 on the first
' day from tomorrow that it and the next are working days
' (db/app/seed/51_062_VisorOfs.sql, on 050's desk and centre).
<TestFixture()> Public Class VisorOfsPantallasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>
    ''' The viewer shows the order's operation in its centre's row at its dates; moved a day later
    ''' and saved, the operation keeps its new dates.
    ''' </summary>
    <Test()> Public Sub frmVisorMuestraLaOperacionEnSuCentroYGuardaSuNuevaFecha()
        Dim form As System.Windows.Forms.Form = Pantallas.Abrir("VISOROFS")
        Dim inicio As Date = CDate(New DataEngine().Filter("tbOrdenRuta", New NumberFilterItem("IDOrdenRuta", 996202)).Rows(0)("FechaInicio"))
        Try
            Dim cf As Cyrinex.Expertis.Application.ERP.CFControl = Pantallas.Control(Of Cyrinex.Expertis.Application.ERP.CFControl)(form, "CFControl1")
            Dim fila As Integer = cf.GetRowIndex("P50CEN")
            Assert.GreaterOrEqual(fila, 0, "the centre's row")
            Dim item As Cyrinex.Expertis.Application.ERP.VisorOfs.OPItem = cf.Rows(fila).GetItems().OfType(Of Cyrinex.Expertis.Application.ERP.VisorOfs.OPItem)().First(Function(i) i.IDOrdenRuta = 996202)
            Assert.AreEqual(inicio, item.StartDate)
            Assert.AreEqual("OF-V62/10", item.Text)

            Dim duracion As TimeSpan = item.EndDate.Subtract(item.StartDate)
            item.StartDate = inicio.AddDays(1)
            item.EndDate = inicio.AddDays(1).Add(duracion)
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "mnuGuardar"))

            Dim op As DataTable = New DataEngine().Filter("tbOrdenRuta", New NumberFilterItem("IDOrdenRuta", 996202))
            Assert.AreEqual(inicio.AddDays(1), CDate(op.Rows(0)("FechaInicio")))
        Finally
            Pantallas.Cerrar()
            Dim ruta As New Cyrinex.Expertis.Business.Produccion.OrdenRuta
            Dim dt As DataTable = ruta.SelOnPrimaryKey(996202)
            dt.Rows(0)("FechaInicio") = inicio
            dt.Rows(0)("FechaFin") = inicio.AddHours(5)
            ruta.Update(dt)
        End Try
    End Sub

    ''' <summary>
    ''' A time longer than an Integer of seconds holds (70 years of hours) is taken as the longest
    ''' time the viewer can place, not as no time at all.
    ''' </summary>
    <Test()> Public Sub UnTiempoMasLargoQueLosSegundosDeUnEnteroSeTomaComoElMaximo()
        Assert.AreEqual(Integer.MaxValue, Cyrinex.Expertis.Application.ERP.VisorOfs.OP.ConvertASegundos(70 * 365 * 24, enumorTiempo.Horas))
    End Sub

End Class
