Imports Cyrinex.Expertis.Business.EMCS

Namespace Expertis.Application.ERP.EMCS
Partial Public Class BdgMntoDAAS

    ' The form's designer code is spread over the part files (InitializeComponent and its
    ' InitializeComponentPartN); no file made it, so the constructor stands here. It also hooks
    ' the navigation handler, which loads the child grids of each DAA shown.
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        AddHandler Me.Navigated, AddressOf BdgMntoDAAS_Navigated
    End Sub

#Region "Carga de grids"

    ' The transport units of the DAA shown, in the grid of the intra-community data and in the
    ' one of the internal data.
    Protected Overridable Sub LoadGridDetallesTransporte()
        Me.GridDetallesTransporte.ReQuery()
        Me.GridDetallesTransporteInterno.ReQuery()
    End Sub

    ' The documents that go with the DAA (intra-community).
    Protected Overridable Sub LoadGridDetallesDocumentos()
        Me.GridDetallesDocumentos.ReQuery()
    End Sub

    ' The certificates and documents of an internal DAA.
    Protected Overridable Sub LoadGridDocumentosCertificados()
        Me.GridDocsCertificados.ReQuery()
    End Sub

    ' The lines of the DAA shown, with the columns of its send type.
    Protected Overridable Sub LoadLineas()
        Me.GrdDaaLineas.ReQuery()
        Me.SettingGrdDaaLineasPorTipoEnvio()
    End Sub

#End Region

#Region "Tipo de envío"

    ' Shows the data of the DAA's send type: the internal document's tab for an internal e-DA and
    ' the paper documents, the intra-community tab for an intra-community one (e-DA or paper).
    Protected Overridable Sub ComprobarTipoEnvioDAA()
        If Me.CurrentRow Is Nothing OrElse Length(Me.CurrentRow("TipoEnvioDAA")) = 0 Then Exit Sub
        Dim tipo As BdgDAACabecera.enumTipoEnvioDAA = CType(Me.CurrentRow("TipoEnvioDAA"), BdgDAACabecera.enumTipoEnvioDAA)
        Dim intra As Boolean = (tipo = BdgDAACabecera.enumTipoEnvioDAA.EMCSIntracomunitario OrElse tipo = BdgDAACabecera.enumTipoEnvioDAA.Intracomunitario)
        Me.TabsDAAs.TabPages("tbCEE").TabVisible = intra
        Me.TabsDAAs.TabPages("tbInterno").TabVisible = Not intra
    End Sub

    Protected Overridable Sub cbxTipoEnvioDAA_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxTipoEnvioDAA.Validated
        ComprobarTipoEnvioDAA()
        LoadEMCSCodesPorTipoEnvio()
        SettingGrdDaaLineasPorTipoEnvio()
    End Sub

#End Region

#Region "Botones y columnas de texto"

    ' The description of the internal transport mode, edited in the text window as the
    ' intra-community one is.
    Protected Overridable Sub btnDescModoTransporteInterno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDescModoTransporteInterno.Click
        Dim frmTexto As New CommonClasses.FormularioTexto
        frmTexto.Texto = txtDescModoTransporteInterno.Text
        If frmTexto.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If txtDescModoTransporteInterno.Text & String.Empty <> frmTexto.Texto & String.Empty Then
                txtDescModoTransporteInterno.Text = frmTexto.Texto
            End If
        End If
    End Sub

    ' The long texts of a line (description, wine information, other information, analysis of
    ' a loss or excess) open in the read-only text window.
    Protected Overridable Sub GrdDaaLineas_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdDaaLineas.ColumnButtonClick
        Select Case e.Column.Key
            Case "Descripcion", "InfoExtraVitivinicola", "OtraInformacion", "DescAnalisisPerExc"
                CargarTexto(GrdDaaLineas.GetValue(e.Column.Key) & String.Empty)
        End Select
    End Sub

    ' The description and reference of a document open in the read-only text window.
    Protected Overridable Sub GridDetallesDocumentos_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridDetallesDocumentos.ColumnButtonClick
        Select Case e.Column.Key
            Case "Descripcion", "ReferenciaDoc"
                CargarTexto(GridDetallesDocumentos.GetValue(e.Column.Key) & String.Empty)
        End Select
    End Sub

#End Region

#Region "Acciones"

    ' The screen's actions: the messages to the agency for the DAA shown (the internal e-DA and its
    ' cancellation and change of destination; the intra-community e-DA, its cancellation, change of
    ' destination and losses or excesses), the receipt certificate, unlinking the orders and
    ' delivery notes it was made from, and the defaults record of new DAAs. (Linking purchase
    ' delivery notes to a received DAA, frmVincularDAAAlbaran, is 214's order receipt's.)
    Private Sub BdgMntoDAAS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub
        cn_ENVIAR_DAA_INTERNO = "Enviar DAA Interno"
        cn_ENVIAR_CANCELACION_DAA_INTERNO = "Enviar Cancelación DAA Interno"
        cn_ENVIAR_CAMBIO_DESTINO_DAA_INTERNO = "Enviar Cambio de Destino DAA Interno"
        cn_ENVIAR_DAA_INTRACOMUNITARIO = "Enviar DAA Intracomunitario"
        cn_ENVIAR_CANCELACION_DAA_INTRACOMUNITARIO = "Enviar Cancelación DAA Intracomunitario"
        cn_ENVIAR_CAMBIO_DESTINO_DAA_INTRACOMUNITARIO = "Enviar Cambio de Destino DAA Intracomunitario"
        cn_ENVIAR_PERDIDAS_EXCESOS_DAA_INTRACOMUNITARIO = "Enviar Pérdidas/Excesos DAA Intracomunitario"
        cn_CERTIFICAR_RECEPCION = "Certificar Recepción"
        cn_DESVINCULAR_DAA_ORIGENES = "Desvincular Pedidos/Albaranes"
        cn_CONFIGURACION_DAA_PREDETERMINADO_INTERNO = "Datos Predeterminados"

        Me.FormActions.Add(cn_ENVIAR_DAA_INTRACOMUNITARIO, AddressOf AccionEnviarDAAIntracomunitario)
        Me.FormActions.Add(cn_ENVIAR_CANCELACION_DAA_INTRACOMUNITARIO, AddressOf AccionEnviarCancelacionDAAIntracomunitario)
        Me.FormActions.Add(cn_ENVIAR_CAMBIO_DESTINO_DAA_INTRACOMUNITARIO, AddressOf AccionEnviarCambioDestinoDAAIntracomunitario)
        Me.FormActions.Add(cn_ENVIAR_PERDIDAS_EXCESOS_DAA_INTRACOMUNITARIO, AddressOf AccionEnviarPerdidasExcesosDAAIntracomunitario)
        Me.FormActions.Add(cn_ENVIAR_DAA_INTERNO, AddressOf AccionEnviarDAAInterno)
        Me.FormActions.Add(cn_ENVIAR_CANCELACION_DAA_INTERNO, AddressOf AccionEnviarCancelacionDAAInterno)
        Me.FormActions.Add(cn_ENVIAR_CAMBIO_DESTINO_DAA_INTERNO, AddressOf AccionEnviarCambioDestinoDAAInterno)
        Me.FormActions.Add(cn_CERTIFICAR_RECEPCION, AddressOf AccionCertificarRecepcionCompra)
        Me.FormActions.Add(cn_DESVINCULAR_DAA_ORIGENES, AddressOf AccionDesvincularDAAOrigenes)
        Me.FormActions.Add(cn_CONFIGURACION_DAA_PREDETERMINADO_INTERNO, AddressOf AccionDatosPredeterminados)
    End Sub

    ' Sends a message of the DAA shown through the EMCS services, with its changes saved first;
    ' then shows the record again and, when the agency answered with errors, tells so and shows
    ' the control records.
    Protected Overridable Sub EnviarMensaje(ByVal envio As Func(Of ServiciosEMCS, Guid, String, Cyrinex.Expertis.Business.General.LogProcess))
        If Me.CurrentRow Is Nothing Then Exit Sub
        Me.UpdateData()
        Dim id As Guid = CType(Me.CurrentRow("IDDaa"), Guid)
        Dim ndaa As String = Me.CurrentRow("NDaa") & String.Empty
        Cursor = Cursors.WaitCursor
        Dim log As Cyrinex.Expertis.Business.General.LogProcess
        Try
            log = envio(New ServiciosEMCS(), id, ndaa)
        Finally
            Cursor = Cursors.Default
        End Try
        Me.Requery.InvokeOnClick()
        If Not log Is Nothing AndAlso Not log.Errors Is Nothing AndAlso log.Errors.Length > 0 Then
            Me.TabsDAAs.TabPages("tbControlCEE").Selected = True
            ExpertisApp.GenerateMessage("Se han producido errores en el envío: {0}", MessageBoxButtons.OK, MessageBoxIcon.Error, String.Join(vbNewLine, log.Errors.Select(Function(x) x.MessageError).ToArray()))
        End If
    End Sub

    Protected Overridable Sub AccionEnviarDAAIntracomunitario()
        EnviarMensaje(Function(s, id, n) s.EnvioDAAIntracomunitario(id, n))
    End Sub

    Protected Overridable Sub AccionEnviarCancelacionDAAIntracomunitario()
        EnviarMensaje(Function(s, id, n) s.EnvioCancelacionDAAIntracomunitario(id, n))
    End Sub

    Protected Overridable Sub AccionEnviarCambioDestinoDAAIntracomunitario()
        EnviarMensaje(Function(s, id, n) s.EnvioCambioDestinoDAAIntracomunitario(id, n))
    End Sub

    Protected Overridable Sub AccionEnviarPerdidasExcesosDAAIntracomunitario()
        EnviarMensaje(Function(s, id, n) s.EnvioPerdidasExcesosDAAIntracomunitario(id, n))
    End Sub

    Protected Overridable Sub AccionEnviarDAAInterno()
        EnviarMensaje(Function(s, id, n) s.EnvioDAAInterno(id, n))
    End Sub

    Protected Overridable Sub AccionEnviarCancelacionDAAInterno()
        EnviarMensaje(Function(s, id, n) s.EnvioCancelacionDAAInterno(id, n))
    End Sub

    Protected Overridable Sub AccionEnviarCambioDestinoDAAInterno()
        EnviarMensaje(Function(s, id, n) s.EnvioCambioDestinoDAAInterno(id, n))
    End Sub

#End Region

End Class
End Namespace
