' 187 ActualizacionesDirectas (Utilidades > Actualizaciones directas): the direct update screens of
' the customers' and the invoices' fiscal data, the DUA invoices' screen, and the check of the
' identity documents (204 ValidacionDocumentoIdentificativo) that the screens' actions run.
<TestFixture()> Public Class ActualizacionesDirectasPantallasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Consultar(ByVal [alias] As String) As CIMnto
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram([alias]), CIMnto)
        form.Execute()
        Application.DoEvents()
        Return form
    End Function

    <Test()> Public Sub CIClientesMuestraLosClientesYGuardaSuDocumento()
        Dim form As CIMnto = Consultar("CIACTCLIENTES")
        Dim clientes As New Cyrinex.Expertis.Business.Negocio.Cliente
        Try
            Dim fila As Integer = Pantallas.Campo(form.Grid, "IDCliente").IndexOf("ACT187B")
            Assert.GreaterOrEqual(fila, 0)
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim r As DataRow = dt.Select("IDCliente = 'ACT187B'")(0)
            r("CifCliente") = "12345678Z"
            form.UpdateData()
            Assert.AreEqual("12345678Z", clientes.SelOnPrimaryKey("ACT187B").Rows(0)("CifCliente"))
        Finally
            Dim c As DataTable = clientes.SelOnPrimaryKey("ACT187B")
            c.Rows(0)("CifCliente") = "12345678A"
            clientes.Update(c)
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub CIFacturasVentaMuestraLasFacturasYGuardaSuClave()
        Dim form As CIMnto = Consultar("CIACTFACTVENTA")
        Try
            CollectionAssert.Contains(Pantallas.Campo(form.Grid, "NFactura"), "FV187-1")
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            dt.Select("IDFactura = 18701")(0)("ClaveOperacion") = 4
            form.UpdateData()
            Assert.AreEqual(4, CInt(New Cyrinex.Expertis.Business.Negocio.FacturaVentaCabecera().SelOnPrimaryKey(18701).Rows(0)("ClaveOperacion")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub CIFacturasCompraMuestraLasFacturasYGuardaSuPais()
        Dim form As CIMnto = Consultar("CIACTFACTCOMPRA")
        Try
            CollectionAssert.Contains(Pantallas.Campo(form.Grid, "NFactura"), "FC187-1")
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            dt.Select("IDFactura = 18711")(0)("NReferencia") = "REF187"
            form.UpdateData()
            Assert.AreEqual("REF187", New Cyrinex.Expertis.Business.Negocio.FacturaCompraCabecera().SelOnPrimaryKey(18711).Rows(0)("NReferencia"))
        Finally
            Dim f As New Cyrinex.Expertis.Business.Negocio.FacturaCompraCabecera
            Dim c As DataTable = f.SelOnPrimaryKey(18711)
            c.Rows(0)("NReferencia") = DBNull.Value
            f.Update(c)
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub CIFichDUAMuestraLaFacturaConSusLineasYGuardaLosCambios()
        Dim form As CIMnto = Nothing
        Dim textos As New List(Of String)
        Try
            textos.AddRange(Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("CIFICHDUA"), CIMnto), DialogResult.OK))
            textos.AddRange(Pantallas.Responder(Sub()
                                                    Pantallas.Control(Of AdvSearch)(form, "AdvFactura").Value = 18711
                                                    form.Execute()
                                                End Sub, DialogResult.OK))
            Dim lineas As Grid = Pantallas.Control(Of Grid)(form, "GrdFactCompLinea")
            CollectionAssert.AreEqual(New String() {"Servicio de aduanas"}, Pantallas.Campo(lineas, "DescArticulo"), String.Join(" | ", textos))
            Assert.AreEqual(1, Pantallas.Control(Of Grid)(form, "GrdFactCompBI").RowCount)

            DirectCast(lineas.DataSource, DataTable).Rows(0)("DescArticulo") = "Despacho de aduanas"
            textos.AddRange(Pantallas.Responder(Sub() Pantallas.Comando(form, "Ok").PerformClick(), DialogResult.OK))
            Dim l As DataTable = New Cyrinex.Expertis.Business.Negocio.FacturaCompraLinea().Filter(New NumberFilterItem("IDFactura", 18711))
            Assert.AreEqual("Despacho de aduanas", l.Rows(0)("DescArticulo"), String.Join(" | ", textos))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' A NIF with a wrong letter is an error giving the right one, a right NIF is listed as checked,
    ''' a passport is not checked.
    ''' </summary>
    <Test()> Public Sub LaValidacionMasivaCompruebaElNIFPorSuTipo()
        Dim datos As New Cyrinex.Expertis.Business.ActualizacionesDirectas.ValidacionDocumentoIdentificativo.DataValidacionDocumentoIdentificativoMasivo(
            "tbMaestroCliente", "IDCliente", New Object() {"ACT187A", "ACT187B", "ACT187C"}, FilterType.String)
        Dim log As Cyrinex.Expertis.Business.General.LogProcess = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.ActualizacionesDirectas.ValidacionDocumentoIdentificativo.DataValidacionDocumentoIdentificativoMasivo, Cyrinex.Expertis.Business.General.LogProcess)(
            AddressOf Cyrinex.Expertis.Business.ActualizacionesDirectas.ValidacionDocumentoIdentificativo.ValidacionDocumentoIdentificativoMasivo, datos)

        Assert.AreEqual(1, log.Errors.Length)
        Assert.AreEqual("ACT187B", log.Errors(0).Elements)
        StringAssert.Contains("12345678Z", log.Errors(0).MessageError)
        CollectionAssert.AreEqual(New Object() {"ACT187A"}, log.CreatedElements.Select(Function(c) c.IDElement).ToArray())
    End Sub

    ''' <summary>
    ''' The invoices' action checks the ticked invoices by the document the invoice holds and shows
    ''' the log.
    ''' </summary>
    <Test()> Public Sub LaAccionDeLasFacturasDeVentaMuestraElLogDeLosDocumentos()
        Dim form As CIMnto = Consultar("CIACTFACTVENTA")
        Try
            form.CheckRecord(Pantallas.Campo(form.Grid, "NFactura").IndexOf("FV187-2"))
            Application.DoEvents()
            Dim errores As Cyrinex.Expertis.Business.General.ClassErrors() = Nothing
            Pantallas.Responder(Sub() Pantallas.Comando(form, "Validar Documento Identificativo").PerformClick(),
                                Function(f As Form)
                                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.CommonClasses.frmMostrarLog Then
                                        errores = DirectCast(f, Cyrinex.Expertis.Application.ERP.CommonClasses.frmMostrarLog).Errores
                                    End If
                                    Return DialogResult.OK
                                End Function)
            Assert.IsNotNull(errores, "the log is shown")
            Assert.AreEqual(1, errores.Length)
            Assert.AreEqual("18702", errores(0).Elements)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' The DUA actions of the purchase invoices, on an invoice that is itself a DUA invoice
    ''' (its NReferencia) and holds no DUA: "Asociar Factura DUA" refuses it, "Desasociar Factura DUA"
    ''' says it has none.
    ''' </summary>
    <Test()> Public Sub LasAccionesDUADeLasFacturasDeCompraSeEjecutan()
        Dim f As New Cyrinex.Expertis.Business.Negocio.FacturaCompraCabecera
        Dim c As DataTable = f.SelOnPrimaryKey(18711)
        c.Rows(0)("NReferencia") = "DUA187"
        f.Update(c)
        Try
            Dim form As CIMnto = Consultar("CIACTFACTCOMPRA")
            form.CheckRecord(Pantallas.Campo(form.Grid, "NFactura").IndexOf("FC187-1"))
            Application.DoEvents()
            CollectionAssert.AreEqual(New String() {"No se puede asociar un DUA a una Factura DUA (Referencia)"},
                                      Pantallas.Responder(Sub() Pantallas.Comando(form, "Asociar Factura DUA").PerformClick(), DialogResult.OK))
            CollectionAssert.AreEqual(New String() {"La factura no tiene asociado un DUA."},
                                      Pantallas.Responder(Sub() Pantallas.Comando(form, "Desasociar Factura DUA").PerformClick(), DialogResult.OK))
        Finally
            c = f.SelOnPrimaryKey(18711)
            c.Rows(0)("NReferencia") = DBNull.Value
            f.Update(c)
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The declared suppliers' "Validar Documento Identificativo" checks the suppliers' documents and shows the log.</summary>
    <Test()> Public Sub LaAccionDeLosProveedoresMuestraElLogDeSusDocumentos()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIFICHPROV"), CIMnto)
        Try
            Dim accion As ActionInfo = form.FormActions.OfType(Of ActionInfo)().Single(Function(a) a.ClassName.EndsWith(".DocumentoIdentificativoProveedor"))
            Dim proveedores As New DataTable
            proveedores.Columns.Add("IDProveedor", GetType(String))
            proveedores.Rows.Add("P015PRV")
            Dim log As Cyrinex.Expertis.Application.ERP.CommonClasses.frmMostrarLog = Nothing
            Pantallas.Responder(Sub() accion.Execute(form.EntityName, form.ProgramInfo.ProgramID, proveedores),
                                Function(f As Form)
                                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.CommonClasses.frmMostrarLog Then log = DirectCast(f, Cyrinex.Expertis.Application.ERP.CommonClasses.frmMostrarLog)
                                    Return If(log Is Nothing, DialogResult.No, DialogResult.OK)
                                End Function)
            Assert.IsNotNull(log, "the log is shown")
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
