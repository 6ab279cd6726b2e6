' Purchase contracts and purchase types (068 ContratoCabecera/Linea, TipoCompra) saved from their
' screens: the contract's number from its counter and its checks, the period of a contract line,
' the purchase type's checks.
<TestFixture()> Public Class ContratosTests

    Private ContadorContrato As String
    Private CentroAntes As DataTable

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
        ContadorContrato = Contador(GetType(ContratoCabecera).Name, True)
        CentroAntes = New Cyrinex.Expertis.Business.General.Parametro().SelOnPrimaryKey("CGESTPRED")
        Parametro("CGESTPRED", "CG1")
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ' The contracts' counter made default here and the default centre go back to what they were:
        ' the fixtures that run after use the company's own.
        Dim ec As New EntidadContador
        ec.Delete(ec.Filter(New StringFilterItem("IDContador", ContadorContrato)))
        Dim p As New Cyrinex.Expertis.Business.General.Parametro
        If CentroAntes.Rows.Count > 0 Then Parametro("CGESTPRED", CentroAntes.Rows(0)("Valor").ToString()) Else p.Delete(p.SelOnPrimaryKey("CGESTPRED"))
        TestSession.Close()
    End Sub

    <Test()> Public Sub UnContratoSeGuardaConElNumeroDeSuContadorYElCentroPredeterminado()
        Dim prv As String = Proveedor()
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() GuardarFicha(New ContratoCabecera(), "IDMoneda", Moneda))
        StringAssert.Contains("El Proveedor es un dato obligatorio.", Mensaje(ex))

        GuardarFicha(New ContratoCabecera(), "IDProveedor", prv, "IDMoneda", Moneda)

        Dim dt As DataTable = New ContratoCabecera().Filter(New StringFilterItem("IDProveedor", prv))
        Assert.AreEqual(1, dt.Rows.Count)
        StringAssert.StartsWith(ContadorContrato.Substring(1, 5) & "-", dt.Rows(0)("IDContrato"))
        Assert.AreEqual("CG1", dt.Rows(0)("IDCentroGestion"), "the company's default centre")
        Assert.AreEqual(Today, dt.Rows(0)("FechaContrato"))
    End Sub

    <Test()> Public Sub ElPeriodoDeUnaLineaDeContratoNoPuedeAcabarAntesDeEmpezar()
        Dim cl As New ContratoLinea
        Dim linea As New BusinessData
        linea("FechaFinContrato") = Today
        linea = cl.ApplyBusinessRule("FechaInicioContrato", Today, linea, New BusinessData)
        Assert.AreEqual(Today, linea("FechaInicioContrato"), "the same day is a period")
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() cl.ApplyBusinessRule("FechaInicioContrato", Today.AddDays(1), linea, New BusinessData))
        StringAssert.Contains("La Fecha Inicial ha de ser menor o igual que la Fecha Final.", Mensaje(ex))
    End Sub

    <Test()> Public Sub UnTipoDeCompraNecesitaDescripcionYUnCodigoNuevo()
        Dim id As String = NuevoCodigo("T")
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Guardar(New TipoCompra(), "IDTipoCompra", id))
        StringAssert.Contains("La descripción no puede ser nula.", Mensaje(ex))
        Guardar(New TipoCompra(), "IDTipoCompra", id, "DescTipoCompra", "Normal")
        ex = Assert.Catch(Of Exception)(Sub() Guardar(New TipoCompra(), "IDTipoCompra", id, "DescTipoCompra", "Otra"))
        StringAssert.Contains("Ya existe un tipo de compra con esa clave.", Mensaje(ex))
        Assert.AreEqual("Normal", New TipoCompra().SelOnPrimaryKey(id).Rows(0)("DescTipoCompra"))
    End Sub

End Class
