Imports Cyrinex.Expertis.Business.Negocio.EMCS
Imports Cyrinex.Expertis.Engine.EntityManager
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.ComponentModel

Namespace Expertis.Application.ERP.EMCS
Partial Public Class BdgMntoDAAS
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Windows Form Designer generated code "

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Form. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoDAAS))
        Dim GridDetallesTransporteInterno_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxModoTransporteInterno_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbOrganizadorTransporte_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbCesionInformacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbAutCompDestino_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbAutCompExpedicion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridDocsCertificados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbCodigoCancelacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()

        Me.TryDataBinding(Me.TxtDestinatarioSynolor, New System.Windows.Forms.Binding("Text", Me, "SYNOLORDestinatario", True))
        Me.TxtDestinatarioSynolor.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDestinatarioSynolor.Location = New System.Drawing.Point(596, 17)
        Me.TxtDestinatarioSynolor.Name = "TxtDestinatarioSynolor"
        Me.TxtDestinatarioSynolor.Size = New System.Drawing.Size(151, 21)
        Me.TxtDestinatarioSynolor.TabIndex = 1
        Me.TryDataBinding(Me.txtNombreDestinatario, New System.Windows.Forms.Binding("Text", Me, "Destinatario", True))
        Me.txtNombreDestinatario.DisabledBackColor = System.Drawing.Color.White
        Me.txtNombreDestinatario.Location = New System.Drawing.Point(114, 41)
        Me.txtNombreDestinatario.Name = "txtNombreDestinatario"
        Me.txtNombreDestinatario.Size = New System.Drawing.Size(633, 21)
        Me.txtNombreDestinatario.TabIndex = 3
        Me.Label19.Location = New System.Drawing.Point(6, 45)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(73, 13)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "4c. Nombre"
        Me.TryDataBinding(Me.txtDireccionDestinatarioInterno, New System.Windows.Forms.Binding("Text", Me, "DireccionDestinatario", True))
        Me.txtDireccionDestinatarioInterno.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccionDestinatarioInterno.Location = New System.Drawing.Point(114, 87)
        Me.txtDireccionDestinatarioInterno.Name = "txtDireccionDestinatarioInterno"
        Me.txtDireccionDestinatarioInterno.Size = New System.Drawing.Size(633, 21)
        Me.txtDireccionDestinatarioInterno.TabIndex = 5
        '
        'TabPageTransporte
        '
        Me.TabPageTransporte.Controls.Add(Me.FrmInternoTransporte)
        Me.TabPageTransporte.Controls.Add(Me.fraDetalleTransporte)
        Me.TabPageTransporte.Controls.Add(Me.fraOrganizadorTransporte)
        Me.TabPageTransporte.Controls.Add(Me.fraTransporte)
        Me.TabPageTransporte.Location = New System.Drawing.Point(1, 21)
        Me.TabPageTransporte.Name = "TabPageTransporte"
        Me.TabPageTransporte.Size = New System.Drawing.Size(756, 439)
        Me.TabPageTransporte.TabStop = True
        Me.TabPageTransporte.Text = "Transporte"
        '
        'FrmInternoTransporte
        '
        Me.FrmInternoTransporte.Controls.Add(Me.Panel2)
        Me.FrmInternoTransporte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmInternoTransporte.Location = New System.Drawing.Point(0, 167)
        Me.FrmInternoTransporte.Name = "FrmInternoTransporte"
        Me.FrmInternoTransporte.Size = New System.Drawing.Size(756, 272)
        Me.FrmInternoTransporte.TabIndex = 15
        Me.FrmInternoTransporte.TabStop = False
        Me.FrmInternoTransporte.Text = "9. Detalles del Transporte"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GridDetallesTransporteInterno)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 17)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(750, 252)
        Me.Panel2.TabIndex = 24
        '
        'GridDetallesTransporteInterno
        '
        Me.GridDetallesTransporteInterno.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPaisTransporteInterno", "Pais", "IDPais", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("CodigoISO", "ISOPaisTransporteInterno")}))})
        Me.GridDetallesTransporteInterno.ColumnAutoResize = True
        GridDetallesTransporteInterno_DesignTimeLayout.LayoutString = resources.GetString("GridDetallesTransporteInterno_DesignTimeLayout.LayoutString")
        Me.GridDetallesTransporteInterno.DesignTimeLayout = GridDetallesTransporteInterno_DesignTimeLayout
        Me.GridDetallesTransporteInterno.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDetallesTransporteInterno.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridDetallesTransporteInterno.EntityName = "BdgDAADetalleTransporte"
        Me.GridDetallesTransporteInterno.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridDetallesTransporteInterno.Location = New System.Drawing.Point(0, 0)
        Me.GridDetallesTransporteInterno.Name = "GridDetallesTransporteInterno"
        Me.GridDetallesTransporteInterno.PrimaryDataFields = "IDDaa"
        Me.GridDetallesTransporteInterno.SecondaryDataFields = "IDDaa"
        Me.GridDetallesTransporteInterno.Size = New System.Drawing.Size(750, 252)
        Me.GridDetallesTransporteInterno.TabIndex = 25
        Me.GridDetallesTransporteInterno.ViewName = Nothing
        '
        'fraDetalleTransporte
        '
        Me.fraDetalleTransporte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraDetalleTransporte.Location = New System.Drawing.Point(0, 167)
        Me.fraDetalleTransporte.Name = "fraDetalleTransporte"
        Me.fraDetalleTransporte.Size = New System.Drawing.Size(756, 272)
        Me.fraDetalleTransporte.TabIndex = 10
        Me.fraDetalleTransporte.TabStop = False
        Me.fraDetalleTransporte.Text = "9. Detalle del Transporte"
        '
        'fraOrganizadorTransporte
        '
        Me.fraOrganizadorTransporte.Controls.Add(Me.txtISOPaisTransportista)
        Me.fraOrganizadorTransporte.Controls.Add(Me.txtDireccionTransportistaInterno)
        Me.fraOrganizadorTransporte.Controls.Add(Me.Label38)
        Me.fraOrganizadorTransporte.Controls.Add(Me.Label39)
        Me.fraOrganizadorTransporte.Controls.Add(Me.txtTransportistaInterno)
        Me.fraOrganizadorTransporte.Controls.Add(Me.txtPoblacionTransportistaInterno)
        Me.fraOrganizadorTransporte.Controls.Add(Me.txtNIFTransportistaInterno)
        Me.fraOrganizadorTransporte.Controls.Add(Me.Label40)
        Me.fraOrganizadorTransporte.Controls.Add(Me.lblPaisTransportista)
        Me.fraOrganizadorTransporte.Controls.Add(Me.AdvIDPaisTransportista)
        Me.fraOrganizadorTransporte.Controls.Add(Me.lblCodigoPostalInterno)
        Me.fraOrganizadorTransporte.Controls.Add(Me.Label32)
        Me.fraOrganizadorTransporte.Controls.Add(Me.txtCodigoPostalTransportistaInterno)
        Me.fraOrganizadorTransporte.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraOrganizadorTransporte.Location = New System.Drawing.Point(0, 72)
        Me.fraOrganizadorTransporte.Name = "fraOrganizadorTransporte"
        Me.fraOrganizadorTransporte.Size = New System.Drawing.Size(756, 95)
        Me.fraOrganizadorTransporte.TabIndex = 9
        Me.fraOrganizadorTransporte.TabStop = False
        Me.fraOrganizadorTransporte.Text = "8. Operador Organizador del transporte"
        '
        'txtISOPaisTransportista
        '
        Me.TryDataBinding(Me.txtISOPaisTransportista, New System.Windows.Forms.Binding("Text", Me, "ISOPaisTransportista", True))
        Me.txtISOPaisTransportista.DisabledBackColor = System.Drawing.Color.White
        Me.txtISOPaisTransportista.Location = New System.Drawing.Point(182, 20)
        Me.txtISOPaisTransportista.Name = "txtISOPaisTransportista"
        Me.txtISOPaisTransportista.Size = New System.Drawing.Size(46, 21)
        Me.txtISOPaisTransportista.TabIndex = 48
        '
        'txtDireccionTransportistaInterno
        '
        Me.TryDataBinding(Me.txtDireccionTransportistaInterno, New System.Windows.Forms.Binding("Text", Me, "DireccionTransportista", True))
        Me.txtDireccionTransportistaInterno.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccionTransportistaInterno.Location = New System.Drawing.Point(87, 45)
        Me.txtDireccionTransportistaInterno.Name = "txtDireccionTransportistaInterno"
        Me.txtDireccionTransportistaInterno.Size = New System.Drawing.Size(657, 21)
        Me.txtDireccionTransportistaInterno.TabIndex = 5
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(6, 49)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(82, 13)
        Me.Label38.TabIndex = 4
        Me.Label38.Text = "8d. Dirección"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(419, 24)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(73, 13)
        Me.Label39.TabIndex = 2
        Me.Label39.Text = "8c. Nombre"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTransportistaInterno
        '
        Me.TryDataBinding(Me.txtTransportistaInterno, New System.Windows.Forms.Binding("Text", Me, "Transportista", True))
        Me.txtTransportistaInterno.DisabledBackColor = System.Drawing.Color.White
        Me.txtTransportistaInterno.Location = New System.Drawing.Point(495, 20)
        Me.txtTransportistaInterno.Name = "txtTransportistaInterno"
        Me.txtTransportistaInterno.Size = New System.Drawing.Size(249, 21)
        Me.txtTransportistaInterno.TabIndex = 3
        '
        'txtPoblacionTransportistaInterno
        '
        Me.TryDataBinding(Me.txtPoblacionTransportistaInterno, New System.Windows.Forms.Binding("Text", Me, "PoblacionTransportista", True))
        Me.txtPoblacionTransportistaInterno.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacionTransportistaInterno.Location = New System.Drawing.Point(322, 69)
        Me.txtPoblacionTransportistaInterno.Name = "txtPoblacionTransportistaInterno"
        Me.txtPoblacionTransportistaInterno.Size = New System.Drawing.Size(422, 21)
        Me.txtPoblacionTransportistaInterno.TabIndex = 9
        '
        'txtNIFTransportistaInterno
        '
        Me.TryDataBinding(Me.txtNIFTransportistaInterno, New System.Windows.Forms.Binding("Text", Me, "NIFTransportista", True))
        Me.txtNIFTransportistaInterno.DisabledBackColor = System.Drawing.Color.White
        Me.txtNIFTransportistaInterno.Location = New System.Drawing.Point(322, 20)
        Me.txtNIFTransportistaInterno.Name = "txtNIFTransportistaInterno"
        Me.txtNIFTransportistaInterno.Size = New System.Drawing.Size(94, 21)
        Me.txtNIFTransportistaInterno.TabIndex = 1
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(234, 24)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(48, 13)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "8b. NIF"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPaisTransportista
        '
        Me.lblPaisTransportista.Location = New System.Drawing.Point(6, 24)
        Me.lblPaisTransportista.Name = "lblPaisTransportista"
        Me.lblPaisTransportista.Size = New System.Drawing.Size(52, 13)
        Me.lblPaisTransportista.TabIndex = 36
        Me.lblPaisTransportista.Text = "8a. País"
        '
        'AdvIDPaisTransportista
        '
        Me.AdvIDPaisTransportista.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("CodigoISO", Me.txtISOPaisTransportista)})
        Me.TryDataBinding(Me.AdvIDPaisTransportista, New System.Windows.Forms.Binding("Text", Me, "IDPaisTransportista", True))
        Me.AdvIDPaisTransportista.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDPaisTransportista.EntityName = "Pais"
        Me.AdvIDPaisTransportista.Location = New System.Drawing.Point(87, 19)
        Me.AdvIDPaisTransportista.Name = "AdvIDPaisTransportista"
        Me.AdvIDPaisTransportista.PrimaryDataFields = "IDPaisTransportista"
        Me.AdvIDPaisTransportista.SecondaryDataFields = "IDPais"
        Me.AdvIDPaisTransportista.Size = New System.Drawing.Size(89, 23)
        Me.AdvIDPaisTransportista.TabIndex = 37
        Me.AdvIDPaisTransportista.ViewName = "tbMaestroPais"
        '
        'lblCodigoPostalInterno
        '
        Me.lblCodigoPostalInterno.Location = New System.Drawing.Point(5, 73)
        Me.lblCodigoPostalInterno.Name = "lblCodigoPostalInterno"
        Me.lblCodigoPostalInterno.Size = New System.Drawing.Size(41, 13)
        Me.lblCodigoPostalInterno.TabIndex = 6
        Me.lblCodigoPostalInterno.Text = "8f. CP"
        Me.lblCodigoPostalInterno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(233, 73)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 13)
        Me.Label32.TabIndex = 8
        Me.Label32.Text = "8e. Población"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigoPostalTransportistaInterno
        '
        Me.TryDataBinding(Me.txtCodigoPostalTransportistaInterno, New System.Windows.Forms.Binding("Text", Me, "CodigoPostalTransportista", True))
        Me.txtCodigoPostalTransportistaInterno.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodigoPostalTransportistaInterno.Location = New System.Drawing.Point(87, 69)
        Me.txtCodigoPostalTransportistaInterno.Name = "txtCodigoPostalTransportistaInterno"
        Me.txtCodigoPostalTransportistaInterno.Size = New System.Drawing.Size(141, 21)
        Me.txtCodigoPostalTransportistaInterno.TabIndex = 7
        '
        'fraTransporte
        '
        Me.fraTransporte.Controls.Add(Me.btnDescModoTransporteInterno)
        Me.fraTransporte.Controls.Add(Me.lblDescModoTransporteInterno)
        Me.fraTransporte.Controls.Add(Me.txtDescModoTransporteInterno)
        Me.fraTransporte.Controls.Add(Me.cbxModoTransporteInterno)
        Me.fraTransporte.Controls.Add(Me.Label23)
        Me.fraTransporte.Controls.Add(Me.lblOrganizacionTransporteInterno)
        Me.fraTransporte.Controls.Add(Me.CmbOrganizadorTransporte)
        Me.fraTransporte.Controls.Add(Me.lblDuracionTransporteInterno)
        Me.fraTransporte.Controls.Add(Me.txtDuracionTransporteInterno)
        Me.fraTransporte.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraTransporte.Location = New System.Drawing.Point(0, 0)
        Me.fraTransporte.Name = "fraTransporte"
        Me.fraTransporte.Size = New System.Drawing.Size(756, 72)
        Me.fraTransporte.TabIndex = 8
        Me.fraTransporte.TabStop = False
        Me.fraTransporte.Text = "7. Transporte"
        '
        'btnDescModoTransporteInterno
        '
        Me.btnDescModoTransporteInterno.Image = CType(resources.GetObject("btnDescModoTransporteInterno.Image"), System.Drawing.Image)
        Me.btnDescModoTransporteInterno.Location = New System.Drawing.Point(143, 43)
        Me.btnDescModoTransporteInterno.Name = "btnDescModoTransporteInterno"
        Me.btnDescModoTransporteInterno.Size = New System.Drawing.Size(32, 21)
        Me.btnDescModoTransporteInterno.TabIndex = 62
        '
        'lblDescModoTransporteInterno
        '
        Me.lblDescModoTransporteInterno.Location = New System.Drawing.Point(8, 47)
        Me.lblDescModoTransporteInterno.Name = "lblDescModoTransporteInterno"
        Me.lblDescModoTransporteInterno.Size = New System.Drawing.Size(134, 13)
        Me.lblDescModoTransporteInterno.TabIndex = 61
        Me.lblDescModoTransporteInterno.Text = "Información adicional "
        Me.lblDescModoTransporteInterno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescModoTransporteInterno
        '
        Me.TryDataBinding(Me.txtDescModoTransporteInterno, New System.Windows.Forms.Binding("Text", Me, "InfoExtraMedioTransporte", True))
        Me.txtDescModoTransporteInterno.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescModoTransporteInterno.Location = New System.Drawing.Point(181, 43)
        Me.txtDescModoTransporteInterno.Name = "txtDescModoTransporteInterno"
        Me.txtDescModoTransporteInterno.Size = New System.Drawing.Size(563, 21)
        Me.txtDescModoTransporteInterno.TabIndex = 60
        '
        'cbxModoTransporteInterno
        '
        Me.TryDataBinding(Me.cbxModoTransporteInterno, New System.Windows.Forms.Binding("Value", Me, "IDModoTransporte", True))
        cbxModoTransporteInterno_DesignTimeLayout.LayoutString = resources.GetString("cbxModoTransporteInterno_DesignTimeLayout.LayoutString")
        Me.cbxModoTransporteInterno.DesignTimeLayout = cbxModoTransporteInterno_DesignTimeLayout
        Me.cbxModoTransporteInterno.DisabledBackColor = System.Drawing.Color.White
        Me.cbxModoTransporteInterno.DisplayMember = "DescModoTransporte"
        Me.cbxModoTransporteInterno.EntityName = "ModoTrasporte"
        Me.cbxModoTransporteInterno.Location = New System.Drawing.Point(138, 16)
        Me.cbxModoTransporteInterno.Name = "cbxModoTransporteInterno"
        Me.cbxModoTransporteInterno.SelectedIndex = -1
        Me.cbxModoTransporteInterno.SelectedItem = Nothing
        Me.cbxModoTransporteInterno.Size = New System.Drawing.Size(164, 21)
        Me.cbxModoTransporteInterno.TabIndex = 59
        Me.cbxModoTransporteInterno.ValueMember = "IDModoTransporte"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(124, 13)
        Me.Label23.TabIndex = 58
        Me.Label23.Text = "7a. Modo Transporte"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrganizacionTransporteInterno
        '
        Me.lblOrganizacionTransporteInterno.Location = New System.Drawing.Point(445, 20)
        Me.lblOrganizacionTransporteInterno.Name = "lblOrganizacionTransporteInterno"
        Me.lblOrganizacionTransporteInterno.Size = New System.Drawing.Size(102, 13)
        Me.lblOrganizacionTransporteInterno.TabIndex = 52
        Me.lblOrganizacionTransporteInterno.Text = "7c. Organización"
        Me.lblOrganizacionTransporteInterno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbOrganizadorTransporte
        '
        Me.TryDataBinding(Me.CmbOrganizadorTransporte, New System.Windows.Forms.Binding("Value", Me, "OrganizacionTransporte", True))
        CmbOrganizadorTransporte_DesignTimeLayout.LayoutString = resources.GetString("CmbOrganizadorTransporte_DesignTimeLayout.LayoutString")
        Me.CmbOrganizadorTransporte.DesignTimeLayout = CmbOrganizadorTransporte_DesignTimeLayout
        Me.CmbOrganizadorTransporte.DisabledBackColor = System.Drawing.Color.White
        Me.CmbOrganizadorTransporte.DisplayMember = "DescCodigo"
        Me.CmbOrganizadorTransporte.Location = New System.Drawing.Point(553, 16)
        Me.CmbOrganizadorTransporte.Name = "CmbOrganizadorTransporte"
        Me.CmbOrganizadorTransporte.SelectedIndex = -1
        Me.CmbOrganizadorTransporte.SelectedItem = Nothing
        Me.CmbOrganizadorTransporte.Size = New System.Drawing.Size(191, 21)
        Me.CmbOrganizadorTransporte.TabIndex = 48
        Me.CmbOrganizadorTransporte.ValueMember = "IDCodigo"
        '
        'lblDuracionTransporteInterno
        '
        Me.lblDuracionTransporteInterno.Location = New System.Drawing.Point(311, 20)
        Me.lblDuracionTransporteInterno.Name = "lblDuracionTransporteInterno"
        Me.lblDuracionTransporteInterno.Size = New System.Drawing.Size(80, 13)
        Me.lblDuracionTransporteInterno.TabIndex = 51
        Me.lblDuracionTransporteInterno.Text = "7b. Duración"
        Me.lblDuracionTransporteInterno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDuracionTransporteInterno
        '
        Me.TryDataBinding(Me.txtDuracionTransporteInterno, New System.Windows.Forms.Binding("Text", Me, "DuracionTransporte", True))
        Me.txtDuracionTransporteInterno.DisabledBackColor = System.Drawing.Color.White
        Me.txtDuracionTransporteInterno.Location = New System.Drawing.Point(397, 16)
        Me.txtDuracionTransporteInterno.Name = "txtDuracionTransporteInterno"
        Me.txtDuracionTransporteInterno.Size = New System.Drawing.Size(42, 21)
        Me.txtDuracionTransporteInterno.TabIndex = 53
        '
        'TabPageDocumentos
        '
        Me.TabPageDocumentos.Controls.Add(Me.fraAutoridadAgroalimentaria)
        Me.TabPageDocumentos.Controls.Add(Me.fraDocumentoCertificado)
        Me.TabPageDocumentos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDocumentos.Name = "TabPageDocumentos"
        Me.TabPageDocumentos.Size = New System.Drawing.Size(756, 439)
        Me.TabPageDocumentos.TabStop = True
        Me.TabPageDocumentos.Text = "Documentos"
        '
        'fraAutoridadAgroalimentaria
        '
        Me.fraAutoridadAgroalimentaria.Controls.Add(Me.cmbCesionInformacion)
        Me.fraAutoridadAgroalimentaria.Controls.Add(Me.LblCesionInformacion)
        Me.fraAutoridadAgroalimentaria.Controls.Add(Me.CmbAutCompDestino)
        Me.fraAutoridadAgroalimentaria.Controls.Add(Me.LblAutCompDestino)
        Me.fraAutoridadAgroalimentaria.Controls.Add(Me.LblAutCompExpedicion)
        Me.fraAutoridadAgroalimentaria.Controls.Add(Me.CmbAutCompExpedicion)
        Me.fraAutoridadAgroalimentaria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraAutoridadAgroalimentaria.Location = New System.Drawing.Point(0, 222)
        Me.fraAutoridadAgroalimentaria.Name = "fraAutoridadAgroalimentaria"
        Me.fraAutoridadAgroalimentaria.Size = New System.Drawing.Size(756, 217)
        Me.fraAutoridadAgroalimentaria.TabIndex = 12
        Me.fraAutoridadAgroalimentaria.TabStop = False
        Me.fraAutoridadAgroalimentaria.Text = "11. Autoridad Agroalimentaria"
        '
        'cmbCesionInformacion
        '
        Me.TryDataBinding(Me.cmbCesionInformacion, New System.Windows.Forms.Binding("Value", Me, "CesionInformacion", True))
        cmbCesionInformacion_DesignTimeLayout.LayoutString = resources.GetString("cmbCesionInformacion_DesignTimeLayout.LayoutString")
        Me.cmbCesionInformacion.DesignTimeLayout = cmbCesionInformacion_DesignTimeLayout
        Me.cmbCesionInformacion.DisabledBackColor = System.Drawing.Color.White
        Me.cmbCesionInformacion.DisplayMember = "DescCodigo"
        Me.cmbCesionInformacion.Location = New System.Drawing.Point(694, 26)
        Me.cmbCesionInformacion.Name = "cmbCesionInformacion"
        Me.cmbCesionInformacion.SelectedIndex = -1
        Me.cmbCesionInformacion.SelectedItem = Nothing
        Me.cmbCesionInformacion.Size = New System.Drawing.Size(59, 21)
        Me.cmbCesionInformacion.TabIndex = 74
        Me.cmbCesionInformacion.ValueMember = "IDCodigo"
        '
        'LblCesionInformacion
        '
        Me.LblCesionInformacion.Location = New System.Drawing.Point(541, 30)
        Me.LblCesionInformacion.Name = "LblCesionInformacion"
        Me.LblCesionInformacion.Size = New System.Drawing.Size(147, 13)
        Me.LblCesionInformacion.TabIndex = 73
        Me.LblCesionInformacion.Text = "11c. Cesión Información"
        Me.LblCesionInformacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbAutCompDestino
        '
        Me.TryDataBinding(Me.CmbAutCompDestino, New System.Windows.Forms.Binding("Value", Me, "CodigoAutoridadDestino", True))
        CmbAutCompDestino_DesignTimeLayout.LayoutString = resources.GetString("CmbAutCompDestino_DesignTimeLayout.LayoutString")
        Me.CmbAutCompDestino.DesignTimeLayout = CmbAutCompDestino_DesignTimeLayout
        Me.CmbAutCompDestino.DisabledBackColor = System.Drawing.Color.White
        Me.CmbAutCompDestino.DisplayMember = "DescCodigo"
        Me.CmbAutCompDestino.Location = New System.Drawing.Point(377, 26)
        Me.CmbAutCompDestino.Name = "CmbAutCompDestino"
        Me.CmbAutCompDestino.SelectedIndex = -1
        Me.CmbAutCompDestino.SelectedItem = Nothing
        Me.CmbAutCompDestino.Size = New System.Drawing.Size(152, 21)
        Me.CmbAutCompDestino.TabIndex = 71
        Me.CmbAutCompDestino.ValueMember = "IDCodigo"
        '
        'LblAutCompDestino
        '
        Me.LblAutCompDestino.Location = New System.Drawing.Point(255, 30)
        Me.LblAutCompDestino.Name = "LblAutCompDestino"
        Me.LblAutCompDestino.Size = New System.Drawing.Size(116, 13)
        Me.LblAutCompDestino.TabIndex = 70
        Me.LblAutCompDestino.Text = "11b. Lugar Entrega"
        '
        'LblAutCompExpedicion
        '
        Me.LblAutCompExpedicion.Location = New System.Drawing.Point(6, 30)
        Me.LblAutCompExpedicion.Name = "LblAutCompExpedicion"
        Me.LblAutCompExpedicion.Size = New System.Drawing.Size(97, 13)
        Me.LblAutCompExpedicion.TabIndex = 68
        Me.LblAutCompExpedicion.Text = "11a. Expedición"
        '
        'CmbAutCompExpedicion
        '
        Me.TryDataBinding(Me.CmbAutCompExpedicion, New System.Windows.Forms.Binding("Value", Me, "CodigoAutoridadExpedicion", True))
        CmbAutCompExpedicion_DesignTimeLayout.LayoutString = resources.GetString("CmbAutCompExpedicion_DesignTimeLayout.LayoutString")
        Me.CmbAutCompExpedicion.DesignTimeLayout = CmbAutCompExpedicion_DesignTimeLayout
        Me.CmbAutCompExpedicion.DisabledBackColor = System.Drawing.Color.White
        Me.CmbAutCompExpedicion.DisplayMember = "DescCodigo"
        Me.CmbAutCompExpedicion.Location = New System.Drawing.Point(109, 26)
        Me.CmbAutCompExpedicion.Name = "CmbAutCompExpedicion"
        Me.CmbAutCompExpedicion.SelectedIndex = -1
        Me.CmbAutCompExpedicion.SelectedItem = Nothing
        Me.CmbAutCompExpedicion.Size = New System.Drawing.Size(128, 21)
        Me.CmbAutCompExpedicion.TabIndex = 69
        Me.CmbAutCompExpedicion.ValueMember = "IDCodigo"
        '
        'fraDocumentoCertificado
        '
        Me.fraDocumentoCertificado.Controls.Add(Me.GridDocsCertificados)
        Me.fraDocumentoCertificado.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDocumentoCertificado.Location = New System.Drawing.Point(0, 0)
        Me.fraDocumentoCertificado.Name = "fraDocumentoCertificado"
        Me.fraDocumentoCertificado.Size = New System.Drawing.Size(756, 222)
        Me.fraDocumentoCertificado.TabIndex = 11
        Me.fraDocumentoCertificado.TabStop = False
        Me.fraDocumentoCertificado.Text = "10. Documento Certificado"
        '
        'GridDocsCertificados
        '
        GridDocsCertificados_DesignTimeLayout.LayoutString = resources.GetString("GridDocsCertificados_DesignTimeLayout.LayoutString")
        Me.GridDocsCertificados.DesignTimeLayout = GridDocsCertificados_DesignTimeLayout
        Me.GridDocsCertificados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDocsCertificados.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridDocsCertificados.EntityName = "BdgDAADetalleDocumento"
        Me.GridDocsCertificados.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridDocsCertificados.Location = New System.Drawing.Point(3, 17)
        Me.GridDocsCertificados.Name = "GridDocsCertificados"
        Me.GridDocsCertificados.PrimaryDataFields = "IDDaa"
        Me.GridDocsCertificados.SecondaryDataFields = "IDDaa"
        Me.GridDocsCertificados.Size = New System.Drawing.Size(750, 202)
        Me.GridDocsCertificados.TabIndex = 1
        Me.GridDocsCertificados.ViewName = Nothing
        '
        'TabPageCancelacion
        '
        Me.TabPageCancelacion.Controls.Add(Me.frmInternoCancelacion)
        Me.TabPageCancelacion.Location = New System.Drawing.Point(1, 21)
        Me.TabPageCancelacion.Name = "TabPageCancelacion"
        Me.TabPageCancelacion.Size = New System.Drawing.Size(756, 439)
        Me.TabPageCancelacion.TabStop = True
        Me.TabPageCancelacion.Text = "Cancelación"
        '
        'frmInternoCancelacion
        '
        Me.frmInternoCancelacion.Controls.Add(Me.Button2)
        Me.frmInternoCancelacion.Controls.Add(Me.cmbCodigoCancelacion)
        Me.frmInternoCancelacion.Controls.Add(Me.Label24)
        Me.frmInternoCancelacion.Controls.Add(Me.TextBox25)
        Me.frmInternoCancelacion.Controls.Add(Me.Label27)
        Me.frmInternoCancelacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmInternoCancelacion.Location = New System.Drawing.Point(0, 0)
        Me.frmInternoCancelacion.Name = "frmInternoCancelacion"
        Me.frmInternoCancelacion.Size = New System.Drawing.Size(756, 74)
        Me.frmInternoCancelacion.TabIndex = 11
        Me.frmInternoCancelacion.TabStop = False
        Me.frmInternoCancelacion.Text = "Datos Cabecera"
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(135, 44)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(32, 21)
        Me.Button2.TabIndex = 58
        '
        'cmbCodigoCancelacion
        '
        Me.TryDataBinding(Me.cmbCodigoCancelacion, New System.Windows.Forms.Binding("Value", Me, "CodigoCancelacion", True))
        cmbCodigoCancelacion_DesignTimeLayout.LayoutString = resources.GetString("cmbCodigoCancelacion_DesignTimeLayout.LayoutString")
        Me.cmbCodigoCancelacion.DesignTimeLayout = cmbCodigoCancelacion_DesignTimeLayout
        Me.cmbCodigoCancelacion.DisabledBackColor = System.Drawing.Color.White
        Me.cmbCodigoCancelacion.DisplayMember = "DescCodigo"
        Me.cmbCodigoCancelacion.Location = New System.Drawing.Point(135, 20)
        Me.cmbCodigoCancelacion.Name = "cmbCodigoCancelacion"
        Me.cmbCodigoCancelacion.SelectedIndex = -1
        Me.cmbCodigoCancelacion.SelectedItem = Nothing
        Me.cmbCodigoCancelacion.Size = New System.Drawing.Size(615, 21)
        Me.cmbCodigoCancelacion.TabIndex = 11
        Me.cmbCodigoCancelacion.ValueMember = "IDCodigo"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(9, 48)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(112, 13)
        Me.Label24.TabIndex = 35
        Me.Label24.Text = "Desc. Cancelacion"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox25
        '
        Me.TryDataBinding(Me.TextBox25, New System.Windows.Forms.Binding("Text", Me, "DescMotivoCancelacion", True))
        Me.TextBox25.DisabledBackColor = System.Drawing.Color.White
        Me.TextBox25.Location = New System.Drawing.Point(173, 44)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(577, 21)
        Me.TextBox25.TabIndex = 12
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(9, 24)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 13)
        Me.Label27.TabIndex = 28
        Me.Label27.Text = "Código Cancelación"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UiTab1
        '
        Me.UiTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiTab1.Location = New System.Drawing.Point(0, 0)
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Size = New System.Drawing.Size(758, 461)
        Me.UiTab1.TabIndex = 15
        '
        'UiTbCEE
        '
        Me.UiTbCEE.Controls.Add(Me.TabCEE)
        Me.UiTbCEE.Controls.Add(Me.FrmCEECabecera)
        Me.UiTbCEE.Key = "tbCEE"
        Me.UiTbCEE.Location = New System.Drawing.Point(1, 21)
        Me.UiTbCEE.Name = "UiTbCEE"
        Me.UiTbCEE.Size = New System.Drawing.Size(758, 461)
        Me.UiTbCEE.TabStop = True
        Me.UiTbCEE.Text = "CEE"
        '
        'TabCEE
        '
        Me.TabCEE.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabCEE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabCEE.Location = New System.Drawing.Point(0, 44)
        Me.TabCEE.Name = "TabCEE"
        Me.TabCEE.Size = New System.Drawing.Size(758, 417)
        Me.TabCEE.TabIndex = 0
        Me.TabCEE.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTbDatosExpedicion, Me.UiTbDatosDestino, Me.UiTbGarantia, Me.UiTbTransporte, Me.UiTbDocumentos, Me.UiTbCancelacion, Me.UiTbPerdidasExcesos})
        Me.TabCEE.UseThemes = True
        '
        'UiTbDatosExpedicion
        '
        Me.UiTbDatosExpedicion.Controls.Add(Me.Frame3)
        Me.UiTbDatosExpedicion.Controls.Add(Me.FrmCEEPresentacionDiferida)
        Me.UiTbDatosExpedicion.Controls.Add(Me.FrmCEEAduanaImportacion)
        Me.UiTbDatosExpedicion.Controls.Add(Me.FrmCEEDua)
        Me.UiTbDatosExpedicion.Controls.Add(Me.FrmCEEDatosExpedicion)
        Me.UiTbDatosExpedicion.Controls.Add(Me.FrmCEEOficinaExpedicion)
        Me.UiTbDatosExpedicion.Controls.Add(Me.FrmCEELugarExpedicion)
        Me.UiTbDatosExpedicion.Controls.Add(Me.FrmCEEExpedidor)
        Me.UiTbDatosExpedicion.Key = "tbDatosExpedicion"
        Me.UiTbDatosExpedicion.Location = New System.Drawing.Point(1, 21)
        Me.UiTbDatosExpedicion.Name = "UiTbDatosExpedicion"
        Me.UiTbDatosExpedicion.Size = New System.Drawing.Size(756, 395)
        Me.UiTbDatosExpedicion.TabStop = True
        Me.UiTbDatosExpedicion.Text = "Datos Expedición"
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.ChkAutCesionInfAgri)
        Me.Frame3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame3.Location = New System.Drawing.Point(0, 420)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(756, 48)
        Me.Frame3.TabIndex = 7
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "9. Indicador de autorización para ceder los datos a agricultura"
        '
        'ChkAutCesionInfAgri
        '
        Me.TryDataBinding(Me.ChkAutCesionInfAgri, New System.Windows.Forms.Binding("BindableValue", Me, "AutCesionInfAgri", True))
        Me.ChkAutCesionInfAgri.Location = New System.Drawing.Point(7, 19)
        Me.ChkAutCesionInfAgri.Name = "ChkAutCesionInfAgri"
        Me.ChkAutCesionInfAgri.Size = New System.Drawing.Size(427, 23)
        Me.ChkAutCesionInfAgri.TabIndex = 11
        Me.ChkAutCesionInfAgri.Text = "9g. Indicador de autorización para ceder los datos a agricultura"
        '
        'FrmCEEPresentacionDiferida
        '
        Me.FrmCEEPresentacionDiferida.Controls.Add(Me.chkIndicadorPresentacionDiferida)
        Me.FrmCEEPresentacionDiferida.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCEEPresentacionDiferida.Location = New System.Drawing.Point(0, 372)
        Me.FrmCEEPresentacionDiferida.Name = "FrmCEEPresentacionDiferida"
        Me.FrmCEEPresentacionDiferida.Size = New System.Drawing.Size(756, 48)
        Me.FrmCEEPresentacionDiferida.TabIndex = 6
        Me.FrmCEEPresentacionDiferida.TabStop = False
        Me.FrmCEEPresentacionDiferida.Text = "1. Indicador de la Declaración Diferida"
        '
        'chkIndicadorPresentacionDiferida
        '
        Me.TryDataBinding(Me.chkIndicadorPresentacionDiferida, New System.Windows.Forms.Binding("BindableValue", Me, "IndicadorPresentacionDiferida", True))
        Me.chkIndicadorPresentacionDiferida.Location = New System.Drawing.Point(7, 19)
        Me.chkIndicadorPresentacionDiferida.Name = "chkIndicadorPresentacionDiferida"
        Me.chkIndicadorPresentacionDiferida.Size = New System.Drawing.Size(282, 23)
        Me.chkIndicadorPresentacionDiferida.TabIndex = 10
        Me.chkIndicadorPresentacionDiferida.Text = "1h. Indicador de la Declaración Diferida"
        '
        'FrmCEEAduanaImportacion
        '
        Me.FrmCEEAduanaImportacion.Controls.Add(Me.cmbCodigoAduanaDespachoIntra)
        Me.FrmCEEAduanaImportacion.Controls.Add(Me.lblAduanaDespacho)
        Me.FrmCEEAduanaImportacion.Dock = System.Windows.Forms.DockStyle.Top
    End Sub


#End Region
End Class
End Namespace
