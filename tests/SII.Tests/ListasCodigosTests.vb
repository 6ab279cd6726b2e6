' 084 SII: the code lists (tbSIIListaCodigos found by its ExpertisEnum, its lines mapping the agency's
' codes to the proxies' enums) and the register record built from an issued invoice's row.
<TestFixture()> Public Class ListasCodigosTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function IDLista(ByVal lista As enumSIIListaCodigos) As String
        Return ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, lista)
    End Function

    Private Shared Function Enumerado(ByVal lista As enumSIIListaCodigos, ByVal codigo As String) As Integer
        Return ExpertisApp.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer)(AddressOf SIIGeneral.GetEnumeradoSIILista, New SIIGeneral.DataGetEnumeradoSIILista(lista, codigo))
    End Function

    <Test()> Public Sub LasListasSeEncuentranPorSuEnumeradoYSusAliasLasComparten()
        Assert.AreEqual("L2_EMI", IDLista(enumSIIListaCodigos.enumLTC02_IDClaveTipoFactura))
        Assert.AreEqual("L2_EMI", IDLista(enumSIIListaCodigos.TipoFacturaEmitida))
        Assert.AreEqual("L3.1", IDLista(enumSIIListaCodigos.enumLTC06_IDClaveRegimenEspecial))
        Dim ex As Exception = Assert.Catch(Sub() IDLista(enumSIIListaCodigos.Cupones))
        StringAssert.Contains("La lista solicitada no se encuentra en el sistema", ex.Message)
    End Sub

    <Test()> Public Sub UnCodigoDaElValorDelEnumeradoDeLaAgenciaSinDistinguirMayusculas()
        Assert.AreEqual(CInt(FacturasEmitidas.TipoPeriodoType.Item0A), Enumerado(enumSIIListaCodigos.Periodo, "0a"))
        Assert.AreEqual(CInt(FacturasEmitidas.ClaveTipoFacturaType.R1), Enumerado(enumSIIListaCodigos.TipoFactura, "R1"))
        Assert.AreEqual(-1, Enumerado(enumSIIListaCodigos.TipoFactura, "X9"))
    End Sub

    <Test()> Public Sub ElRegistroDeUnaFacturaEmitidaLlevaSuPeriodoYSuIdentificacion()
        Dim dt As New DataTable
        dt.Columns.Add("Ejercicio", GetType(String))
        dt.Columns.Add("Periodo", GetType(String))
        dt.Columns.Add("IDEmisorFactura", GetType(String))
        dt.Columns.Add("NumSerieFacturaEmisor", GetType(String))
        dt.Columns.Add("FechaExpedicionFacturaEmisor", GetType(String))
        Dim dr As DataRow = dt.Rows.Add("2019", "03", "b12345678", "fv-19/0007", "15-03-2019")

        Dim periodo As FacturasEmitidas.RegistroSiiPeriodoLiquidacion = ExpertisApp.ExecuteTask(Of DataRow, FacturasEmitidas.RegistroSiiPeriodoLiquidacion)(AddressOf SII_FacturasEmitidasGeneral.GetRegistroPeriodoImpositivo, dr)
        Assert.AreEqual("2019", periodo.Ejercicio)
        Assert.AreEqual(FacturasEmitidas.TipoPeriodoType.Item03, periodo.Periodo)

        Dim id As FacturasEmitidas.IDFacturaExpedidaType = ExpertisApp.ExecuteTask(Of DataRow, FacturasEmitidas.IDFacturaExpedidaType)(AddressOf SII_SuministroFacturasEmitidas.GetIDFactura, dr)
        Assert.AreEqual("B12345678", id.IDEmisorFactura.NIF)
        Assert.AreEqual("FV-19/0007", id.NumSerieFacturaEmisor)
        Assert.AreEqual("15-03-2019", id.FechaExpedicionFacturaEmisor)

        ' The cancellation builds its own identification of the same invoice; both give the key
        ' under which the answer line is matched to the invoice sent.
        Dim idBaja As FacturasEmitidas.IDFacturaExpedidaBCType = ExpertisApp.ExecuteTask(Of DataRow, FacturasEmitidas.IDFacturaExpedidaBCType)(AddressOf SII_BajaFacturasEmitidas.GetIDFactura, dr)
        Dim clave As String = ExpertisApp.ExecuteTask(Of FacturasEmitidas.IDFacturaExpedidaBCType, String)(AddressOf SII_FacturasEmitidasGeneral.GetIDSIIKeyBaja, idBaja)
        Assert.AreEqual(String.Join(SII_ETIQ_General.DELIMITADOR_CAMPOS_IDSII, {"B12345678", "FV-19/0007", "15-03-2019"}), clave)
    End Sub

    <Test()> Public Sub ElMensajeYLaRespuestaSeEscribenConLosCodigosDeLaAgencia()
        ' The register record goes out with the agency's codes (period "03"), and an answer line's
        ' state is read back by its name, the aliases the program reads (Aceptado, Cancelado)
        ' taking no part in the message.
        Dim registro As New FacturasEmitidas.LRfacturasEmitidasType
        registro.PeriodoLiquidacion = New FacturasEmitidas.RegistroSiiPeriodoLiquidacion With {.Ejercicio = "2019", .Periodo = FacturasEmitidas.TipoPeriodoType.Item03}
        Dim mensaje As New FacturasEmitidas.SuministroLRFacturasEmitidas
        mensaje.RegistroLRFacturasEmitidas = {registro}
        Dim sw As New IO.StringWriter
        Dim xs As New Xml.Serialization.XmlSerializer(GetType(FacturasEmitidas.SuministroLRFacturasEmitidas))
        xs.Serialize(sw, mensaje)
        StringAssert.IsMatch("<(\w+:)?Periodo>03</(\w+:)?Periodo>", sw.ToString())

        Dim linea As New FacturasEmitidas.RespuestaExpedidaBajaType With {.EstadoRegistro = FacturasEmitidas.EstadoRegistroType.AceptadoConErrores}
        Dim xr As New Xml.Serialization.XmlSerializer(GetType(FacturasEmitidas.RespuestaExpedidaBajaType))
        Dim sw2 As New IO.StringWriter
        xr.Serialize(sw2, linea)
        StringAssert.Contains(">AceptadoConErrores<", sw2.ToString())
        Dim leida As FacturasEmitidas.RespuestaExpedidaBajaType = DirectCast(xr.Deserialize(New IO.StringReader(sw2.ToString())), FacturasEmitidas.RespuestaExpedidaBajaType)
        Assert.AreEqual(FacturasEmitidas.EstadoRegistroType.AceptadoConErrores, leida.EstadoRegistro)
    End Sub

    <Test()> Public Sub LaConsultaDeEmitidasPideElEstadoDeCuadreDeSuCodigo()
        ' Code 1 of the list of match states (L23) is the agency's first state, "No contrastable".
        Dim data As New DataConsultaSII("2019", "03", EstadoCuadreSpecified:=True, EstadoCuadre:="1")
        Dim filtro As FacturasEmitidas.LRFiltroEmitidasType = ExpertisApp.ExecuteTask(Of DataConsultaSII, FacturasEmitidas.LRFiltroEmitidasType)(AddressOf SII_ConsultaFacturasEmitidas.GetFiltroConsultaFacturasEmitidas, data)
        Assert.IsTrue(filtro.EstadoCuadreSpecified)
        Assert.AreEqual(FacturasEmitidas.EstadoCuadreType.Item1, filtro.EstadoCuadre)
    End Sub

End Class
