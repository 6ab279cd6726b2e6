' 010's ledger (BDGSILASIENTO) sends from its own actions: the certificate is the run's one, put in
' the user's store as a trusted one and named by SIL_NSCERT, so SilicieSecurity finds it among the
' valid ones by its serial number, as on a site; the agency's stand-in answers at the code list LC.
<TestFixture()> Public Class EnvioPantallaSilicieTests

    Private mAgencia As ServidorSilicie
    Private mCertificado As X509Certificate2
    Private mCarpeta As String
    Private mDirecciones As DataTable

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        mAgencia = New ServidorSilicie()
        mAgencia.Start()
        Dim lineas As New BdgSilicieListaCodigosLinea
        mDirecciones = lineas.Filter(New StringFilterItem("IDLista", "LC"))
        Dim dt As DataTable = mDirecciones.Copy
        For Each dr As DataRow In dt.Rows
            dr("DescCodigo") = mAgencia.UrlOperacion(CStr(dr("DescCodigo")).Substring(CStr(dr("DescCodigo")).LastIndexOf("/"c) + 1))
        Next
        lineas.Update(dt)
        mCarpeta = IO.Path.Combine(IO.Path.GetTempPath(), "silicie-" & Guid.NewGuid.ToString("N"))
        SilicieTests.Parametro("SIL_LOG", mCarpeta)
        mCertificado = CertificadoPrueba.Crear("A00000000", "Bodega de pruebas SILICIE")
        CertificadoPrueba.Instalar(mCertificado)
        SilicieTests.Parametro("SIL_NSCERT", mCertificado.SerialNumber)
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        If mCertificado IsNot Nothing Then
            CertificadoPrueba.Quitar(mCertificado)
            SilicieTests.Parametro("SIL_NSCERT", String.Empty)
        End If
        If mAgencia IsNot Nothing Then mAgencia.Dispose()
        ShellSession.Close()
        If mCarpeta IsNot Nothing AndAlso IO.Directory.Exists(mCarpeta) Then IO.Directory.Delete(mCarpeta, True)
    End Sub

    ''' <summary>Every test sends with the run's certificate, which the program's lookup must find among the valid ones.</summary>
    <SetUp()> Public Sub ConCertificadoValido()
        Dim sinConfianza As String = CertificadoPrueba.SinConfianza(mCertificado)
        Assert.IsNull(sinConfianza, "Mono no valida aquí el certificado de la prueba: " & sinConfianza)
    End Sub

    ''' <summary>The ledger opened from its menu item and queried (its first query's NIF message answered, see README).</summary>
    Private Shared Function Libro() As CIMnto
        Dim form As CIMnto = Nothing
        Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("BDGSILASIENTO"), CIMnto))
        Pantallas.Responder(Sub() form.Execute())
        Return form
    End Function

    ''' <summary>
    ''' Ticks the entry and runs the action, confirming it (a cancellation's reason: the list's first);
    ''' the errors of the log it ends with.
    ''' </summary>
    Private Shared Function Ejecutar(ByVal form As CIMnto, ByVal referencia As String, ByVal accion As String) As List(Of String)
        Pantallas.Marcar(form, "NumRefInterno", referencia)
        Dim errores As List(Of String) = Nothing
        Dim textos As List(Of String) = Pantallas.Accion(form, accion,
            Function(f, t)
                Dim log As Cyrinex.Expertis.Application.ERP.CommonClasses.frmMostrarLog = TryCast(f, Cyrinex.Expertis.Application.ERP.CommonClasses.frmMostrarLog)
                If log IsNot Nothing Then errores = log.Errores.Select(Function(e) e.MessageError).ToList()
                If TypeOf f Is Cyrinex.Expertis.Application.ERP.BodegaSilicie.frmMotivoAnulacion Then Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(f, "cboMotivoAnulacion").SelectedIndex = 0
                Return If(log Is Nothing AndAlso Not TypeOf f Is Cyrinex.Expertis.Application.ERP.BodegaSilicie.frmMotivoAnulacion, DialogResult.Yes, DialogResult.OK)
            End Function)
        Assert.IsNotNull(errores, "Sin registro del envío: " & String.Join(" | ", textos))
        Return errores
    End Function

    ''' <summary>
    ''' A pending entry ticked on the ledger is declared by its action: the agency numbers it and the
    ''' ledger shows it presented; cancelled by its action, the agency keeps it cancelled.
    ''' </summary>
    <Test()> Public Sub LibroDeclaraYAnulaUnAsientoConElCertificadoDelUsuario()
        Dim id As Guid = SilicieTests.NuevoAsiento("A01", 45)
        Dim referencia As String = CStr(SilicieTests.Asiento(id)("NumRefInterno"))
        Dim form As CIMnto = Libro()
        Try
            Dim errores As List(Of String) = Ejecutar(form, referencia, "Declarar Asientos en Hacienda")
            Assert.AreEqual(0, errores.Count, String.Join(" | ", errores))
            Dim registrado As AsientoRegistrado = mAgencia.Asientos.Single(Function(x) x.NumReferenciaInterno = referencia)
            Assert.AreEqual(registrado.NumeroAsiento, SilicieTests.Asiento(id)("NumAsiento"))
            Dim fila As DataRow = DirectCast(form.Grid.DataSource, DataTable).Select("NumRefInterno = '" & referencia & "'")(0)
            Assert.AreEqual(CInt(SilicieEstadoEnvioMvto.Presentado_Correctamente), CInt(fila("EstadoEnvio")))

            errores = Ejecutar(form, referencia, "Anular Asientos en Hacienda")
            Assert.AreEqual(0, errores.Count, String.Join(" | ", errores))
            Assert.IsTrue(mAgencia.Asientos.Single(Function(x) x.NumeroAsiento = registrado.NumeroAsiento).Anulado)
            Assert.AreEqual(SilicieEstadoEnvioMvto.EnviadoAnulado, CType(SilicieTests.Estado(id), SilicieEstadoEnvioMvto))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>More entries than SIL_NUMREG go in blocks of at most that many, each entry sent once.</summary>
    <Test()> Public Sub MasAsientosQueElMaximoSeDeclaranPorBloques()
        Dim ids() As Guid = {SilicieTests.NuevoAsiento("A01", 10), SilicieTests.NuevoAsiento("A01", 20), SilicieTests.NuevoAsiento("A01", 30)}
        SilicieTests.Parametro("SIL_NUMREG", "2")
        Try
            Dim log As LogProcess = Cyrinex.Expertis.Application.ERP.BodegaSilicie.ImpuestosAlmacenes.SuministroAsientoContable(New DataAsientoEnvio(ids, SilicieTipoOperacion.Alta, False))
            Assert.AreEqual(0, log.Errors.Length, String.Join(" | ", log.Errors.Select(Function(e) e.MessageError)))
            For Each id As Guid In ids
                Dim referencia As String = CStr(SilicieTests.Asiento(id)("NumRefInterno"))
                Assert.AreEqual(1, mAgencia.Asientos.Where(Function(x) x.NumReferenciaInterno = referencia).Count(), referencia)
            Next
        Finally
            SilicieTests.Parametro("SIL_NUMREG", "100")
        End Try
    End Sub

    ''' <summary>The query of entries at the agency (BDGSILCONSASI), run on its establishment and the ledger's model, lists an entry the ledger declared.</summary>
    <Test()> Public Sub ConsultaDeAsientosDevuelveElAsientoDeclarado()
        Dim id As Guid = SilicieTests.NuevoAsiento("A01", 30)
        Dim referencia As String = CStr(SilicieTests.Asiento(id)("NumRefInterno"))
        Try
            Assert.AreEqual(0, Ejecutar(Libro(), referencia, "Declarar Asientos en Hacienda").Count)
            Pantallas.Cerrar()
            Dim form As Form = Pantallas.Abrir("BDGSILCONSASI")
            ' The ledger declares its warehouse model's entries to the warehouses' ledger (IESM1V1).
            Pantallas.Control(Of AdvSearch)(form, "advIDModelo").Value = "S066ALM"
            Dim textos As List(Of String) = Pantallas.Responder(Sub() DirectCast(form, CIMntoBase).Execute())
            Assert.AreEqual(1, textos.Count, "Sólo el registro de la consulta: " & String.Join(" | ", textos))
            Dim numeros As List(Of String) = (From g In {"grdAlcohol", "grdAlmacen", "grdHidrocarburo", "grdTabaco"}
                                              Let dt = TryCast(Pantallas.Control(Of Grid)(form, g).DataSource, DataTable)
                                              Where dt IsNot Nothing
                                              From dr As DataRow In dt.Rows Select CStr(dr("NumeroAsiento"))).ToList()
            CollectionAssert.Contains(numeros, CStr(SilicieTests.Asiento(id)("NumAsiento")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The stock query at the agency (BDGSILCONSEXI) gives the product's presented quantity, with an entry the ledger declared.</summary>
    <Test()> Public Sub ConsultaDeExistenciasDaLoPresentadoDelProducto()
        Dim id As Guid = SilicieTests.NuevoAsiento("A01", 25)
        Try
            Assert.AreEqual(0, Ejecutar(Libro(), CStr(SilicieTests.Asiento(id)("NumRefInterno")), "Declarar Asientos en Hacienda").Count)
            Pantallas.Cerrar()
            Dim presentado As Decimal = mAgencia.Asientos.Where(Function(x) x.Synolor = "ES00001V1000A" AndAlso Not x.Anulado AndAlso Not x.EsAnulacion AndAlso x.Asiento.DatosProducto.RefProducto = "S066-VINO").Sum(Function(x) CDec(x.Asiento.DatosProducto.Cantidad))
            ' The engine's first query on opening already asks the agency (its log answered).
            Dim form As CIMntoBase = Nothing
            Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("BDGSILCONSEXI"), CIMntoBase))
            Dim textos As List(Of String) = Pantallas.Responder(Sub() form.Execute())
            Assert.AreEqual(1, textos.Count, "Sólo el registro de la consulta: " & String.Join(" | ", textos))
            Dim fila As DataRow = DirectCast(Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(form, "Grid").DataSource, DataTable).Rows.Cast(Of DataRow).Single(Function(dr) CStr(dr("RefProducto")) = "S066-VINO")
            Assert.AreEqual(presentado, CDec(fila("Cantidad")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
