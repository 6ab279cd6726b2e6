' 178 EstadisticaRetencion: the withholding statistics of payments and of collections (Tesorería >
' Retenciones) on the seeded invoices of 2026 with 15% withholding; the base and the withholding
' of an invoice are spread over its due dates in proportion to their amounts, the payees are
' counted once each, and the payments can be narrowed to the representatives.
<TestFixture()> Public Class EstadisticaRetencionTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    Private Shared Function Consultar(ByVal [alias] As String, ByVal desde As Date, ByVal hasta As Date, Optional ByVal antes As System.Action(Of CIMnto) = Nothing) As CIMnto
        Dim form As CIMnto = DirectCast(Pantallas.Abrir([alias]), CIMnto)
        Pantallas.Control(Of CalendarBox)(form, "clbFechaDesde").Value = desde
        Pantallas.Control(Of CalendarBox)(form, "clbFechaHasta").Value = hasta
        If antes IsNot Nothing Then antes(form)
        Pantallas.SinMensajes(Sub() form.Execute())
        Return form
    End Function

    Private Shared Function Total(ByVal form As Form, ByVal nombre As String) As Double
        Return CDbl(Pantallas.Control(Of NumericTextBox)(form, nombre).Value)
    End Function

    <Test()> Public Sub CtlPagoRetenReparteLaRetencionEntreLosVencimientos()
        Dim form As CIMnto = Consultar("ESTRETPAGO", New Date(2026, 1, 1), New Date(2026, 12, 31))
        CollectionAssert.AreEquivalent({"FC178-1", "FC178-1", "FC178-2"}, Pantallas.Columna(form.Grid, "NFactura"))
        Dim bases As List(Of String) = (From i As Integer In Enumerable.Range(0, form.Grid.RowCount)
                                        Where CStr(form.Grid.GetRow(i).Cells("NFactura").Value) = "FC178-1"
                                        Select CDbl(form.Grid.GetRow(i).Cells("ImpRetencionA").Value).ToString("0.00")).ToList()
        CollectionAssert.AreEquivalent({"90.00", "60.00"}, bases, "the 150 withheld from FC178-1 goes 60/40 with its payments")
        Assert.AreEqual(1500, Total(form, "nbxTotalBase"))
        Assert.AreEqual(225, Total(form, "nbxTotalReten"))
        Assert.AreEqual(2, Total(form, "nbxTotalPerceptores"))
    End Sub

    <Test()> Public Sub CtlCobroRetenSumaLasRetencionesDeLosClientes()
        Dim form As CIMnto = Consultar("ESTRETCOBRO", New Date(2026, 1, 1), New Date(2026, 12, 31))
        CollectionAssert.AreEqual({"FV178-1"}, Pantallas.Columna(form.Grid, "NFactura"))
        Assert.AreEqual(2000, Total(form, "nbxTotalBase"))
        Assert.AreEqual(300, Total(form, "nbxTotalReten"))
        Assert.AreEqual(1, Total(form, "nbxTotalPerceptores"))
    End Sub

    <Test()> Public Sub LosPagosSePuedenLimitarALosRepresentantesYAUnPeriodo()
        Dim form As CIMnto = Consultar("ESTRETPAGO", New Date(2026, 1, 1), New Date(2026, 12, 31),
                                       Sub(f) Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(f, "cboRepresentantes").Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Si)
        CollectionAssert.AreEqual({"FC178-2"}, Pantallas.Columna(form.Grid, "NFactura"))
        Assert.AreEqual(75, Total(form, "nbxTotalReten"))
        Pantallas.Cerrar()

        ' Only the due dates of April: FC178-1's first payment.
        form = Consultar("ESTRETPAGO", New Date(2026, 4, 1), New Date(2026, 4, 30))
        CollectionAssert.AreEqual({"FC178-1"}, Pantallas.Columna(form.Grid, "NFactura"))
        Assert.AreEqual(600, Total(form, "nbxTotalBase"))
    End Sub

    <Test()> Public Sub UnaFechaHastaAnteriorALaDesdeNoConsulta()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("ESTRETCOBRO"), CIMnto)
        Pantallas.Control(Of CalendarBox)(form, "clbFechaDesde").Value = New Date(2026, 6, 1)
        Pantallas.Control(Of CalendarBox)(form, "clbFechaHasta").Value = New Date(2026, 5, 1)
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form.Execute(), DialogResult.OK)
        CollectionAssert.AreEqual({"La Fecha Hasta no puede ser más pequeña que la Fecha Desde."}, textos)
    End Sub

End Class
