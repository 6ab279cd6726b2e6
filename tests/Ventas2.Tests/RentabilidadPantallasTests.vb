' 053 Rentabilidad: CIPartidaImputacion (Ventas > Rentabilidad > Imputación de rentabilidad), the
' sources of each tab with their allocations, and CIRentabilidad (Consulta de rentabilidad), income
' and expense summed per customer or article and per classification; then the rules they rest on.
<TestFixture()> Public Class RentabilidadPantallasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    Private Shared Function Imputaciones(ByVal linea As Integer) As DataTable
        Dim f As New Filter
        f.Add(New NumberFilterItem("TipoOrigen", PartidaOrigen.cnFacturaVenta))
        f.Add(New NumberFilterItem("IDOrigen", linea))
        Return New PartidaImputacion().Filter(f, "TipoPartida, IG")
    End Function

    Private Shared Sub Periodo2019(ByVal form As Form)
        Pantallas.Control(Of CalendarBox)(form, "cbxFechaD").Value = New Date(2019, 1, 1)
        Pantallas.Control(Of CalendarBox)(form, "cbxFechaH").Value = New Date(2019, 12, 31)
    End Sub

    <Test()> Public Sub CIPartidaImputacionRepartePorPorcentajesUnaLineaDeVentaDelPeriodo()
        Dim form As CIMntoBase = DirectCast(Pantallas.Abrir("CIPARTIDAIMPUTACION"), CIMntoBase)
        Periodo2019(form)
        Dim tab As Janus.Windows.UI.Tab.UITab = Pantallas.Control(Of Janus.Windows.UI.Tab.UITab)(form, "TabTipoOrigen")
        Dim grid As Grid = Pantallas.Control(Of Grid)(form, "GridFV")
        ' Each tab queries its own sources (journal, work reports, expenses, purchase and sales invoices).
        For Each clave As String In New String() {"TabPageDiario", "TabPagePartesTrabajo", "TabPageGastos", "TabPageFC", "TabPageFV"}
            Pantallas.SinMensajes(Sub() tab.SelectedTab = tab.TabPages(clave))
        Next
        Pantallas.SinMensajes(Sub() form.Execute())
        Assert.AreEqual("True", Pantallas.Columna(grid, "Imputada")(Pantallas.Fila(grid, "IDOrigen", "530001")))

        ' The line still to allocate, checked and shared out 70% to the customer, 30% to the article.
        Try
            grid.CheckRecord(Pantallas.Fila(grid, "IDOrigen", "530002"))
            Dim textos As List(Of String) = Pantallas.Accion(form, "Imputación",
                Function(f As Form, texto As String)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.Rentabilidad.frmRepartoRentabilidad Then
                        DirectCast(Pantallas.Control(Of Grid)(f, "GridRepartoCliente").DataSource, DataTable).Rows.Add("C053CLI", 70, TipoPartida.cnCliente)
                        DirectCast(Pantallas.Control(Of Grid)(f, "GridRepartoArticulo").DataSource, DataTable).Rows.Add("C053ART", 30, TipoPartida.cnArticulo)
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "cmdAceptar").PerformClick()
                    End If
                    Return DialogResult.OK
                End Function)
            Dim dt As DataTable = Imputaciones(530002)
            Assert.AreEqual(2, dt.Rows.Count, String.Join(" | ", textos))
            Assert.AreEqual("C053CLI", dt.Rows(0)("IDPartida"))
            Assert.AreEqual(350.0, CDbl(dt.Rows(0)("Importe")))
            Assert.AreEqual(150.0, CDbl(dt.Rows(1)("Importe")))
            Assert.AreEqual("True", Pantallas.Columna(grid, "Imputada")(Pantallas.Fila(grid, "IDOrigen", "530002")))
        Finally
            ExpertisApp.ExecuteTask(Of PartidaImputacion.DataAddPartidaImputacion)(AddressOf PartidaImputacion.DeletePartidaImputacion,
                New PartidaImputacion.DataAddPartidaImputacion(New List(Of Object)(New Object() {530002}), Nothing, PartidaOrigen.cnFacturaVenta))
        End Try
        Assert.AreEqual(0, Imputaciones(530002).Rows.Count)
    End Sub

    <Test()> Public Sub CIRentabilidadSumaIngresoYGastoPorEmpresaYPorGestorComercial()
        Dim form As CIMnto = Nothing
        ' Its opening runs its query before its Load sets the criterion, which asks for one first.
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("CIRENTABILIDAD"), CIMnto), DialogResult.OK)
        CollectionAssert.AreEqual({"Debe indicar un Criterio de Rentabilidad a consultar"}, textos)
        Periodo2019(form)
        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboRentabilidadPor").Value = CInt(RentabilidadPor.PorCliente)
        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboClasificacion").Value = CInt(RentabilidadClasif.Empresa)
        Pantallas.SinMensajes(Sub() form.Execute())
        Dim i As Integer = Pantallas.Fila(form.Grid, "ID", "C053CLI")
        Assert.AreEqual(1000.0, CDbl(form.Grid.GetRow(i).Cells("Ingreso").Value))
        Assert.AreEqual(600.0, CDbl(form.Grid.GetRow(i).Cells("Gasto").Value))
        Assert.AreEqual(40.0, CDbl(form.Grid.GetRow(i).Cells("Rentabilidad").Value))

        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboClasificacion").Value = CInt(RentabilidadClasif.GestorComercial)
        Pantallas.SinMensajes(Sub() form.Execute())
        i = Pantallas.Fila(form.Grid, "ID", "R053G")
        Assert.AreEqual("Gestor Rentabilidad", form.Grid.GetRow(i).Cells("Descripcion").Value)
        Assert.AreEqual(400.0, CDbl(form.Grid.GetRow(i).Cells("IngresoMinGasto").Value))
    End Sub

    ''' <summary>The query of one classification over 2019, through the task the screen runs.</summary>
    Private Shared Function Rentabilidad(ByVal por As RentabilidadPor, ByVal clasif As RentabilidadClasif) As DataTable
        Dim f As New Filter
        f.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, New Date(2019, 1, 1)))
        f.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, New Date(2019, 12, 31)))
        Dim data As New PartidaImputacion.DataGetRentabilidad(por, f)
        data.ClasificacionRentabilidad = clasif
        Return ExpertisApp.ExecuteTask(Of PartidaImputacion.DataGetRentabilidad, DataTable)(AddressOf PartidaImputacion.GetRentabilidad, data)
    End Function

    <Test()> Public Sub LosClientesSeClasificanPorRepresentanteLegalYPorRepresentanteDeSuZona()
        Dim legal As DataRow = Rentabilidad(RentabilidadPor.PorCliente, RentabilidadClasif.RepresentanteLegal).Select("ID = '12345678Z'")(0)
        Assert.AreEqual(1000.0, CDbl(legal("Ingreso")))
        Dim zona As DataRow = Rentabilidad(RentabilidadPor.PorCliente, RentabilidadClasif.RepresentanteEcr).Select("ID = 'R053Z'")(0)
        Assert.AreEqual("Representante Zona Norte", zona("Descripcion"))
        Assert.AreEqual(600.0, CDbl(zona("Gasto")))
    End Sub

    <Test()> Public Sub LosArticulosSeClasificanPorFabricanteArticuloYPorAgrupacionDeFamiliasTipo()
        Dim articulo As DataRow = Rentabilidad(RentabilidadPor.PorArticulo, RentabilidadClasif.Fabricante).Select("ID = 'C053ART'")(0)
        Assert.AreEqual(40.0, CDbl(articulo("Rentabilidad")))
        ' The seeded article has no type: its allocations sum under the empty grouping.
        Dim sinTipo As DataRow() = Rentabilidad(RentabilidadPor.PorArticulo, RentabilidadClasif.AgrupacionFamilias).Select("ID IS NULL")
        Assert.AreEqual(1, sinTipo.Length)
        Assert.GreaterOrEqual(CDbl(sinTipo(0)("Ingreso")), 1000.0)
    End Sub

    <Test()> Public Sub ElPeriodoPredeterminadoEsElDelEjercicioPredeterminadoDeLaFecha()
        Dim periodo As Cyrinex.Expertis.Application.ERP.Rentabilidad.DataPeriodoFechas =
            Cyrinex.Expertis.Application.ERP.Rentabilidad.General.GetPeriodoFechasFiltroPredeterminado(New Date(2019, 6, 15))
        Assert.AreEqual(New Date(2019, 1, 1), periodo.FechaDesde)
        Assert.AreEqual(New Date(2019, 12, 31), periodo.FechaHasta)
        ' A date no default year holds: no period, the screens leave their date boxes empty.
        Assert.IsNull(Cyrinex.Expertis.Application.ERP.Rentabilidad.General.GetPeriodoFechasFiltroPredeterminado(New Date(1990, 6, 15)))
    End Sub

End Class
