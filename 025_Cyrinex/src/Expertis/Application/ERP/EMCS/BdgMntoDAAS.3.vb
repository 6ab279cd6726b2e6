Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DJB
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Negocio.BdgDAA
Imports Cyrinex.Expertis.Business.EMCS

Namespace Expertis.Application.ERP.EMCS

    Partial Public Class BdgMntoDAAS
        Inherits SimpleMnto

        <System.Diagnostics.DebuggerStepThrough()>
        Private Sub InitializeComponentPart6()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoDAAS))
            Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
            Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
            Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
            Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
            Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
            Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
            Dim GridEXLayout7 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
            Dim GridEXLayout8 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
            Dim GridEXLayout9 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
            Dim GridEXLayout10 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
            Dim GridEXLayout11 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
            Dim GridEXLayout12 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
            Me.lblCodPostalResponsableTransporte.Size = New System.Drawing.Size(114, 13)
            Me.lblCodPostalResponsableTransporte.TabIndex = 17
            Me.lblCodPostalResponsableTransporte.Text = "14e. Código Postal"
            Me.lblDireccionResponsableTransporte.Location = New System.Drawing.Point(12, 45)
            Me.lblDireccionResponsableTransporte.Name = "lblDireccionResponsableTransporte"
            Me.lblDireccionResponsableTransporte.Size = New System.Drawing.Size(88, 13)
            Me.lblDireccionResponsableTransporte.TabIndex = 15
            Me.lblDireccionResponsableTransporte.Text = "14c. Dirección"
            Me.lblDireccionResponsableTransporte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.TryDataBinding(Me.txtDireccionResponsableTransporte, New System.Windows.Forms.Binding("Text", Me, "DireccionResponableTransporte", True))
            Me.txtDireccionResponsableTransporte.DisabledBackColor = System.Drawing.Color.White
            Me.txtDireccionResponsableTransporte.Location = New System.Drawing.Point(143, 41)
            Me.txtDireccionResponsableTransporte.Name = "txtDireccionResponsableTransporte"
            Me.txtDireccionResponsableTransporte.Size = New System.Drawing.Size(601, 21)
            Me.txtDireccionResponsableTransporte.TabIndex = 16
            Me.TryDataBinding(Me.txtResponsableTransporte, New System.Windows.Forms.Binding("Text", Me, "ResponsableTransporte", True))
            Me.txtResponsableTransporte.DisabledBackColor = System.Drawing.Color.White
            Me.txtResponsableTransporte.Location = New System.Drawing.Point(349, 17)
            Me.txtResponsableTransporte.Name = "txtResponsableTransporte"
            Me.txtResponsableTransporte.Size = New System.Drawing.Size(395, 21)
            Me.txtResponsableTransporte.TabIndex = 14
            Me.lblResponsableTransporte.Location = New System.Drawing.Point(262, 21)
            Me.lblResponsableTransporte.Name = "lblResponsableTransporte"
            Me.lblResponsableTransporte.Size = New System.Drawing.Size(81, 13)
            Me.lblResponsableTransporte.TabIndex = 13
            Me.lblResponsableTransporte.Text = "14b. Nombre"
            Me.lblNIFResponsableTransporte.Location = New System.Drawing.Point(12, 21)
            Me.lblNIFResponsableTransporte.Name = "lblNIFResponsableTransporte"
            Me.lblNIFResponsableTransporte.Size = New System.Drawing.Size(81, 13)
            Me.lblNIFResponsableTransporte.TabIndex = 11
            Me.lblNIFResponsableTransporte.Text = "14a. NIF/IVA"
            Me.lblNIFResponsableTransporte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.TryDataBinding(Me.txtNIFResponsableTransporte, New System.Windows.Forms.Binding("Text", Me, "NIFResponsableTransporte", True))
            Me.txtNIFResponsableTransporte.DisabledBackColor = System.Drawing.Color.White
            Me.txtNIFResponsableTransporte.Location = New System.Drawing.Point(143, 17)
            Me.txtNIFResponsableTransporte.Name = "txtNIFResponsableTransporte"
            Me.txtNIFResponsableTransporte.Size = New System.Drawing.Size(106, 21)
            Me.txtNIFResponsableTransporte.TabIndex = 12
            Me.FrmCEETransporte.Controls.Add(Me.cbxModoTransporteIntra)
            Me.FrmCEETransporte.Controls.Add(Me.Label2)
            Me.FrmCEETransporte.Controls.Add(Me.btnDescModoTransporte)
            Me.FrmCEETransporte.Controls.Add(Me.LblDuracionTransporte)
            Me.FrmCEETransporte.Controls.Add(Me.LblOrganizacionTransporte)
            Me.FrmCEETransporte.Controls.Add(Me.lblDescModoTransporte)
            Me.FrmCEETransporte.Controls.Add(Me.txtDuracionTransporteIntra)
            Me.FrmCEETransporte.Controls.Add(Me.cbxOrganizacionTransporteIntra)
            Me.FrmCEETransporte.Controls.Add(Me.txtDescModoTransporte)
            Me.FrmCEETransporte.Dock = System.Windows.Forms.DockStyle.Top
            Me.FrmCEETransporte.Location = New System.Drawing.Point(0, 0)
            Me.FrmCEETransporte.Name = "FrmCEETransporte"
            Me.FrmCEETransporte.Size = New System.Drawing.Size(756, 61)
            Me.FrmCEETransporte.TabIndex = 3
            Me.FrmCEETransporte.TabStop = False
            Me.FrmCEETransporte.Text = "13. Transporte"
            Me.TryDataBinding(Me.cbxModoTransporteIntra, New System.Windows.Forms.Binding("Value", Me, "IDModoTransporte", True))
            GridEXLayout1.LayoutString = resources.GetString("cbxModoTransporteIntra_DesignTimeLayout.LayoutString")
            Me.cbxModoTransporteIntra.DesignTimeLayout = GridEXLayout1
            Me.cbxModoTransporteIntra.DisabledBackColor = System.Drawing.Color.White
            Me.cbxModoTransporteIntra.DisplayMember = "DescModoTransporte"
            Me.cbxModoTransporteIntra.EntityName = "ModoTrasporte"
            Me.cbxModoTransporteIntra.Location = New System.Drawing.Point(143, 13)
            Me.cbxModoTransporteIntra.Name = "cbxModoTransporteIntra"
            Me.cbxModoTransporteIntra.SelectedIndex = -1
            Me.cbxModoTransporteIntra.SelectedItem = Nothing
            Me.cbxModoTransporteIntra.Size = New System.Drawing.Size(141, 21)
            Me.cbxModoTransporteIntra.TabIndex = 57
            Me.cbxModoTransporteIntra.ValueMember = "IDModoTransporte"
            Me.Label2.Location = New System.Drawing.Point(12, 18)
            Me.Label2.Name = "Label2"
            Me.Label2.Size = New System.Drawing.Size(131, 13)
            Me.Label2.TabIndex = 56
            Me.Label2.Text = "13a. Modo Transporte"
            Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.btnDescModoTransporte.Image = CType(resources.GetObject("btnDescModoTransporte.Image"), System.Drawing.Image)
            Me.btnDescModoTransporte.Location = New System.Drawing.Point(143, 37)
            Me.btnDescModoTransporte.Name = "btnDescModoTransporte"
            Me.btnDescModoTransporte.Size = New System.Drawing.Size(32, 21)
            Me.btnDescModoTransporte.TabIndex = 55
            Me.LblDuracionTransporte.Location = New System.Drawing.Point(291, 18)
            Me.LblDuracionTransporte.Name = "LblDuracionTransporte"
            Me.LblDuracionTransporte.Size = New System.Drawing.Size(80, 13)
            Me.LblDuracionTransporte.TabIndex = 12
            Me.LblDuracionTransporte.Text = "1b. Duración"
            Me.LblDuracionTransporte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.LblOrganizacionTransporte.Location = New System.Drawing.Point(443, 18)
            Me.LblOrganizacionTransporte.Name = "LblOrganizacionTransporte"
            Me.LblOrganizacionTransporte.Size = New System.Drawing.Size(106, 13)
            Me.LblOrganizacionTransporte.TabIndex = 14
            Me.LblOrganizacionTransporte.Text = "1c. Organización "
            Me.LblOrganizacionTransporte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.lblDescModoTransporte.Location = New System.Drawing.Point(12, 41)
            Me.lblDescModoTransporte.Name = "lblDescModoTransporte"
            Me.lblDescModoTransporte.Size = New System.Drawing.Size(134, 13)
            Me.lblDescModoTransporte.TabIndex = 33
            Me.lblDescModoTransporte.Text = "Información adicional "
            Me.lblDescModoTransporte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.TryDataBinding(Me.txtDuracionTransporteIntra, New System.Windows.Forms.Binding("Text", Me, "DuracionTransporte", True))
            Me.txtDuracionTransporteIntra.DisabledBackColor = System.Drawing.Color.White
            Me.txtDuracionTransporteIntra.Location = New System.Drawing.Point(379, 13)
            Me.txtDuracionTransporteIntra.Name = "txtDuracionTransporteIntra"
            Me.txtDuracionTransporteIntra.Size = New System.Drawing.Size(53, 21)
            Me.txtDuracionTransporteIntra.TabIndex = 3
            Me.TryDataBinding(Me.cbxOrganizacionTransporteIntra, New System.Windows.Forms.Binding("Value", Me, "OrganizacionTransporte", True))
            GridEXLayout2.LayoutString = resources.GetString("cbxOrganizacionTransporteIntra_DesignTimeLayout.LayoutString")
            Me.cbxOrganizacionTransporteIntra.DesignTimeLayout = GridEXLayout2
            Me.cbxOrganizacionTransporteIntra.DisabledBackColor = System.Drawing.Color.White
            Me.cbxOrganizacionTransporteIntra.DisplayMember = "DescCodigo"
            Me.cbxOrganizacionTransporteIntra.Location = New System.Drawing.Point(560, 13)
            Me.cbxOrganizacionTransporteIntra.Name = "cbxOrganizacionTransporteIntra"
            Me.cbxOrganizacionTransporteIntra.SelectedIndex = -1
            Me.cbxOrganizacionTransporteIntra.SelectedItem = Nothing
            Me.cbxOrganizacionTransporteIntra.Size = New System.Drawing.Size(184, 21)
            Me.cbxOrganizacionTransporteIntra.TabIndex = 5
            Me.cbxOrganizacionTransporteIntra.ValueMember = "IDCodigo"
            Me.TryDataBinding(Me.txtDescModoTransporte, New System.Windows.Forms.Binding("Text", Me, "InfoExtraMedioTransporte", True))
            Me.txtDescModoTransporte.DisabledBackColor = System.Drawing.Color.White
            Me.txtDescModoTransporte.Location = New System.Drawing.Point(181, 37)
            Me.txtDescModoTransporte.Name = "txtDescModoTransporte"
            Me.txtDescModoTransporte.Size = New System.Drawing.Size(563, 21)
            Me.txtDescModoTransporte.TabIndex = 6
            Me.UiTbDocumentos.Controls.Add(Me.FrmCEEDocumentoCertificado)
            Me.UiTbDocumentos.Key = "tbDocumentos"
            Me.UiTbDocumentos.Location = New System.Drawing.Point(1, 21)
            Me.UiTbDocumentos.Name = "UiTbDocumentos"
            Me.UiTbDocumentos.Size = New System.Drawing.Size(756, 422)
            Me.UiTbDocumentos.TabStop = True
            Me.UiTbDocumentos.Text = "Documentos"
            Me.FrmCEEDocumentoCertificado.Controls.Add(Me.GridDetallesDocumentos)
            Me.FrmCEEDocumentoCertificado.Dock = System.Windows.Forms.DockStyle.Fill
            Me.FrmCEEDocumentoCertificado.Location = New System.Drawing.Point(0, 0)
            Me.FrmCEEDocumentoCertificado.Name = "FrmCEEDocumentoCertificado"
            Me.FrmCEEDocumentoCertificado.Size = New System.Drawing.Size(756, 422)
            Me.FrmCEEDocumentoCertificado.TabIndex = 3
            Me.FrmCEEDocumentoCertificado.TabStop = False
            Me.FrmCEEDocumentoCertificado.Text = "18. Documento Certificado"
            Me.GridDetallesDocumentos.ColumnAutoResize = True
            GridEXLayout3.LayoutString = resources.GetString("GridDetallesDocumentos_DesignTimeLayout.LayoutString")
            Me.GridDetallesDocumentos.DesignTimeLayout = GridEXLayout3
            Me.GridDetallesDocumentos.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GridDetallesDocumentos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
            Me.GridDetallesDocumentos.EntityName = "BdgDAADetalleDocumento"
            Me.GridDetallesDocumentos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.GridDetallesDocumentos.Location = New System.Drawing.Point(3, 17)
            Me.GridDetallesDocumentos.Name = "GridDetallesDocumentos"
            Me.GridDetallesDocumentos.PrimaryDataFields = "IDDaa"
            Me.GridDetallesDocumentos.SecondaryDataFields = "IDDaa"
            Me.GridDetallesDocumentos.Size = New System.Drawing.Size(750, 402)
            Me.GridDetallesDocumentos.TabIndex = 0
            Me.GridDetallesDocumentos.ViewName = Nothing
            Me.UiTbCancelacion.Controls.Add(Me.FrmCEECancelacion)
            Me.UiTbCancelacion.Key = "tbCancelacion"
            Me.UiTbCancelacion.Location = New System.Drawing.Point(1, 21)
            Me.UiTbCancelacion.Name = "UiTbCancelacion"
            Me.UiTbCancelacion.Size = New System.Drawing.Size(756, 422)
            Me.UiTbCancelacion.TabStop = True
            Me.UiTbCancelacion.Text = "Cancelación"
            Me.FrmCEECancelacion.Controls.Add(Me.btnDescMotivoCancelacion)
            Me.FrmCEECancelacion.Controls.Add(Me.lblCodigoCancelacion)
            Me.FrmCEECancelacion.Controls.Add(Me.cmbCodigoCancelacionIntra)
            Me.FrmCEECancelacion.Controls.Add(Me.lblDescMotivoCancelacion)
            Me.FrmCEECancelacion.Controls.Add(Me.txtDescMotivoCancelacion)
            Me.FrmCEECancelacion.Dock = System.Windows.Forms.DockStyle.Top
            Me.FrmCEECancelacion.Location = New System.Drawing.Point(0, 0)
            Me.FrmCEECancelacion.Name = "FrmCEECancelacion"
            Me.FrmCEECancelacion.Size = New System.Drawing.Size(756, 75)
            Me.FrmCEECancelacion.TabIndex = 1
            Me.FrmCEECancelacion.TabStop = False
            Me.btnDescMotivoCancelacion.Image = CType(resources.GetObject("btnDescMotivoCancelacion.Image"), System.Drawing.Image)
            Me.btnDescMotivoCancelacion.Location = New System.Drawing.Point(140, 46)
            Me.btnDescMotivoCancelacion.Name = "btnDescMotivoCancelacion"
            Me.btnDescMotivoCancelacion.Size = New System.Drawing.Size(32, 21)
            Me.btnDescMotivoCancelacion.TabIndex = 36
            Me.lblCodigoCancelacion.Location = New System.Drawing.Point(13, 23)
            Me.lblCodigoCancelacion.Name = "lblCodigoCancelacion"
            Me.lblCodigoCancelacion.Size = New System.Drawing.Size(120, 13)
            Me.lblCodigoCancelacion.TabIndex = 28
            Me.lblCodigoCancelacion.Text = "Código Cancelación"
            Me.lblCodigoCancelacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.TryDataBinding(Me.cmbCodigoCancelacionIntra, New System.Windows.Forms.Binding("Value", Me, "CodigoCancelacion", True))
            GridEXLayout4.LayoutString = resources.GetString("cmbCodigoCancelacionIntra_DesignTimeLayout.LayoutString")
            Me.cmbCodigoCancelacionIntra.DesignTimeLayout = GridEXLayout4
            Me.cmbCodigoCancelacionIntra.DisabledBackColor = System.Drawing.Color.White
            Me.cmbCodigoCancelacionIntra.DisplayMember = "DescCodigo"
            Me.cmbCodigoCancelacionIntra.Location = New System.Drawing.Point(140, 19)
            Me.cmbCodigoCancelacionIntra.Name = "cmbCodigoCancelacionIntra"
            Me.cmbCodigoCancelacionIntra.SelectedIndex = -1
            Me.cmbCodigoCancelacionIntra.SelectedItem = Nothing
            Me.cmbCodigoCancelacionIntra.Size = New System.Drawing.Size(610, 21)
            Me.cmbCodigoCancelacionIntra.TabIndex = 13
            Me.cmbCodigoCancelacionIntra.ValueMember = "IDCodigo"
            Me.lblDescMotivoCancelacion.Location = New System.Drawing.Point(13, 50)
            Me.lblDescMotivoCancelacion.Name = "lblDescMotivoCancelacion"
            Me.lblDescMotivoCancelacion.Size = New System.Drawing.Size(112, 13)
            Me.lblDescMotivoCancelacion.TabIndex = 35
            Me.lblDescMotivoCancelacion.Text = "Desc. Cancelacion"
            Me.lblDescMotivoCancelacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.TryDataBinding(Me.txtDescMotivoCancelacion, New System.Windows.Forms.Binding("Text", Me, "DescMotivoCancelacion", True))
            Me.txtDescMotivoCancelacion.DisabledBackColor = System.Drawing.Color.White
            Me.txtDescMotivoCancelacion.Location = New System.Drawing.Point(172, 46)
            Me.txtDescMotivoCancelacion.Name = "txtDescMotivoCancelacion"
            Me.txtDescMotivoCancelacion.Size = New System.Drawing.Size(578, 21)
            Me.txtDescMotivoCancelacion.TabIndex = 15
            Me.UiTbPerdidasExcesos.Controls.Add(Me.FrmCEEPerdidasExcesos)
            Me.UiTbPerdidasExcesos.Key = "tbPerdidasExcesos"
            Me.UiTbPerdidasExcesos.Location = New System.Drawing.Point(1, 21)
            Me.UiTbPerdidasExcesos.Name = "UiTbPerdidasExcesos"
            Me.UiTbPerdidasExcesos.Size = New System.Drawing.Size(756, 422)
            Me.UiTbPerdidasExcesos.TabStop = True
            Me.UiTbPerdidasExcesos.Text = "Pérdidas/Excesos"
            Me.FrmCEEPerdidasExcesos.Controls.Add(Me.lblFechaAnalisisPerExc)
            Me.FrmCEEPerdidasExcesos.Controls.Add(Me.FechaAnalisisPerExc)
            Me.FrmCEEPerdidasExcesos.Controls.Add(Me.lblNumeroSecuenciaPerExc)
            Me.FrmCEEPerdidasExcesos.Controls.Add(Me.txtNumeroSecuenciaPerExc)
            Me.FrmCEEPerdidasExcesos.Dock = System.Windows.Forms.DockStyle.Top
            Me.FrmCEEPerdidasExcesos.Location = New System.Drawing.Point(0, 0)
            Me.FrmCEEPerdidasExcesos.Name = "FrmCEEPerdidasExcesos"
            Me.FrmCEEPerdidasExcesos.Size = New System.Drawing.Size(756, 73)
            Me.FrmCEEPerdidasExcesos.TabIndex = 1
            Me.FrmCEEPerdidasExcesos.TabStop = False
            Me.lblFechaAnalisisPerExc.Location = New System.Drawing.Point(24, 25)
            Me.lblFechaAnalisisPerExc.Name = "lblFechaAnalisisPerExc"
            Me.lblFechaAnalisisPerExc.Size = New System.Drawing.Size(150, 13)
            Me.lblFechaAnalisisPerExc.TabIndex = 37
            Me.lblFechaAnalisisPerExc.Text = "Fecha Análisis Pérd./Exc."
            Me.TryDataBinding(Me.FechaAnalisisPerExc, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAnalisisPerExc", True))
            Me.FechaAnalisisPerExc.DisabledBackColor = System.Drawing.Color.White
            Me.FechaAnalisisPerExc.Location = New System.Drawing.Point(196, 19)
            Me.FechaAnalisisPerExc.Name = "FechaAnalisisPerExc"
            Me.FechaAnalisisPerExc.Size = New System.Drawing.Size(152, 21)
            Me.FechaAnalisisPerExc.TabIndex = 33
            Me.lblNumeroSecuenciaPerExc.Location = New System.Drawing.Point(24, 48)
            Me.lblNumeroSecuenciaPerExc.Name = "lblNumeroSecuenciaPerExc"
            Me.lblNumeroSecuenciaPerExc.Size = New System.Drawing.Size(128, 13)
            Me.lblNumeroSecuenciaPerExc.TabIndex = 38
            Me.lblNumeroSecuenciaPerExc.Text = "Secuencia Pérd./Exc."
            Me.lblNumeroSecuenciaPerExc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.TryDataBinding(Me.txtNumeroSecuenciaPerExc, New System.Windows.Forms.Binding("Text", Me, "NumeroSecuenciaPerExc", True))
            Me.txtNumeroSecuenciaPerExc.DisabledBackColor = System.Drawing.Color.White
            Me.txtNumeroSecuenciaPerExc.Location = New System.Drawing.Point(196, 44)
            Me.txtNumeroSecuenciaPerExc.Name = "txtNumeroSecuenciaPerExc"
            Me.txtNumeroSecuenciaPerExc.Size = New System.Drawing.Size(152, 21)
            Me.txtNumeroSecuenciaPerExc.TabIndex = 35
            Me.FrmCEECabecera.Controls.Add(Me.LblLenguaDatos)
            Me.FrmCEECabecera.Controls.Add(Me.cbxLenguaDatosIntra)
            Me.FrmCEECabecera.Controls.Add(Me.LblTipoInformacion)
            Me.FrmCEECabecera.Controls.Add(Me.cbxTipoInformacionIntra)
            Me.FrmCEECabecera.Dock = System.Windows.Forms.DockStyle.Top
            Me.FrmCEECabecera.Location = New System.Drawing.Point(0, 0)
            Me.FrmCEECabecera.Name = "FrmCEECabecera"
            Me.FrmCEECabecera.Size = New System.Drawing.Size(758, 44)
            Me.FrmCEECabecera.TabIndex = 13
            Me.FrmCEECabecera.TabStop = False
            Me.LblLenguaDatos.Location = New System.Drawing.Point(320, 20)
            Me.LblLenguaDatos.Name = "LblLenguaDatos"
            Me.LblLenguaDatos.Size = New System.Drawing.Size(130, 13)
            Me.LblLenguaDatos.TabIndex = 2
            Me.LblLenguaDatos.Text = "Lengua Grupos Datos"
            Me.LblLenguaDatos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.TryDataBinding(Me.cbxLenguaDatosIntra, New System.Windows.Forms.Binding("Value", Me, "LenguaGruposDatos", True))
            GridEXLayout5.LayoutString = resources.GetString("cbxLenguaDatosIntra_DesignTimeLayout.LayoutString")
            Me.cbxLenguaDatosIntra.DesignTimeLayout = GridEXLayout5
            Me.cbxLenguaDatosIntra.DisabledBackColor = System.Drawing.Color.White
            Me.cbxLenguaDatosIntra.DisplayMember = "DescCodigo"
            Me.cbxLenguaDatosIntra.Location = New System.Drawing.Point(456, 16)
            Me.cbxLenguaDatosIntra.Name = "cbxLenguaDatosIntra"
            Me.cbxLenguaDatosIntra.SelectedIndex = -1
            Me.cbxLenguaDatosIntra.SelectedItem = Nothing
            Me.cbxLenguaDatosIntra.Size = New System.Drawing.Size(127, 21)
            Me.cbxLenguaDatosIntra.TabIndex = 7
            Me.cbxLenguaDatosIntra.ValueMember = "IDCodigo"
            Me.LblTipoInformacion.Location = New System.Drawing.Point(10, 20)
            Me.LblTipoInformacion.Name = "LblTipoInformacion"
            Me.LblTipoInformacion.Size = New System.Drawing.Size(104, 13)
            Me.LblTipoInformacion.TabIndex = 0
            Me.LblTipoInformacion.Text = "Tipo Información"
            Me.LblTipoInformacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.TryDataBinding(Me.cbxTipoInformacionIntra, New System.Windows.Forms.Binding("Value", Me, "TipoInformacion", True))
            GridEXLayout6.LayoutString = resources.GetString("cbxTipoInformacionIntra_DesignTimeLayout.LayoutString")
            Me.cbxTipoInformacionIntra.DesignTimeLayout = GridEXLayout6
            Me.cbxTipoInformacionIntra.DisabledBackColor = System.Drawing.Color.White
            Me.cbxTipoInformacionIntra.DisplayMember = "DescCodigo"
            Me.cbxTipoInformacionIntra.Location = New System.Drawing.Point(146, 16)
            Me.cbxTipoInformacionIntra.Name = "cbxTipoInformacionIntra"
            Me.cbxTipoInformacionIntra.SelectedIndex = -1
            Me.cbxTipoInformacionIntra.SelectedItem = Nothing
            Me.cbxTipoInformacionIntra.Size = New System.Drawing.Size(127, 21)
            Me.cbxTipoInformacionIntra.TabIndex = 3
            Me.cbxTipoInformacionIntra.ValueMember = "IDCodigo"
            Me.UiTabDaaLineas.Controls.Add(Me.GrdDaaLineas)
            Me.UiTabDaaLineas.Controls.Add(Me.Splitter1)
            Me.UiTabDaaLineas.Controls.Add(Me.Splitter4)
            Me.UiTabDaaLineas.Controls.Add(Me.Panel3)
            Me.UiTabDaaLineas.Key = "tbLineas"
            Me.UiTabDaaLineas.Location = New System.Drawing.Point(1, 21)
            Me.UiTabDaaLineas.Name = "UiTabDaaLineas"
            Me.UiTabDaaLineas.Size = New System.Drawing.Size(758, 461)
            Me.UiTabDaaLineas.TabStop = True
            Me.UiTabDaaLineas.Text = "Líneas"
            GridEXLayout7.LayoutString = resources.GetString("GrdDaaLineas_DesignTimeLayout.LayoutString")
            Me.GrdDaaLineas.DesignTimeLayout = GridEXLayout7
            Me.GrdDaaLineas.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GrdDaaLineas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
            Me.GrdDaaLineas.EntityName = "BdgDAALinea"
            Me.GrdDaaLineas.Font = New System.Drawing.Font("Verdana", 8.25!)
            Me.GrdDaaLineas.KeyField = "IdDaaLinea"
            Me.GrdDaaLineas.Location = New System.Drawing.Point(6, 0)
            Me.GrdDaaLineas.Name = "GrdDaaLineas"
            Me.GrdDaaLineas.PrimaryDataFields = "IdDaa"
            Me.GrdDaaLineas.SecondaryDataFields = "IdDaa"
            Me.GrdDaaLineas.Size = New System.Drawing.Size(493, 461)
            Me.GrdDaaLineas.TabIndex = 1
            Me.GrdDaaLineas.ViewName = "vFrmMntoDaaLinea"
            Me.Splitter1.Location = New System.Drawing.Point(3, 0)
            Me.Splitter1.Name = "Splitter1"
            Me.Splitter1.Size = New System.Drawing.Size(3, 461)
            Me.Splitter1.TabIndex = 14
            Me.Splitter1.TabStop = False
            Me.Splitter4.Location = New System.Drawing.Point(0, 0)
            Me.Splitter4.Name = "Splitter4"
            Me.Splitter4.Size = New System.Drawing.Size(3, 461)
            Me.Splitter4.TabIndex = 13
            Me.Splitter4.TabStop = False
            Me.Panel3.Controls.Add(Me.pnlInterno)
            Me.Panel3.Controls.Add(Me.pnlCEE)
            Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
            Me.Panel3.Location = New System.Drawing.Point(499, 0)
            Me.Panel3.Name = "Panel3"
            Me.Panel3.Size = New System.Drawing.Size(259, 461)
            Me.Panel3.TabIndex = 12
            Me.pnlInterno.Controls.Add(Me.Splitter3)
            Me.pnlInterno.Controls.Add(Me.Frame4)
            Me.pnlInterno.Controls.Add(Me.Frame1)
            Me.pnlInterno.Controls.Add(Me.Splitter2)
            Me.pnlInterno.Controls.Add(Me.Frame2)
            Me.pnlInterno.Dock = System.Windows.Forms.DockStyle.Fill
            Me.pnlInterno.Location = New System.Drawing.Point(0, 0)
            Me.pnlInterno.Name = "pnlInterno"
            Me.pnlInterno.Size = New System.Drawing.Size(259, 461)
            Me.pnlInterno.TabIndex = 12
            Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Top
            Me.Splitter3.Location = New System.Drawing.Point(0, 303)
            Me.Splitter3.Name = "Splitter3"
            Me.Splitter3.Size = New System.Drawing.Size(259, 3)
            Me.Splitter3.TabIndex = 12
            Me.Splitter3.TabStop = False
            Me.Frame4.Controls.Add(Me.GridLineaOperacionInter)
            Me.Frame4.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Frame4.Location = New System.Drawing.Point(0, 303)
            Me.Frame4.Name = "Frame4"
            Me.Frame4.Size = New System.Drawing.Size(259, 158)
            Me.Frame4.TabIndex = 11
            Me.Frame4.TabStop = False
            Me.Frame4.Text = "12.3.1 Operaciones de Vino"
            Me.GridLineaOperacionInter.ColumnAutoResize = True
            GridEXLayout8.LayoutString = resources.GetString("GridLineaOperacionInter_DesignTimeLayout.LayoutString")
            Me.GridLineaOperacionInter.DesignTimeLayout = GridEXLayout8
            Me.GridLineaOperacionInter.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GridLineaOperacionInter.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
            Me.GridLineaOperacionInter.EntityName = "BdgDAALineaOperacion"
            Me.GridLineaOperacionInter.Font = New System.Drawing.Font("Verdana", 8.25!)
            Me.GridLineaOperacionInter.Location = New System.Drawing.Point(3, 17)
            Me.GridLineaOperacionInter.Name = "GridLineaOperacionInter"
            Me.GridLineaOperacionInter.PrimaryDataFields = ""
            Me.GridLineaOperacionInter.RelationMode = Engine.RelationMode.Detail
            Me.GridLineaOperacionInter.SecondaryDataFields = ""
            Me.GridLineaOperacionInter.Size = New System.Drawing.Size(253, 138)
            Me.GridLineaOperacionInter.TabIndex = 26
            Me.GridLineaOperacionInter.ViewName = Nothing
            Me.Frame1.Controls.Add(Me.GridLineaPaqueteInterno)
            Me.Frame1.Dock = System.Windows.Forms.DockStyle.Top
            Me.Frame1.Location = New System.Drawing.Point(0, 153)
            Me.Frame1.Name = "Frame1"
            Me.Frame1.Size = New System.Drawing.Size(259, 150)
            Me.Frame1.TabIndex = 10
            Me.Frame1.TabStop = False
            Me.Frame1.Text = "12.1 Empaquetado Interno"
            Me.GridLineaPaqueteInterno.ColumnAutoResize = True
            GridEXLayout9.LayoutString = resources.GetString("GridLineaPaqueteInterno_DesignTimeLayout.LayoutString")
            Me.GridLineaPaqueteInterno.DesignTimeLayout = GridEXLayout9
            Me.GridLineaPaqueteInterno.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GridLineaPaqueteInterno.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
            Me.GridLineaPaqueteInterno.EntityName = "BdgDAALineaPaquete"
            Me.GridLineaPaqueteInterno.Font = New System.Drawing.Font("Verdana", 8.25!)
            Me.GridLineaPaqueteInterno.Location = New System.Drawing.Point(3, 17)
            Me.GridLineaPaqueteInterno.Name = "GridLineaPaqueteInterno"
            Me.GridLineaPaqueteInterno.PrimaryDataFields = ""
            Me.GridLineaPaqueteInterno.RelationMode = Engine.RelationMode.Detail
            Me.GridLineaPaqueteInterno.SecondaryDataFields = ""
            Me.GridLineaPaqueteInterno.Size = New System.Drawing.Size(253, 130)
            Me.GridLineaPaqueteInterno.TabIndex = 27
            Me.GridLineaPaqueteInterno.ViewName = "vFrmMntoDaaLineaPaqueteInterno"
            Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
            Me.Splitter2.Location = New System.Drawing.Point(0, 150)
            Me.Splitter2.Name = "Splitter2"
            Me.Splitter2.Size = New System.Drawing.Size(259, 3)
            Me.Splitter2.TabIndex = 9
            Me.Splitter2.TabStop = False
            Me.Frame2.Controls.Add(Me.GridLineaPaqueteExterno)
            Me.Frame2.Dock = System.Windows.Forms.DockStyle.Top
            Me.Frame2.Location = New System.Drawing.Point(0, 0)
            Me.Frame2.Name = "Frame2"
            Me.Frame2.Size = New System.Drawing.Size(259, 150)
            Me.Frame2.TabIndex = 7
            Me.Frame2.TabStop = False
            Me.Frame2.Text = "12.1 Empaquetado Externo"
            Me.GridLineaPaqueteExterno.ColumnAutoResize = True
            GridEXLayout10.LayoutString = resources.GetString("GridLineaPaqueteExterno_DesignTimeLayout.LayoutString")
            Me.GridLineaPaqueteExterno.DesignTimeLayout = GridEXLayout10
            Me.GridLineaPaqueteExterno.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GridLineaPaqueteExterno.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
            Me.GridLineaPaqueteExterno.EntityName = "BdgDAALineaPaquete"
            Me.GridLineaPaqueteExterno.Font = New System.Drawing.Font("Verdana", 8.25!)
            Me.GridLineaPaqueteExterno.Location = New System.Drawing.Point(3, 17)
            Me.GridLineaPaqueteExterno.Name = "GridLineaPaqueteExterno"
            Me.GridLineaPaqueteExterno.PrimaryDataFields = ""
            Me.GridLineaPaqueteExterno.RelationMode = Engine.RelationMode.Detail
            Me.GridLineaPaqueteExterno.SecondaryDataFields = ""
            Me.GridLineaPaqueteExterno.Size = New System.Drawing.Size(253, 130)
            Me.GridLineaPaqueteExterno.TabIndex = 26
            Me.GridLineaPaqueteExterno.ViewName = "vFrmMntoDaaLineaPaqueteExterno"
            Me.pnlCEE.Controls.Add(Me.Frame6)
            Me.pnlCEE.Controls.Add(Me.splLineas)
            Me.pnlCEE.Controls.Add(Me.Frame5)
            Me.pnlCEE.Dock = System.Windows.Forms.DockStyle.Fill
            Me.pnlCEE.Location = New System.Drawing.Point(0, 0)
            Me.pnlCEE.Name = "pnlCEE"
            Me.pnlCEE.Size = New System.Drawing.Size(259, 461)
            Me.pnlCEE.TabIndex = 9
            Me.Frame6.Controls.Add(Me.GridLineaOperacionIntra)
            Me.Frame6.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Frame6.Location = New System.Drawing.Point(0, 189)
            Me.Frame6.Name = "Frame6"
            Me.Frame6.Size = New System.Drawing.Size(259, 272)
            Me.Frame6.TabIndex = 10
            Me.Frame6.TabStop = False
            Me.Frame6.Text = "17.2.1 Operaciones de Vino"
            Me.GridLineaOperacionIntra.ColumnAutoResize = True
            GridEXLayout11.LayoutString = resources.GetString("GridLineaOperacionIntra_DesignTimeLayout.LayoutString")
            Me.GridLineaOperacionIntra.DesignTimeLayout = GridEXLayout11
            Me.GridLineaOperacionIntra.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GridLineaOperacionIntra.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
            Me.GridLineaOperacionIntra.EntityName = "BdgDAALineaOperacion"
            Me.GridLineaOperacionIntra.Font = New System.Drawing.Font("Verdana", 8.25!)
            Me.GridLineaOperacionIntra.Location = New System.Drawing.Point(3, 17)
            Me.GridLineaOperacionIntra.Name = "GridLineaOperacionIntra"
            Me.GridLineaOperacionIntra.PrimaryDataFields = ""
            Me.GridLineaOperacionIntra.RelationMode = Engine.RelationMode.Detail
            Me.GridLineaOperacionIntra.SecondaryDataFields = ""
            Me.GridLineaOperacionIntra.Size = New System.Drawing.Size(253, 252)
            Me.GridLineaOperacionIntra.TabIndex = 26
            Me.GridLineaOperacionIntra.ViewName = Nothing
            Me.splLineas.Dock = System.Windows.Forms.DockStyle.Top
            Me.splLineas.Location = New System.Drawing.Point(0, 186)
            Me.splLineas.Name = "splLineas"
            Me.splLineas.Size = New System.Drawing.Size(259, 3)
            Me.splLineas.TabIndex = 9
            Me.splLineas.TabStop = False
            Me.Frame5.Controls.Add(Me.GridLineaPaqueteIntra)
            Me.Frame5.Dock = System.Windows.Forms.DockStyle.Top
            Me.Frame5.Location = New System.Drawing.Point(0, 0)
            Me.Frame5.Name = "Frame5"
            Me.Frame5.Size = New System.Drawing.Size(259, 186)
            Me.Frame5.TabIndex = 7
            Me.Frame5.TabStop = False
            Me.Frame5.Text = "17.1 Paquete"
            Me.GridLineaPaqueteIntra.ColumnAutoResize = True
            GridEXLayout12.LayoutString = resources.GetString("GridLineaPaqueteIntra_DesignTimeLayout.LayoutString")
            Me.GridLineaPaqueteIntra.DesignTimeLayout = GridEXLayout12
            Me.GridLineaPaqueteIntra.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GridLineaPaqueteIntra.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
            Me.GridLineaPaqueteIntra.EntityName = "BdgDAALineaPaquete"
            Me.GridLineaPaqueteIntra.Font = New System.Drawing.Font("Verdana", 8.25!)
            Me.GridLineaPaqueteIntra.Location = New System.Drawing.Point(3, 17)
            Me.GridLineaPaqueteIntra.Name = "GridLineaPaqueteIntra"
            Me.GridLineaPaqueteIntra.PrimaryDataFields = ""
            Me.GridLineaPaqueteIntra.RelationMode = Engine.RelationMode.Detail
            Me.GridLineaPaqueteIntra.SecondaryDataFields = ""
            Me.GridLineaPaqueteIntra.Size = New System.Drawing.Size(253, 166)
            Me.GridLineaPaqueteIntra.TabIndex = 26
            Me.GridLineaPaqueteIntra.ViewName = Nothing
            Me.UITbControlCEE.Controls.Add(Me.SplitContainerEMCSControl)
            Me.UITbControlCEE.Key = "tbControlCEE"
            Me.UITbControlCEE.Location = New System.Drawing.Point(1, 21)
            Me.UITbControlCEE.Name = "UITbControlCEE"
            Me.UITbControlCEE.Size = New System.Drawing.Size(758, 461)
            Me.UITbControlCEE.TabStop = True
            Me.UITbControlCEE.Text = "Control EMCS"
            Me.SplitContainerEMCSControl.Dock = System.Windows.Forms.DockStyle.Fill
            Me.SplitContainerEMCSControl.Location = New System.Drawing.Point(0, 0)
            Me.SplitContainerEMCSControl.Name = "SplitContainerEMCSControl"
            Me.SplitContainerEMCSControl.Orientation = System.Windows.Forms.Orientation.Horizontal
            Me.SplitContainerEMCSControl.Panel1.Controls.Add(Me.FraBandejaSalida)
            Me.SplitContainerEMCSControl.Panel2.Controls.Add(Me.FraBandejaEntrada)
            Me.SplitContainerEMCSControl.Size = New System.Drawing.Size(758, 461)
            Me.SplitContainerEMCSControl.SplitterDistance = 227
            Me.SplitContainerEMCSControl.TabIndex = 2
            Me.FraBandejaSalida.Controls.Add(Me.GrdControlCEE)
            Me.FraBandejaSalida.Dock = System.Windows.Forms.DockStyle.Fill
            Me.FraBandejaSalida.Location = New System.Drawing.Point(0, 0)
            Me.FraBandejaSalida.Name = "FraBandejaSalida"
            Me.FraBandejaSalida.Size = New System.Drawing.Size(758, 227)
            Me.FraBandejaSalida.TabIndex = 2
            Me.FraBandejaSalida.TabStop = False
            Me.FraBandejaSalida.Text = "Bandeja de Salida"
            Me.GrdControlCEE.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            Me.GrdControlCEE.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        End Sub

    End Class

End Namespace
