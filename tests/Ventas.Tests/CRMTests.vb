' Rules of the CRM (070) the sales work rests on: activities (defaults, required data, the
' company's last update, activities for many companies and their campaign), contacts and their
' default, the company that is a customer (its category) and what follows from it, opportunities,
' the invoicing of the accounts in an amount range, identity documents and postal codes.
<TestFixture()> Public Class CRMTests

    Private mPaisNacional As String
    Private mPaisExtranjero As String

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
        Parametro("TACTCRM", "VIS")
        Parametro("SITACTCRM", "PTE")
        Parametro("CRMOUTLOOK", "0")
        mPaisNacional = NuevoCodigo("N")
        Insertar(New Pais(), "IDPais", mPaisNacional, "DescPais", "España", "Extranjero", False, "CodigoISO", "ES")
        mPaisExtranjero = NuevoCodigo("X")
        Insertar(New Pais(), "IDPais", mPaisExtranjero, "DescPais", "Francia", "Extranjero", True, "CodigoISO", "FR")
        Dim cat As New CategoriaEmpresa
        If cat.SelOnPrimaryKey("CLIENTE").Rows.Count = 0 Then
            Insertar(cat, "IDCategoriaEmpresa", "CLIENTE", "DescCategoriaEmpresa", "Cliente", "ObligatorioID", True, "Entidad", "Cliente")
        End If
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    Private Function NuevaEmpresa() As String
        Dim id As String = NuevoCodigo("E")
        Insertar(New Empresa(), "IDEmpresa", id, "DescEmpresa", "Empresa " & id, "IDPais", mPaisNacional, "TipoDocIdentidad", CInt(enumTipoDocIdent.NIF))
        Return id
    End Function

    Private Function FechaUltimaActualizacion(ByVal empresa As String) As Object
        Return New Empresa().SelOnPrimaryKey(empresa).Rows(0)("FechaUltimaActualizacion")
    End Function

    <Test()> Public Sub UnaActividadNuevaTomaLosValoresPorDefectoYExigeVendedor()
        Dim dt As DataTable = New EmpresaActividad().AddNewForm()
        Assert.AreEqual("VIS", dt.Rows(0)("IDTipoActividad"))
        Assert.AreEqual("PTE", dt.Rows(0)("IDSituacionActividad"))
        Assert.AreEqual(Today, dt.Rows(0)("Fecha"))
        Assert.IsTrue(Length(dt.Rows(0)("IDActividad")) > 0)

        Dim empresa As String = NuevaEmpresa()
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Guardar(New EmpresaActividad(), "IDActividad", NuevoID(), "IDEmpresa", empresa, "Fecha", Today))
        StringAssert.Contains("El Vendedor es un dato obligatorio.", Mensaje(ex))
    End Sub

    <Test()> Public Sub LaUltimaActividadDeUnaEmpresaLaMarcaActualizadaHoy()
        Dim empresa As String = NuevaEmpresa()
        Assert.IsTrue(IsDBNull(FechaUltimaActualizacion(empresa)))
        Guardar(New EmpresaActividad(), "IDActividad", NuevoID(), "IDEmpresa", empresa, "IDOperario", "OP1", "Fecha", Today, "FechaAlta", Today)
        Assert.AreEqual(Today, FechaUltimaActualizacion(empresa))
    End Sub

    <Test()> Public Sub UnaActividadAnteriorAOtraYaGuardadaNoCambiaLaEmpresa()
        Dim empresa As String = NuevaEmpresa()
        Guardar(New EmpresaActividad(), "IDActividad", NuevoID(), "IDEmpresa", empresa, "IDOperario", "OP1", "Fecha", Today.AddDays(5), "FechaAlta", Today.AddDays(5))
        Dim dtEmp As DataTable = New Empresa().SelOnPrimaryKey(empresa)
        dtEmp.Rows(0)("FechaUltimaActualizacion") = New Date(2000, 1, 1)
        GuardarTabla(dtEmp)

        Guardar(New EmpresaActividad(), "IDActividad", NuevoID(), "IDEmpresa", empresa, "IDOperario", "OP1", "Fecha", Today, "FechaAlta", Today)
        Assert.AreEqual(New Date(2000, 1, 1), FechaUltimaActualizacion(empresa))
    End Sub

    <Test()> Public Sub CambiarLaUltimaActividadDeUnaEmpresaLaMarcaActualizadaHoy()
        Dim empresa As String = NuevaEmpresa()
        Dim id As Integer = NuevoID()
        Guardar(New EmpresaActividad(), "IDActividad", id, "IDEmpresa", empresa, "IDOperario", "OP1", "Fecha", Today, "FechaAlta", Today)
        Dim dtEmp As DataTable = New Empresa().SelOnPrimaryKey(empresa)
        dtEmp.Rows(0)("FechaUltimaActualizacion") = New Date(2000, 1, 1)
        GuardarTabla(dtEmp)

        Dim dt As DataTable = New EmpresaActividad().SelOnPrimaryKey(id)
        dt.Rows(0)("Duracion") = 30
        Dim engine As New DataEngine
        engine.Update(New UpdateData With {.EntityName = New EmpresaActividad().Entity, .Data = dt, .CreateTransaction = True}, Nothing)
        Assert.AreEqual(Today, FechaUltimaActualizacion(empresa))
    End Sub

    <Test()> Public Sub UnRecursoSinMaterialesDejaDeSerContenedor()
        Dim rec As String = NuevoCodigo("R")
        Insertar(New Recurso(), "IDRecurso", rec, "DescRecurso", "Sala " & rec, "Contenedor", True, "Material", False)
        Dim dt As DataTable = New Recurso().SelOnPrimaryKey(rec)
        dt.Rows(0)("Contenedor") = False
        Dim engine As New DataEngine
        engine.Update(New UpdateData With {.EntityName = New Recurso().Entity, .Data = dt, .CreateTransaction = True}, Nothing)
        Assert.AreEqual(False, New Recurso().SelOnPrimaryKey(rec).Rows(0)("Contenedor"))
    End Sub

    <Test()> Public Sub LasActividadesDeVariasEmpresasSeCreanYSuCampañaLasRecogeUnaVez()
        Dim e1 As String = NuevaEmpresa(), e2 As String = NuevaEmpresa()
        Dim campaña As String = NuevoCodigo("K")
        Insertar(New Campana(), "IDCampaña", campaña, "DescCampaña", "Campaña " & campaña)
        ' As the advanced companies query generates them (CIEmpresasAvanzadas).
        Dim datos As New infoDatosActividad(New String() {e1, String.Empty, e2}, campaña, Nothing, "LLAM", "PTE", "OP2", Today, Today.AddHours(10), "Presentación", String.Empty)
        ExpertisApp.ExecuteTask(Of infoDatosActividad)(AddressOf EmpresaActividad.ADDActividades, datos)
        ExpertisApp.ExecuteTask(Of infoDatosActividad)(AddressOf EmpresaActividad.ADDActividades, datos)

        Dim f As New Filter(FilterUnionOperator.Or)
        f.Add(New StringFilterItem("IDEmpresa", e1))
        f.Add(New StringFilterItem("IDEmpresa", e2))
        Dim actividades As DataTable = New EmpresaActividad().Filter(f)
        Assert.AreEqual(4, actividades.Rows.Count, "two companies, twice; the blank code is skipped")
        Assert.AreEqual("LLAM", actividades.Rows(0)("IDTipoActividad"))
        Assert.AreEqual(campaña, actividades.Rows(0)("IDCampaña"))
        Dim enCampaña As DataTable = New CampanaActividad().Filter(New StringFilterItem("IDCampaña", campaña))
        Assert.AreEqual(1, enCampaña.Rows.Count)
        Assert.AreEqual("OP2", enCampaña.Rows(0)("IDOperario"))
    End Sub

    <Test()> Public Sub ElPrimerContactoEsElPredeterminadoYOtroMarcadoLoSustituye()
        Dim empresa As String = NuevaEmpresa()
        Insertar(New EmpresaPersona(), "IDEmpresa", empresa, "Nombre", "Ana")
        Dim p As New EmpresaPersona
        Dim ana As DataRow = p.Filter(New StringFilterItem("IDEmpresa", empresa)).Rows(0)
        Assert.AreEqual(True, ana("Predeterminada"))

        Insertar(New EmpresaPersona(), "IDEmpresa", empresa, "Nombre", "Luis", "Predeterminada", True)
        Dim dt As DataTable = p.Filter(New StringFilterItem("IDEmpresa", empresa), "Nombre")
        Assert.AreEqual(False, dt.Rows(0)("Predeterminada"), "Ana")
        Assert.AreEqual(True, dt.Rows(1)("Predeterminada"), "Luis")
    End Sub

    <Test()> Public Sub LaCategoriaDeClienteEnlazaElClienteConLaEmpresaYLeCopiaLosContactos()
        Dim empresa As String = NuevaEmpresa(), cliente As String = NuevoCliente()
        Guardar(New EmpresaCategoria(), "IDEmpresa", empresa, "IDCategoriaEmpresa", "CLIENTE", "Valor", cliente)
        Assert.AreEqual(empresa, New Cliente().SelOnPrimaryKey(cliente).Rows(0)("IDEmpresa"))
        Dim valor As String = CType(Tarea(GetType(EmpresaCategoria), "GetValorEntidad", _
                                 New EmpresaCategoria.DataEmpresaCategoria(empresa, "Cliente")), String)
        Assert.AreEqual(cliente, valor)

        Insertar(New EmpresaPersona(), "IDEmpresa", empresa, "Tratamiento", "Sra.", "Nombre", "Eva", "Apellido1", "Gil", "Email", "eva@ejemplo.es")
        Dim contactos As DataTable = New ClientePersonaContacto().Filter(New StringFilterItem("IDCliente", cliente))
        Assert.AreEqual(1, contactos.Rows.Count)
        Assert.AreEqual("Sra. Eva Gil", contactos.Rows(0)("Nombre"))
        Assert.AreEqual("eva@ejemplo.es", contactos.Rows(0)("Email"))
    End Sub

    <Test()> Public Sub CambiarElClienteDeLaCategoriaLiberaAlAnterior()
        Dim empresa As String = NuevaEmpresa(), c1 As String = NuevoCliente(), c2 As String = NuevoCliente()
        Guardar(New EmpresaCategoria(), "IDEmpresa", empresa, "IDCategoriaEmpresa", "CLIENTE", "Valor", c1)
        Dim ec As New EmpresaCategoria
        Dim dt As DataTable = ec.SelOnPrimaryKey(empresa, "CLIENTE")
        dt.Rows(0)("Valor") = c2
        ec.Update(dt)
        Assert.IsTrue(IsDBNull(New Cliente().SelOnPrimaryKey(c1).Rows(0)("IDEmpresa")))
        Assert.AreEqual(empresa, New Cliente().SelOnPrimaryKey(c2).Rows(0)("IDEmpresa"))
    End Sub

    <Test()> Public Sub UnaOportunidadSinEstadoEmpiezaEnElPrimerEstadoDelGrupoCero()
        Dim empresa As String = NuevaEmpresa()
        Dim info As New infoOportunidad
        info.IDEmpresa = empresa
        info.IDOperario = "OP1"
        Dim dt As DataTable = CType(Tarea(GetType(EmpresaOportunidad), "GenerarOportunidad", info), DataTable)
        Assert.AreEqual(1, dt.Rows.Count)
        Assert.AreEqual("PROSP", dt.Rows(0)("IDEstadoVenta"))
        Assert.AreEqual(Today, dt.Rows(0)("FechaEstadoVenta"))
    End Sub

    <Test()> Public Sub LaFacturacionPorCuentaSoloMuestraLosClientesEnElRangoDeImporte()
        Dim empresa As String = NuevaEmpresa()
        Dim cliente As String = NuevoCliente("IDEmpresa", empresa)
        Dim articulo As String = NuevoArticulo()
        LineaFacturaVenta(cliente, articulo, 1, 100)
        LineaFacturaVenta(cliente, articulo, 1, 200)
        Dim buscar = Function(desde As Double?, hasta As Double?) As DataTable
                         Dim fGeneral As New Filter
                         fGeneral.Add(New StringFilterItem("IDCliente", cliente))
                         Dim datos As New FiltrosCIEmpresaAvanzada.dataCIFacturacionPorCuenta(fGeneral, New Filter, desde, hasta)
                         Return CType(Tarea(GetType(FiltrosCIEmpresaAvanzada), "FacturacionVentaPorCuenta", datos), DataTable)
                     End Function
        Assert.AreEqual(0, buscar(100, 200).Rows.Count, "300 invoiced is above the range")
        Dim dt As DataTable = buscar(250, Nothing)
        Assert.AreEqual(1, dt.Rows.Count)
        Assert.AreEqual(300, dt.Rows(0)("ImporteA"))
        Assert.AreEqual(empresa, dt.Rows(0)("IDEmpresa"))
    End Sub

    <Test()> Public Sub LaFacturacionPorCuentaSumaUnClienteConApostrofoEnSuCodigo()
        Dim cliente As String = NuevoCodigo("O'B")
        Insertar(New Cliente(), "IDCliente", cliente, "DescCliente", "O'Brien", "IDMoneda", Moneda, "IDEmpresa", NuevaEmpresa())
        LineaFacturaVenta(cliente, NuevoArticulo(), 1, 100)
        Dim fGeneral As New Filter
        fGeneral.Add(New StringFilterItem("IDCliente", cliente))
        Dim datos As New FiltrosCIEmpresaAvanzada.dataCIFacturacionPorCuenta(fGeneral, New Filter, Nothing, Nothing)
        Dim dt As DataTable = CType(Tarea(GetType(FiltrosCIEmpresaAvanzada), "FacturacionVentaPorCuenta", datos), DataTable)
        Assert.AreEqual(100, dt.Rows(0)("ImporteA"))
    End Sub

    Private Function ReglaDocumento(ByVal documento As String, ByVal pais As String) As BusinessData
        Dim fila As New BusinessData
        fila("CifCliente") = DBNull.Value
        fila("CifCorrecto") = DBNull.Value
        fila("IDPais") = pais
        fila("TipoDocIdentidad") = CInt(enumTipoDocIdent.NIF)
        Call New Empresa().ApplyBusinessRule("CifCliente", documento, fila, New BusinessData)
        Return fila
    End Function

    <Test()> Public Sub UnNifNacionalSinLetraRecibeSuFormaCorrecta()
        Dim fila As BusinessData = ReglaDocumento("12345678", mPaisNacional)
        Assert.AreEqual("12345678Z", fila("CifCorrecto"))
        Dim cif As BusinessData = ReglaDocumento("b-12345678", mPaisNacional)
        Assert.AreEqual("B12345674", cif("CifCorrecto"), "a company's CIF with its control digit")
    End Sub

    <Test()> Public Sub UnNifNacionalSinFormaPosibleSeRechaza()
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() ReglaDocumento("B12", mPaisNacional))
        StringAssert.Contains("no es un 'NIF'", Mensaje(ex))
    End Sub

    <Test()> Public Sub UnDocumentoDeUnPaisExtranjeroSeAceptaComoEsta()
        Dim fila As BusinessData = ReglaDocumento("FR123", mPaisExtranjero)
        Assert.IsTrue(IsDBNull(fila("CifCorrecto")))
        Assert.AreEqual("FR123", fila("CifCliente"))
    End Sub

    <Test()> Public Sub ElCodigoPostalDaLaPoblacionLaProvinciaYElPais()
        Dim cp As String = NuevoCodigo("").Substring(0, 5)
        Insertar(New Poblacion(), "CodPostal", cp, "DescPoblacion", "Villaejemplo", "Provincia", "Provincia de ejemplo", "IDPais", mPaisNacional)
        Dim fila As New BusinessData
        fila("CodPostal") = DBNull.Value
        fila("Poblacion") = DBNull.Value
        fila("Provincia") = DBNull.Value
        fila("IDPais") = DBNull.Value
        Call New EmpresaPersona().ApplyBusinessRule("CodPostal", cp, fila, New BusinessData)
        Assert.AreEqual("Villaejemplo", fila("Poblacion"))
        Assert.AreEqual("Provincia de ejemplo", fila("Provincia"))
        Assert.AreEqual(mPaisNacional, fila("IDPais"))
    End Sub

    <Test()> Public Sub UnCorreoEnviadoOtraVezAUnContactoActualizaSuRegistro()
        Dim empresa As String = NuevaEmpresa()
        Insertar(New EmpresaPersona(), "IDEmpresa", empresa, "Nombre", "Eva")
        Dim persona As Integer = New EmpresaPersona().Filter(New StringFilterItem("IDEmpresa", empresa)).Rows(0)("IDPersona")
        ' As the advanced companies query records the mails sent to the checked contacts (CIEmpresasAvanzadas).
        For Each asunto As String In New String() {"Primero", "Segundo"}
            Dim p As New InformacionCorreoEnviadoPersona.dataPersona With {.IDPersona = persona, .Email = "eva@ejemplo.es"}
            ExpertisApp.ExecuteTask(Of InformacionCorreoEnviadoPersona.dataPersonaCorreo)(AddressOf InformacionCorreoEnviadoPersona.GuardarInformacionMailingsEnviados, _
                New InformacionCorreoEnviadoPersona.dataPersonaCorreo(New InformacionCorreoEnviadoPersona.dataPersona() {p}, New EmailInfo With {.Asunto = asunto}))
        Next
        Dim dt As DataTable = New EmpresaActividadCorreo().Filter(New NumberFilterItem("IDPersona", persona))
        Assert.AreEqual(1, dt.Rows.Count)
        Assert.AreEqual("Segundo", dt.Rows(0)("Asunto"))
    End Sub

End Class
