' 025 EMCS screens opened from their menu items (Impuestos especiales > EMCS): the DAA maintenance
' (BDGDAA) shows the seeded e-DA with its line and saves a change through its business object; the
' EMCS code maintenance (MCODIGOSEMCS) shows the codes of its list and saves a new one.
<TestFixture()> Public Class PantallasEMCSTests

    Private mAgencia As Agencia

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        mAgencia = New Agencia(True)
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        If Not mAgencia Is Nothing Then mAgencia.Dispose()
        ShellSession.Close()
    End Sub

    ' The screen's actions send the e-DA shown (signed with the user's certificate) and then its
    ' cancellation; the agency registers both and the screen shows the reference code it gave.
    <Test()> Public Sub BdgMntoDAASEnviaElDAAIntracomunitarioYDespuesSuAnulacion()
        ' The screen takes the certificate only among the ones Mono validates; where it doesn't, it
        ' would ask through Windows' picker, which Mono lacks.
        Assert.IsNull(mAgencia.SinConfianza, "Mono no valida aquí el certificado de la prueba: " & mAgencia.SinConfianza)
        Dim id As Guid = Agencia.NuevoDAA("DAA025-T1")
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGDAA"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {id}))
            Dim textos As List(Of String) = Pantallas.Accion(form, "Enviar DAA Intracomunitario", Function(f, t) System.Windows.Forms.DialogResult.OK)
            Assert.AreEqual(0, textos.Count, String.Join(" | ", textos))
            Dim arc As String = form.CurrentRow("AadReferenceCode") & String.Empty
            Assert.IsTrue(mAgencia.Servidor.Documentos.ContainsKey(arc), "ARC de la agencia en pantalla: " & arc)

            form.CurrentRow("CodigoCancelacion") = "2"
            textos = Pantallas.Accion(form, "Enviar Cancelación DAA Intracomunitario", Function(f, t) System.Windows.Forms.DialogResult.OK)
            Assert.AreEqual(0, textos.Count, String.Join(" | ", textos))
            Assert.AreEqual(AeatEmcs.EstadoDocumento.Cancelado, mAgencia.Servidor.Documentos(arc).Estado)
            Assert.AreEqual("2", mAgencia.Servidor.Documentos(arc).MotivoCancelacion)
            StringAssert.StartsWith("CSVC", form.CurrentRow("CertificadoElectronicoCancelacion") & String.Empty)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The same for an internal e-DA (a movement inside the country: IE115, its cancellation IE110).
    <Test()> Public Sub BdgMntoDAASEnviaElDAAInternoYDespuesSuAnulacion()
        Assert.IsNull(mAgencia.SinConfianza, "Mono no valida aquí el certificado de la prueba: " & mAgencia.SinConfianza)
        Dim id As Guid = Agencia.NuevoDAA("DAAI025-T1", "e7100000-0000-0000-0000-000000000002")
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGDAA"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {id}))
            Dim textos As List(Of String) = Pantallas.Accion(form, "Enviar DAA Interno", Function(f, t) System.Windows.Forms.DialogResult.OK)
            Assert.AreEqual(0, textos.Count, String.Join(" | ", textos))
            Dim arc As String = form.CurrentRow("AadReferenceCode") & String.Empty
            Assert.IsTrue(mAgencia.Servidor.Documentos.ContainsKey(arc), "ARC de la agencia en pantalla: " & arc)
            StringAssert.StartsWith("CSV", form.CurrentRow("CertificadoElectronico") & String.Empty)

            form.CurrentRow("CodigoCancelacion") = "1"
            textos = Pantallas.Accion(form, "Enviar Cancelación DAA Interno", Function(f, t) System.Windows.Forms.DialogResult.OK)
            Assert.AreEqual(0, textos.Count, String.Join(" | ", textos))
            Assert.AreEqual(AeatEmcs.EstadoDocumento.Cancelado, mAgencia.Servidor.Documentos(arc).Estado)
            StringAssert.StartsWith("CSVC", form.CurrentRow("CertificadoElectronicoCancelacion") & String.Empty)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The consignee's report of receipt of an internal e-DA (IE118) given from the screen's action
    ' Certificar Recepción: its dialog offers the internal result list, the result chosen there is
    ' sent with the user's certificate, the agency closes the movement and the document keeps the
    ' receipt and its electronic certificate.
    <Test()> Public Sub ElCertificadoDeRecepcionDeUnDAAInternoDadoEnSuDialogoLoCierra()
        Assert.IsNull(mAgencia.SinConfianza, "Mono no valida aquí el certificado de la prueba: " & mAgencia.SinConfianza)
        Dim id As Guid = Agencia.NuevoDAA("DAAI025-T2", "e7100000-0000-0000-0000-000000000002")
        Dim log As Cyrinex.Expertis.Business.General.LogProcess = New Cyrinex.Expertis.Application.ERP.EMCS.ServiciosEMCS().EnvioDAAInterno(id, "DAAI025-T2")
        Assert.AreEqual(0, log.Errors.Length, String.Join(" | ", log.Errors.Select(Function(e) e.MessageError)))
        Dim cab As New BdgDAACabecera
        Dim arc As String = cab.SelOnPrimaryKey(id).Rows(0)("AadReferenceCode") & String.Empty
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGDAA"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {id}))
            Dim elegido As Integer = -1
            Dim textos As List(Of String) = Pantallas.Accion(form, "Certificar Recepción",
                Function(f, t)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.EMCS.frmEnvioCertificadoRecepcion Then
                        Dim resultado As Cyrinex.Expertis.Engine.UI.ComboBox = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(f, "cmbResultadoRecepcion")
                        resultado.Value = "1"
                        elegido = resultado.SelectedIndex
                        Pantallas.Control(Of System.Windows.Forms.Button)(f, "cmdAceptar").PerformClick()
                        Return f.DialogResult
                    End If
                    Return System.Windows.Forms.DialogResult.OK
                End Function)
            Assert.GreaterOrEqual(elegido, 0, "El resultado 1 se elige de la lista del diálogo: " & String.Join(" | ", textos))
            Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
            Assert.AreEqual(AeatEmcs.EstadoDocumento.Recibido, mAgencia.Servidor.Documentos(arc).Estado)
            Dim dr As DataRow = cab.SelOnPrimaryKey(id).Rows(0)
            Assert.AreEqual("1", dr("ResultadoRecepcion"))
            Assert.AreEqual("CSVR" & arc, dr("CertificadoElectronicoRc"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The signature put on each message before it is sent holds the reference (with its transform
    ' and item) and the object the signing builds, as the receipt's signature (IE818) does.
    <Test()> Public Sub LaFirmaDeLosMensajesLlevaSuReferenciaYSuObjeto()
        Dim servicios As New Cyrinex.Expertis.Application.ERP.EMCS.ServiciosEMCS
        Dim ie815 As IE815_DAA_Intra.CD815AType = servicios.FirmarIE815(New Cyrinex.Expertis.Application.ERP.EMCS.ServiciosEMCS.DataFirmarIE815(New IE815_DAA_Intra.CD815AType, Nothing))
        Assert.AreEqual(1, ie815.Signature.SignedInfo.Reference(0).Transforms(0).Items.Length)
        Assert.AreEqual(1, ie815.Signature.Object.Length)
        Dim ie115 As IE115_DAA_Inter.IE115Tipo = servicios.FirmarIE115(New Cyrinex.Expertis.Application.ERP.EMCS.ServiciosEMCS.DataFirmarIE115(New IE115_DAA_Inter.IE115Tipo, Nothing))
        Assert.AreEqual(1, ie115.Signature.SignedInfo.Reference(0).Transforms(0).Items.Length)
        Assert.AreEqual(1, ie115.Signature.Object.Length)
        Dim ie110 As IE110_DAA_Cancel_Inter.IE110Tipo = servicios.FirmarIE110(New Cyrinex.Expertis.Application.ERP.EMCS.ServiciosEMCS.DataFirmarIE110(New IE110_DAA_Cancel_Inter.IE110Tipo, Nothing))
        Assert.AreEqual(1, ie110.Signature.SignedInfo.Reference(0).Transforms(0).Items.Length)
        Assert.AreEqual(1, ie110.Signature.Object.Length)
        Dim ie810 As IE810_DAA_Cancel_Intra.CD810AType = servicios.FirmarIE810(New Cyrinex.Expertis.Application.ERP.EMCS.ServiciosEMCS.DataFirmarIE810(New IE810_DAA_Cancel_Intra.CD810AType, Nothing))
        Assert.AreEqual(1, ie810.Signature.SignedInfo.Reference(0).Transforms(0).Items.Length)
        Assert.AreEqual(1, ie810.Signature.Object.Length)
    End Sub

    <Test()> Public Sub BdgMntoDAASMuestraElDAAConSusLineasYGuardaUnCambio()
        Dim id As New Guid("e7100000-0000-0000-0000-000000000001")
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGDAA"), SimpleMnto)
        Dim cab As New BdgDAACabecera
        Dim anterior As String = cab.SelOnPrimaryKey(id).Rows(0)("Destinatario")
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {id}))
            System.Windows.Forms.Application.DoEvents()
            Assert.AreEqual("DAA071-1", Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtNDAA").Text)
            CollectionAssert.Contains(Pantallas.Columna(Pantallas.Control(Of Grid)(form, "GrdDaaLineas"), "NumeroRegistro"), "1")
            ' An intra-community e-DA shows its intra-community data, not the internal one.
            Assert.IsTrue(Pantallas.Control(Of Janus.Windows.UI.Tab.UITab)(form, "TabsDAAs").TabPages("tbCEE").TabVisible)
            Assert.IsFalse(Pantallas.Control(Of Janus.Windows.UI.Tab.UITab)(form, "TabsDAAs").TabPages("tbInterno").TabVisible)

            form.CurrentRow("Destinatario") = "Caves de Bordeaux SARL"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Caves de Bordeaux SARL", cab.SelOnPrimaryKey(id).Rows(0)("Destinatario"))
        Finally
            Dim dt As DataTable = cab.SelOnPrimaryKey(id)
            dt.Rows(0)("Destinatario") = anterior
            cab.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoCodigosEMCSMuestraSusCodigosYGuardaUnoNuevo()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("MCODIGOSEMCS"), GridMnto)
        Dim codigos As New EMCSCodigos
        Try
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, "IDCodigo"), "GRIPE")
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim dr As DataRow = data.NewRow()
            dr("IDCodigo") = "TST025"
            dr("TipoCodigo") = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumTipoCodigoEMCS.CodigoEnfermedad)
            dr("DescCodigo") = "Código de prueba"
            data.Rows.Add(dr)
            form.UpdateData()
            Dim f As New Filter
            f.Add(New FilterItem("IDCodigo", "TST025"))
            Assert.AreEqual("Código de prueba", codigos.Filter(f).Rows(0)("DescCodigo"))
        Finally
            Dim f As New Filter
            f.Add(New FilterItem("IDCodigo", "TST025"))
            Dim dt As DataTable = codigos.Filter(f)
            If dt.Rows.Count > 0 Then codigos.Delete(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
