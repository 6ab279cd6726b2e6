Imports Cyrinex.Expertis.Application.ERP.SII

' 055 SII: the SII screens opened from their menu items (SII > Envíos, Consultas, Configuración): the
' records to send of each kind with their sendings, the queries of the agency, the code lists and the
' successor entities; and the switch that converts the messages between the state contract the program
' builds and the regional agency's.
<TestFixture()> Public Class PantallasSIITests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    Private Shared Function Consultar(ByVal [alias] As String, ByVal ejercicio As Integer) As CIMntoBase
        Dim form As CIMntoBase = DirectCast(Pantallas.Abrir([alias]), CIMntoBase)
        CallByName(Pantallas.Control(Of Control)(form, "cmbEjercicio"), "Value", CallType.Let, ejercicio)
        Pantallas.SinMensajes(Sub() form.ExecuteQuery.InvokeOnClick())
        Return form
    End Function

    <Test()> Public Sub BienesInversionMuestraLasFacturasRecibidasDelEjercicio()
        ' The screen offers last year, this year and the next; the investment good seeded this year shows,
        ' the invoice of 2019 doesn't.
        Dim form As CIMntoBase = Consultar("CISIIBIENESINV", Today.Year)
        Dim grid As GridEX = Pantallas.Control(Of GridEX)(form, "GridBienesInversion")
        CollectionAssert.Contains(Pantallas.Columna(grid, "NFactura"), "FC055-BI1")
        CollectionAssert.DoesNotContain(Pantallas.Columna(grid, "NFactura"), "FC040-1")
    End Sub

    <Test()> Public Sub VisualizarDatosBajaMuestraLaBajaDelBienDeLaPrimeraFila()
        ' The goods grid's "Visualizar Datos Baja" on its first row shows, in the XML viewer, the cancellation of
        ' that good (vSIIFBIBajaSII): the company as holder and the invoice of the good.
        Dim form As CIMntoBase = Consultar("CISIIBIENESINV", Today.Year)
        Dim grid As Grid = Pantallas.Control(Of Grid)(form, "GridBienesInversion")
        grid.Row = 0
        Dim numero As String = CStr(New BE.DataEngine().Filter("vSIIFBI", New StringFilterItem("ID", CStr(grid.GetValue("ID")))).Rows(0)("NumSerieFacturaEmisor"))
        Dim xml As String = Nothing
        Pantallas.Responder(Sub() Pantallas.AccionDeRejilla(grid, General.cnACCION_VISUALIZAR_DATOS_BAJA).Invoke(),
            Function(f As Form, texto As String)
                If TypeOf f Is frmVisorXML Then xml = Pantallas.Control(Of RichTextBox)(f, "rtxtTexto").Text
                Return DialogResult.OK
            End Function)
        StringAssert.Contains("<BajaLRBienesInversion>", xml)
        StringAssert.Contains("<NIF>A00000000</NIF>", xml)
        StringAssert.Contains(">" & numero & "</NumSerieFacturaEmisor>", xml)
    End Sub

    <Test()> Public Sub CobrosEmitidosMuestraLosCobrosDeLasFacturasDelEjercicio()
        Dim form As CIMntoBase = Consultar("CISIICOBROS", Today.Year)
        Dim grid As GridEX = Pantallas.Control(Of GridEX)(form, "GridVencimientos")
        Assert.Greater(grid.RowCount, 0)
        CollectionAssert.AllItemsAreNotNull(Pantallas.Columna(grid, "IDCobro"))
    End Sub

    <Test()> Public Sub CobrosMetalicoMuestraLosCobrosDelClientePendientesDeEnviar()
        ' The screen opens on the year's records not yet accepted by the agency.
        Dim form As CIMntoBase = Consultar("CISIICOBMETALICO", 2026)
        Dim grid As GridEX = Pantallas.Control(Of GridEX)(form, "GridVencimientos")
        Dim i As Integer = Pantallas.Fila(grid, "ID", "C131CLI-2026")
        Assert.AreEqual("B13100001", CStr(grid.GetRow(i).Cells("ContraparteClaveIdentificacion").Value))
        Assert.AreEqual(300, CDbl(grid.GetRow(i).Cells("ImporteTotal").Value))
    End Sub

    <Test()> Public Sub ConsultasSIIOfreceLosPeriodosDeLaListaDeCodigos()
        Dim form As Form = Pantallas.Abrir("CISIIESTADOS")
        Dim periodos As DataTable = DirectCast(CallByName(Pantallas.Control(Of Control)(form, "cmbPeriodo"), "DataSource", CallType.Get), DataTable)
        Dim codigos As List(Of String) = (From r As DataRow In periodos.Rows Select CStr(r("IDCodigo"))).ToList()
        CollectionAssert.IsSubsetOf({"01", "12", "0A"}, codigos)
    End Sub

    ' A screen's "Consulta ... SII(Hacienda)" opens the agency's queries (CISIIESTADOS) on the tab of
    ' its kind of records.
    <Test()> Public Sub LaConsultaDeBienesInversionAbreLasConsultasSIIEnSuPestana()
        Dim form As FormBase = DirectCast(Pantallas.Abrir("CISIIBIENESINV"), FormBase)
        CollectionAssert.IsEmpty(Pantallas.Accion(form, "Consulta Bienes Inversión SII(Hacienda)", Function(f, t) DialogResult.OK))
        Dim consulta As FormBase = Pantallas.Abierto(Of FormBase)("CISIIESTADOS")
        Assert.AreEqual("TabPageFacturasInversion", DirectCast(consulta, CIConsultasSII).TabLibrosRegistro.SelectedTab.Key)
    End Sub

    <Test()> Public Sub ListasCodigosMuestraLaListaYGuardaUnCodigoNuevo()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("SIILISTASCOD"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"L25"})
            Assert.AreEqual("Estado del envío", form.CurrentRow("DescLista"))
            Dim grid As Grid = Pantallas.Control(Of Grid)(form, "GridCodigos")
            CollectionAssert.Contains(Pantallas.Columna(grid, "IDCodigo"), "ParcialmenteCorrecto")

            Dim data As DataTable = DirectCast(grid.DataSource, DataTable)
            Dim nueva As DataRow = data.NewRow()
            nueva("IDLista") = "L25"
            nueva("IDCodigo") = "Pendiente"
            nueva("DescCodigo") = "Pendiente de respuesta"
            nueva("SIIValorEnum") = 3
            data.Rows.Add(nueva)
            form.UpdateData()

            Dim guardada As DataTable = New SIIListaCodigosLinea().SelOnPrimaryKey("L25", "Pendiente")
            Assert.AreEqual("Pendiente de respuesta", guardada.Rows(0)("DescCodigo"))
        Finally
            Dim l As New SIIListaCodigosLinea
            l.Delete(l.SelOnPrimaryKey("L25", "Pendiente"))
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub EntidadesSucedidasMuestraLaEntidadYGuardaUnaNueva()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("SIIENTSUCEDIDA"), GridMnto)
        Try
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, "NifEntidad"), "B00000001")
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim nueva As DataRow = data.NewRow()
            nueva("NifEntidad") = "B05500002"
            nueva("NombreEntidad") = "Entidad Fusionada SA"
            data.Rows.Add(nueva)
            form.UpdateData()

            Dim guardada As DataTable = New SIIEntidadSucedida().SelOnPrimaryKey("B05500002")
            Assert.AreEqual("Entidad Fusionada SA", guardada.Rows(0)("NombreEntidad"))
        Finally
            Dim s As New SIIEntidadSucedida
            s.Delete(s.SelOnPrimaryKey("B05500002"))
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub UnaEntidadSucedidaNoSeRepiteNiQuedaSinNombre()
        Dim s As New SIIEntidadSucedida
        Dim dt As DataTable = s.AddNewForm()
        dt.Rows(0)("NifEntidad") = "B00000001"
        dt.Rows(0)("NombreEntidad") = "Otra"
        ' Its validation, which the engine runs before saving, refuses a NIF already registered...
        StringAssert.Contains("B00000001", Assert.Catch(Sub() s.Validate(dt)).Message)
        dt = s.AddNewForm()
        dt.Rows(0)("NifEntidad") = "B05500003"
        ' ... and an entity without its name.
        StringAssert.Contains("nombre", Assert.Catch(Sub() s.Validate(dt)).Message)
    End Sub

    <Test()> Public Sub ElMensajeDelEstadoSePasaAlContratoDeLaHaciendaForalYSuRespuestaVuelve()
        Dim controlador As New ControladorServicio.FacturasEmitidas()
        Dim mensaje As New FacturasEmitidas.SuministroLRFacturasEmitidas()
        mensaje.Cabecera = New FacturasEmitidas.CabeceraSii()
        mensaje.Cabecera.Titular = New FacturasEmitidas.PersonaFisicaJuridicaESType()
        mensaje.Cabecera.Titular.NIF = "B99999999"
        mensaje.Cabecera.Titular.NombreRazon = "Empresa de pruebas"

        Dim foral As Object = controlador.ConvertirRespuesta(mensaje, GetType(FacturasEmitidas.bizkaia.SuministroLRFacturasEmitidas))
        Assert.IsInstanceOf(Of FacturasEmitidas.bizkaia.SuministroLRFacturasEmitidas)(foral)
        Assert.AreEqual("B99999999", DirectCast(foral, FacturasEmitidas.bizkaia.SuministroLRFacturasEmitidas).Cabecera.Titular.NIF)
        ' A message already of the contract asked for is left as it is.
        Assert.AreSame(mensaje, controlador.ConvertirRespuesta(mensaje, GetType(FacturasEmitidas.SuministroLRFacturasEmitidas)))

        Dim respuesta As New FacturasEmitidas.bizkaia.RespuestaLRFEmitidasType()
        respuesta.CSV = "CSV-BIZ-1"
        respuesta.EstadoEnvio = FacturasEmitidas.bizkaia.EstadoEnvioType.ParcialmenteCorrecto
        Dim estatal As Object = controlador.ConvertirRespuesta(respuesta, GetType(FacturasEmitidas.RespuestaLRFEmitidasType))
        Assert.AreEqual("CSV-BIZ-1", DirectCast(estatal, FacturasEmitidas.RespuestaLRFEmitidasType).CSV)
        Assert.AreEqual(FacturasEmitidas.EstadoEnvioType.ParcialmenteCorrecto, DirectCast(estatal, FacturasEmitidas.RespuestaLRFEmitidasType).EstadoEnvio)
    End Sub

    <Test()> Public Sub LosParametrosSIISeVenDesdeLaPantallaDeBienesDeInversion()
        ' The screens' action "Ver Parámetros" opens the SII parameters dialog on the parameters of the SII group.
        Dim form As CIMntoBase = DirectCast(Pantallas.Abrir("CISIIBIENESINV"), CIMntoBase)
        Dim parametros As List(Of String) = Nothing
        Dim textos As List(Of String) = Pantallas.Accion(form, General.cnACCION_PARAMETROS,
            Function(f As Form, texto As String)
                If TypeOf f Is frmParametrosSII Then parametros = Pantallas.Columna(Pantallas.Control(Of GridEX)(f, "GridParametros"), "IDParametro")
                Return DialogResult.Cancel
            End Function)
        Assert.IsNotNull(parametros, String.Join(" | ", textos))
        CollectionAssert.IsSubsetOf({"SIIHACIEN", "SIIMODPRU", "SIIAPPFICH"}, parametros)
        CollectionAssert.DoesNotContain(parametros, "FRACONTADOR")
    End Sub

End Class
