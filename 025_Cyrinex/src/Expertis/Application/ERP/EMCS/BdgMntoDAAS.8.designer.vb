Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.DataBinder


Namespace Expertis.Application.ERP.EMCS


Partial Public Class BdgMntoDAAS
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim cmbTipoDocumento_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoDAAS))
        Dim cmbCodigoAduanaDespachoInterno_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbTipoOrigen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbRegimenFiscal_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbTipoOrganismo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbCodigoAduana_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbTipoDestino_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.TxtNDUAInt5.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNDUAInt5.Location = New System.Drawing.Point(92, 43)
        Me.TxtNDUAInt5.Name = "TxtNDUAInt5"
        Me.TxtNDUAInt5.Size = New System.Drawing.Size(98, 21)
        Me.TxtNDUAInt5.TabIndex = 53
        Me.LblNDUAInt5.Location = New System.Drawing.Point(3, 47)
        Me.LblNDUAInt5.Name = "LblNDUAInt5"
        Me.LblNDUAInt5.Size = New System.Drawing.Size(93, 13)
        Me.LblNDUAInt5.TabIndex = 62
        Me.LblNDUAInt5.Text = "3a. Nº DUA (5)"
        Me.LblNDUAInt5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TryDataBinding(Me.TxtNDUAInt4, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion04", True))
        Me.TxtNDUAInt4.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNDUAInt4.Location = New System.Drawing.Point(657, 20)
        Me.TxtNDUAInt4.Name = "TxtNDUAInt4"
        Me.TxtNDUAInt4.Size = New System.Drawing.Size(98, 21)
        Me.TxtNDUAInt4.TabIndex = 52
        Me.LblNDUAInt4.Location = New System.Drawing.Point(569, 24)
        Me.LblNDUAInt4.Name = "LblNDUAInt4"
        Me.LblNDUAInt4.Size = New System.Drawing.Size(93, 13)
        Me.LblNDUAInt4.TabIndex = 61
        Me.LblNDUAInt4.Text = "3a. Nº DUA (4)"
        Me.LblNDUAInt4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TryDataBinding(Me.TxtNDUAInt3, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion03", True))
        Me.TxtNDUAInt3.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNDUAInt3.Location = New System.Drawing.Point(470, 20)
        Me.TxtNDUAInt3.Name = "TxtNDUAInt3"
        Me.TxtNDUAInt3.Size = New System.Drawing.Size(98, 21)
        Me.TxtNDUAInt3.TabIndex = 51
        Me.LblNDUAInt3.Location = New System.Drawing.Point(380, 24)
        Me.LblNDUAInt3.Name = "LblNDUAInt3"
        Me.LblNDUAInt3.Size = New System.Drawing.Size(93, 13)
        Me.LblNDUAInt3.TabIndex = 60
        Me.LblNDUAInt3.Text = "3a. Nº DUA (3)"
        Me.LblNDUAInt3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TryDataBinding(Me.TxtNDUAInt2, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion02", True))
        Me.TxtNDUAInt2.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNDUAInt2.Location = New System.Drawing.Point(280, 20)
        Me.TxtNDUAInt2.Name = "TxtNDUAInt2"
        Me.TxtNDUAInt2.Size = New System.Drawing.Size(98, 21)
        Me.TxtNDUAInt2.TabIndex = 50
        Me.LblNDUAInt2.Location = New System.Drawing.Point(191, 24)
        Me.LblNDUAInt2.Name = "LblNDUAInt2"
        Me.LblNDUAInt2.Size = New System.Drawing.Size(93, 13)
        Me.LblNDUAInt2.TabIndex = 59
        Me.LblNDUAInt2.Text = "3a. Nº DUA (2)"
        Me.LblNDUAInt2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TryDataBinding(Me.TxtNDUAInt1, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion01", True))
        Me.TxtNDUAInt1.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNDUAInt1.Location = New System.Drawing.Point(92, 20)
        Me.TxtNDUAInt1.Name = "TxtNDUAInt1"
        Me.TxtNDUAInt1.Size = New System.Drawing.Size(98, 21)
        Me.TxtNDUAInt1.TabIndex = 10
        Me.LblNDUAInt1.Location = New System.Drawing.Point(3, 24)
        Me.LblNDUAInt1.Name = "LblNDUAInt1"
        Me.LblNDUAInt1.Size = New System.Drawing.Size(93, 13)
        Me.LblNDUAInt1.TabIndex = 45
        Me.LblNDUAInt1.Text = "3a. Nº DUA (1)"
        Me.LblNDUAInt1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.fraDatosExpedicionInterno.Controls.Add(Me.txtRefLocalRc)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.cmbTipoDocumento)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.cmbCodigoAduanaDespachoInterno)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.txtGarantia)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.lblAutoridadFiscal)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.Label22)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.FechaDespachoInterno)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.clbFechaDocInterno)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.Label3)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.txtNumDocumentoInterno)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.Label5)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.FwiHoraInterno)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.Label15)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.Label21)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.lblTipoOrigenInterno)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.cmbTipoOrigen)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.LblRegimenFiscal)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.CmbRegimenFiscal)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.txtRefLocal)
        Me.fraDatosExpedicionInterno.Controls.Add(Me.lblRefLocal)
        Me.fraDatosExpedicionInterno.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosExpedicionInterno.Location = New System.Drawing.Point(0, 45)
        Me.fraDatosExpedicionInterno.Name = "fraDatosExpedicionInterno"
        Me.fraDatosExpedicionInterno.Size = New System.Drawing.Size(756, 104)
        Me.fraDatosExpedicionInterno.TabIndex = 7
        Me.fraDatosExpedicionInterno.TabStop = False
        Me.fraDatosExpedicionInterno.Text = "2. Datos de la Expedición"
        Me.TryDataBinding(Me.txtRefLocalRc, New System.Windows.Forms.Binding("Text", Me, "SuNDaa", True))
        Me.txtRefLocalRc.DisabledBackColor = System.Drawing.Color.White
        Me.txtRefLocalRc.Enabled = False
        Me.txtRefLocalRc.Location = New System.Drawing.Point(384, 20)
        Me.txtRefLocalRc.Name = "txtRefLocalRc"
        Me.txtRefLocalRc.ReadOnly = True
        Me.txtRefLocalRc.Size = New System.Drawing.Size(118, 21)
        Me.txtRefLocalRc.TabIndex = 61
        Me.TryDataBinding(Me.cmbTipoDocumento, New System.Windows.Forms.Binding("Value", Me, "IDTipoDocumento", True))
        cmbTipoDocumento_DesignTimeLayout.LayoutString = resources.GetString("cmbTipoDocumento_DesignTimeLayout.LayoutString")
        Me.cmbTipoDocumento.DesignTimeLayout = cmbTipoDocumento_DesignTimeLayout
        Me.cmbTipoDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.cmbTipoDocumento.DisplayMember = "DescCodigo"
        Me.cmbTipoDocumento.Location = New System.Drawing.Point(111, 47)
        Me.cmbTipoDocumento.Name = "cmbTipoDocumento"
        Me.cmbTipoDocumento.SelectedIndex = -1
        Me.cmbTipoDocumento.SelectedItem = Nothing
        Me.cmbTipoDocumento.Size = New System.Drawing.Size(45, 21)
        Me.cmbTipoDocumento.TabIndex = 60
        Me.cmbTipoDocumento.ValueMember = "IDCodigo"
        Me.TryDataBinding(Me.cmbCodigoAduanaDespachoInterno, New System.Windows.Forms.Binding("Text", Me, "CodigoAduanaDespacho", True))
        cmbCodigoAduanaDespachoInterno_DesignTimeLayout.LayoutString = resources.GetString("cmbCodigoAduanaDespachoInterno_DesignTimeLayout.LayoutString")
        Me.cmbCodigoAduanaDespachoInterno.DesignTimeLayout = cmbCodigoAduanaDespachoInterno_DesignTimeLayout
        Me.cmbCodigoAduanaDespachoInterno.DisabledBackColor = System.Drawing.Color.White
        Me.cmbCodigoAduanaDespachoInterno.DisplayMember = "IDCodigo"
        Me.cmbCodigoAduanaDespachoInterno.Location = New System.Drawing.Point(384, 74)
        Me.cmbCodigoAduanaDespachoInterno.Name = "cmbCodigoAduanaDespachoInterno"
        Me.cmbCodigoAduanaDespachoInterno.SelectedIndex = -1
        Me.cmbCodigoAduanaDespachoInterno.SelectedItem = Nothing
        Me.cmbCodigoAduanaDespachoInterno.Size = New System.Drawing.Size(118, 21)
        Me.cmbCodigoAduanaDespachoInterno.TabIndex = 59
        Me.cmbCodigoAduanaDespachoInterno.ValueMember = "IDCodigo"
        Me.TryDataBinding(Me.txtGarantia, New System.Windows.Forms.Binding("Text", Me, "Garantia", True))
        Me.txtGarantia.DisabledBackColor = System.Drawing.Color.White
        Me.txtGarantia.Location = New System.Drawing.Point(631, 74)
        Me.txtGarantia.Multiline = True
        Me.txtGarantia.Name = "txtGarantia"
        Me.txtGarantia.Size = New System.Drawing.Size(118, 21)
        Me.txtGarantia.TabIndex = 6
        Me.lblAutoridadFiscal.Location = New System.Drawing.Point(238, 78)
        Me.lblAutoridadFiscal.Name = "lblAutoridadFiscal"
        Me.lblAutoridadFiscal.Size = New System.Drawing.Size(115, 13)
        Me.lblAutoridadFiscal.TabIndex = 56
        Me.lblAutoridadFiscal.Text = "2i. Autoridad Fiscal"
        Me.lblAutoridadFiscal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label22.Location = New System.Drawing.Point(509, 78)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 13)
        Me.Label22.TabIndex = 58
        Me.Label22.Text = "2j. Garantía"
        Me.TryDataBinding(Me.FechaDespachoInterno, New System.Windows.Forms.Binding("Text", Me, "FechaDespacho", True))
        Me.FechaDespachoInterno.DisabledBackColor = System.Drawing.Color.White
        Me.FechaDespachoInterno.Location = New System.Drawing.Point(631, 47)
        Me.FechaDespachoInterno.Name = "FechaDespachoInterno"
        Me.FechaDespachoInterno.Size = New System.Drawing.Size(118, 21)
        Me.FechaDespachoInterno.TabIndex = 50
        Me.TryDataBinding(Me.clbFechaDocInterno, New System.Windows.Forms.Binding("Text", Me, "FechaDocumento", True))
        Me.clbFechaDocInterno.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDocInterno.Location = New System.Drawing.Point(384, 47)
        Me.clbFechaDocInterno.Name = "clbFechaDocInterno"
        Me.clbFechaDocInterno.Size = New System.Drawing.Size(118, 21)
        Me.clbFechaDocInterno.TabIndex = 49
        Me.Label3.Location = New System.Drawing.Point(509, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 13)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "2f. F. Expedición"
        Me.TryDataBinding(Me.txtNumDocumentoInterno, New System.Windows.Forms.Binding("Text", Me, "NumeroDocumento", True))
        Me.txtNumDocumentoInterno.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumDocumentoInterno.Location = New System.Drawing.Point(159, 47)
        Me.txtNumDocumentoInterno.Name = "txtNumDocumentoInterno"
        Me.txtNumDocumentoInterno.ReadOnly = True
        Me.txtNumDocumentoInterno.Size = New System.Drawing.Size(70, 21)
        Me.txtNumDocumentoInterno.TabIndex = 48
        Me.Label5.Location = New System.Drawing.Point(6, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 13)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "2d. Nº Factura"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FwiHoraInterno.CustomFormat = "HH:mm"
        Me.TryDataBinding(Me.FwiHoraInterno, New System.Windows.Forms.Binding("Text", Me, "HoraDespacho", True))
        Me.FwiHoraInterno.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Custom
        Me.FwiHoraInterno.DisabledBackColor = System.Drawing.Color.White
        Me.FwiHoraInterno.Location = New System.Drawing.Point(111, 74)
        Me.FwiHoraInterno.Name = "FwiHoraInterno"
        Me.FwiHoraInterno.ShowDropDown = False
        Me.FwiHoraInterno.Size = New System.Drawing.Size(118, 21)
        Me.FwiHoraInterno.TabIndex = 51
        Me.Label15.Location = New System.Drawing.Point(6, 78)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(106, 13)
        Me.Label15.TabIndex = 53
        Me.Label15.Text = "2g. H. Expedición"
        Me.Label21.Location = New System.Drawing.Point(238, 51)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 13)
        Me.Label21.TabIndex = 52
        Me.Label21.Text = "2e. F. Factura"
        Me.lblTipoOrigenInterno.Location = New System.Drawing.Point(6, 24)
        Me.lblTipoOrigenInterno.Name = "lblTipoOrigenInterno"
        Me.lblTipoOrigenInterno.Size = New System.Drawing.Size(95, 13)
        Me.lblTipoOrigenInterno.TabIndex = 41
        Me.lblTipoOrigenInterno.Text = "2a. Tipo Origen"
        Me.TryDataBinding(Me.cmbTipoOrigen, New System.Windows.Forms.Binding("Value", Me, "TipoExpedidorDocumento", True))
        cmbTipoOrigen_DesignTimeLayout.LayoutString = resources.GetString("cmbTipoOrigen_DesignTimeLayout.LayoutString")
        Me.cmbTipoOrigen.DesignTimeLayout = cmbTipoOrigen_DesignTimeLayout
        Me.cmbTipoOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.cmbTipoOrigen.DisplayMember = "DescCodigo"
        Me.cmbTipoOrigen.Location = New System.Drawing.Point(111, 20)
        Me.cmbTipoOrigen.Name = "cmbTipoOrigen"
        Me.cmbTipoOrigen.SelectedIndex = -1
        Me.cmbTipoOrigen.SelectedItem = Nothing
        Me.cmbTipoOrigen.Size = New System.Drawing.Size(118, 21)
        Me.cmbTipoOrigen.TabIndex = 2
        Me.cmbTipoOrigen.ValueMember = "IDCodigo"
        Me.LblRegimenFiscal.Location = New System.Drawing.Point(509, 24)
        Me.LblRegimenFiscal.Name = "LblRegimenFiscal"
        Me.LblRegimenFiscal.Size = New System.Drawing.Size(113, 13)
        Me.LblRegimenFiscal.TabIndex = 47
        Me.LblRegimenFiscal.Text = "2c. Régimen Fiscal"
        Me.TryDataBinding(Me.CmbRegimenFiscal, New System.Windows.Forms.Binding("Value", Me, "RegimenFiscal", True))
        CmbRegimenFiscal_DesignTimeLayout.LayoutString = resources.GetString("CmbRegimenFiscal_DesignTimeLayout.LayoutString")
        Me.CmbRegimenFiscal.DesignTimeLayout = CmbRegimenFiscal_DesignTimeLayout
        Me.CmbRegimenFiscal.DisabledBackColor = System.Drawing.Color.White
        Me.CmbRegimenFiscal.DisplayMember = "DescCodigo"
        Me.CmbRegimenFiscal.Location = New System.Drawing.Point(631, 20)
        Me.CmbRegimenFiscal.Name = "CmbRegimenFiscal"
        Me.CmbRegimenFiscal.SelectedIndex = -1
        Me.CmbRegimenFiscal.SelectedItem = Nothing
        Me.CmbRegimenFiscal.Size = New System.Drawing.Size(118, 21)
        Me.CmbRegimenFiscal.TabIndex = 3
        Me.CmbRegimenFiscal.ValueMember = "IDCodigo"
        Me.TryDataBinding(Me.txtRefLocal, New System.Windows.Forms.Binding("Text", Me, "NDaa", True))
        Me.txtRefLocal.DisabledBackColor = System.Drawing.Color.White
        Me.txtRefLocal.Enabled = False
        Me.txtRefLocal.Location = New System.Drawing.Point(384, 20)
        Me.txtRefLocal.Name = "txtRefLocal"
        Me.txtRefLocal.ReadOnly = True
        Me.txtRefLocal.Size = New System.Drawing.Size(118, 21)
        Me.txtRefLocal.TabIndex = 1
        Me.lblRefLocal.Location = New System.Drawing.Point(238, 24)
        Me.lblRefLocal.Name = "lblRefLocal"
        Me.lblRefLocal.Size = New System.Drawing.Size(141, 13)
        Me.lblRefLocal.TabIndex = 20
        Me.lblRefLocal.Text = "2b. Nº Referencia Local"
        Me.lblRefLocal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.fraOperadorExpedidorInterno.Controls.Add(Me.txtCIFExpedidor)
        Me.fraOperadorExpedidorInterno.Controls.Add(Me.Label45)
        Me.fraOperadorExpedidorInterno.Controls.Add(Me.AdvSYNOLORExpedidorInterno)
        Me.fraOperadorExpedidorInterno.Controls.Add(Me.txtExpedidorInterno)
        Me.fraOperadorExpedidorInterno.Controls.Add(Me.Label43)
        Me.fraOperadorExpedidorInterno.Controls.Add(Me.Label44)
        Me.fraOperadorExpedidorInterno.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraOperadorExpedidorInterno.Location = New System.Drawing.Point(0, 0)
        Me.fraOperadorExpedidorInterno.Name = "fraOperadorExpedidorInterno"
        Me.fraOperadorExpedidorInterno.Size = New System.Drawing.Size(756, 45)
        Me.fraOperadorExpedidorInterno.TabIndex = 6
        Me.fraOperadorExpedidorInterno.TabStop = False
        Me.fraOperadorExpedidorInterno.Text = "1. Operador Expedidor"
        Me.TryDataBinding(Me.txtCIFExpedidor, New System.Windows.Forms.Binding("Text", Me, "CIFExpedidor", True))
        Me.txtCIFExpedidor.DisabledBackColor = System.Drawing.Color.White
        Me.txtCIFExpedidor.Location = New System.Drawing.Point(111, 20)
        Me.txtCIFExpedidor.Name = "txtCIFExpedidor"
        Me.txtCIFExpedidor.Size = New System.Drawing.Size(118, 21)
        Me.txtCIFExpedidor.TabIndex = 47
        Me.Label45.Location = New System.Drawing.Point(6, 24)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(48, 13)
        Me.Label45.TabIndex = 48
        Me.Label45.Text = "1a. NIF"
        Me.TryDataBinding(Me.AdvSYNOLORExpedidorInterno, New System.Windows.Forms.Binding("Text", Me, "SYNOLORExpedidor", True))
        Me.AdvSYNOLORExpedidorInterno.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSYNOLORExpedidorInterno.DisplayField = "IDCodigo"
        Me.AdvSYNOLORExpedidorInterno.EntityName = "EMCSCodigos"
        Me.AdvSYNOLORExpedidorInterno.Location = New System.Drawing.Point(631, 19)
        Me.AdvSYNOLORExpedidorInterno.Name = "AdvSYNOLORExpedidorInterno"
        Me.AdvSYNOLORExpedidorInterno.PrimaryDataFields = "IDCodigo"
        Me.AdvSYNOLORExpedidorInterno.SecondaryDataFields = "IDCodigo"
        Me.AdvSYNOLORExpedidorInterno.Size = New System.Drawing.Size(118, 23)
        Me.AdvSYNOLORExpedidorInterno.TabIndex = 46
        Me.TryDataBinding(Me.txtExpedidorInterno, New System.Windows.Forms.Binding("Text", Me, "Expedidor", True))
        Me.txtExpedidorInterno.DisabledBackColor = System.Drawing.Color.White
        Me.txtExpedidorInterno.Location = New System.Drawing.Point(318, 20)
        Me.txtExpedidorInterno.Name = "txtExpedidorInterno"
        Me.txtExpedidorInterno.Size = New System.Drawing.Size(245, 21)
        Me.txtExpedidorInterno.TabIndex = 37
        Me.Label43.Location = New System.Drawing.Point(238, 24)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(74, 13)
        Me.Label43.TabIndex = 42
        Me.Label43.Text = "1b. Nombre"
        Me.Label44.Location = New System.Drawing.Point(569, 24)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(52, 13)
        Me.Label44.TabIndex = 41
        Me.Label44.Text = "1c. SYNOLOR"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TabPageDatosDestino.Controls.Add(Me.fraDatosOrgani)
        Me.TabPageDatosDestino.Controls.Add(Me.fraDatosExporatcion)
        Me.TabPageDatosDestino.Controls.Add(Me.fraOperadorDestinatario)
        Me.TabPageDatosDestino.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDatosDestino.Name = "TabPageDatosDestino"
        Me.TabPageDatosDestino.Size = New System.Drawing.Size(756, 439)
        Me.TabPageDatosDestino.TabStop = True
        Me.TabPageDatosDestino.Text = "Datos Destino"
        Me.fraDatosOrgani.Controls.Add(Me.txtISOPaisOrganismoExento)
        Me.fraDatosOrgani.Controls.Add(Me.LblTipoOrganismo)
        Me.fraDatosOrgani.Controls.Add(Me.CmbTipoOrganismo)
        Me.fraDatosOrgani.Controls.Add(Me.Label29)
        Me.fraDatosOrgani.Controls.Add(Me.AdvIDPaisOrganismoExento)
        Me.fraDatosOrgani.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosOrgani.Location = New System.Drawing.Point(0, 201)
        Me.fraDatosOrgani.Name = "fraDatosOrgani"
        Me.fraDatosOrgani.Size = New System.Drawing.Size(756, 48)
        Me.fraDatosOrgani.TabIndex = 10
        Me.fraDatosOrgani.TabStop = False
        Me.fraDatosOrgani.Text = "6. Datos organización exenta"
        Me.TryDataBinding(Me.txtISOPaisOrganismoExento, New System.Windows.Forms.Binding("Text", Me, "ISOPaisOrganismoExento", True))
        Me.txtISOPaisOrganismoExento.DisabledBackColor = System.Drawing.Color.White
        Me.txtISOPaisOrganismoExento.Location = New System.Drawing.Point(473, 20)
        Me.txtISOPaisOrganismoExento.Name = "txtISOPaisOrganismoExento"
        Me.txtISOPaisOrganismoExento.Size = New System.Drawing.Size(46, 21)
        Me.txtISOPaisOrganismoExento.TabIndex = 48
        Me.LblTipoOrganismo.Location = New System.Drawing.Point(6, 24)
        Me.LblTipoOrganismo.Name = "LblTipoOrganismo"
        Me.LblTipoOrganismo.Size = New System.Drawing.Size(69, 13)
        Me.LblTipoOrganismo.TabIndex = 20
        Me.LblTipoOrganismo.Text = "6a. Código"
        Me.TryDataBinding(Me.CmbTipoOrganismo, New System.Windows.Forms.Binding("Value", Me, "TipoOrganismoExento", True))
        CmbTipoOrganismo_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoOrganismo_DesignTimeLayout.LayoutString")
        Me.CmbTipoOrganismo.DesignTimeLayout = CmbTipoOrganismo_DesignTimeLayout
        Me.CmbTipoOrganismo.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoOrganismo.DisplayMember = "DescCodigo"
        Me.CmbTipoOrganismo.Location = New System.Drawing.Point(114, 20)
        Me.CmbTipoOrganismo.Name = "CmbTipoOrganismo"
        Me.CmbTipoOrganismo.SelectedIndex = -1
        Me.CmbTipoOrganismo.SelectedItem = Nothing
        Me.CmbTipoOrganismo.Size = New System.Drawing.Size(136, 21)
        Me.CmbTipoOrganismo.TabIndex = 19
        Me.CmbTipoOrganismo.ValueMember = "IDCodigo"
        Me.Label29.Location = New System.Drawing.Point(256, 24)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(52, 13)
        Me.Label29.TabIndex = 34
        Me.Label29.Text = "6b. País"
        Me.AdvIDPaisOrganismoExento.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("CodigoISO", Me.txtISOPaisOrganismoExento)})
        Me.TryDataBinding(Me.AdvIDPaisOrganismoExento, New System.Windows.Forms.Binding("Text", Me, "IDPaisOrganismoExento", True))
        Me.AdvIDPaisOrganismoExento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDPaisOrganismoExento.EntityName = "Pais"
        Me.AdvIDPaisOrganismoExento.Location = New System.Drawing.Point(363, 18)
        Me.AdvIDPaisOrganismoExento.Name = "AdvIDPaisOrganismoExento"
        Me.AdvIDPaisOrganismoExento.PrimaryDataFields = "IDPaisOrganismoExento"
        Me.AdvIDPaisOrganismoExento.SecondaryDataFields = "IDPais"
        Me.AdvIDPaisOrganismoExento.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDPaisOrganismoExento.TabIndex = 35
        Me.AdvIDPaisOrganismoExento.ViewName = "tbMaestroPais"
        Me.fraDatosExporatcion.Controls.Add(Me.txtISOPaisDestinatario)
        Me.fraDatosExporatcion.Controls.Add(Me.Label4)
        Me.fraDatosExporatcion.Controls.Add(Me.AdvIDPaisDestinatario)
        Me.fraDatosExporatcion.Controls.Add(Me.lblAduanaExportacion)
        Me.fraDatosExporatcion.Controls.Add(Me.cmbCodigoAduana)
        Me.fraDatosExporatcion.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosExporatcion.Location = New System.Drawing.Point(0, 144)
        Me.fraDatosExporatcion.Name = "fraDatosExporatcion"
        Me.fraDatosExporatcion.Size = New System.Drawing.Size(756, 57)
        Me.fraDatosExporatcion.TabIndex = 9
        Me.fraDatosExporatcion.TabStop = False
        Me.fraDatosExporatcion.Text = "5. Datos para la Exportación"
        Me.TryDataBinding(Me.txtISOPaisDestinatario, New System.Windows.Forms.Binding("Text", Me, "ISOPaisDestinatario", True))
        Me.txtISOPaisDestinatario.DisabledBackColor = System.Drawing.Color.White
        Me.txtISOPaisDestinatario.Location = New System.Drawing.Point(473, 20)
        Me.txtISOPaisDestinatario.Name = "txtISOPaisDestinatario"
        Me.txtISOPaisDestinatario.Size = New System.Drawing.Size(46, 21)
        Me.txtISOPaisDestinatario.TabIndex = 47
        Me.Label4.Location = New System.Drawing.Point(256, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "5b. País Destino"
        Me.AdvIDPaisDestinatario.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("CodigoISO", Me.txtISOPaisDestinatario)})
        Me.TryDataBinding(Me.AdvIDPaisDestinatario, New System.Windows.Forms.Binding("Text", Me, "IDPaisDestinatario", True))
        Me.AdvIDPaisDestinatario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDPaisDestinatario.EntityName = "Pais"
        Me.AdvIDPaisDestinatario.Location = New System.Drawing.Point(363, 19)
        Me.AdvIDPaisDestinatario.Name = "AdvIDPaisDestinatario"
        Me.AdvIDPaisDestinatario.PrimaryDataFields = "IDPaisDestinatario"
        Me.AdvIDPaisDestinatario.SecondaryDataFields = "IDPais"
        Me.AdvIDPaisDestinatario.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDPaisDestinatario.TabIndex = 45
        Me.AdvIDPaisDestinatario.ViewName = "tbMaestroPais"
        Me.lblAduanaExportacion.Location = New System.Drawing.Point(6, 24)
        Me.lblAduanaExportacion.Name = "lblAduanaExportacion"
        Me.lblAduanaExportacion.Size = New System.Drawing.Size(76, 13)
        Me.lblAduanaExportacion.TabIndex = 10
        Me.lblAduanaExportacion.Text = "5a. Aduana "
        Me.lblAduanaExportacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TryDataBinding(Me.cmbCodigoAduana, New System.Windows.Forms.Binding("Value", Me, "CodigoAduanaExportacion", True))
        cmbCodigoAduana_DesignTimeLayout.LayoutString = resources.GetString("cmbCodigoAduana_DesignTimeLayout.LayoutString")
        Me.cmbCodigoAduana.DesignTimeLayout = cmbCodigoAduana_DesignTimeLayout
        Me.cmbCodigoAduana.DisabledBackColor = System.Drawing.Color.White
        Me.cmbCodigoAduana.DisplayMember = "IDCodigo"
        Me.cmbCodigoAduana.Location = New System.Drawing.Point(114, 20)
        Me.cmbCodigoAduana.Name = "cmbCodigoAduana"
        Me.cmbCodigoAduana.SelectedIndex = -1
        Me.cmbCodigoAduana.SelectedItem = Nothing
        Me.cmbCodigoAduana.Size = New System.Drawing.Size(136, 21)
        Me.cmbCodigoAduana.TabIndex = 43
        Me.cmbCodigoAduana.ValueMember = "IDCodigo"
        Me.fraOperadorDestinatario.Controls.Add(Me.Label16)
        Me.fraOperadorDestinatario.Controls.Add(Me.txtPoblacionDestinatarioInterno)
        Me.fraOperadorDestinatario.Controls.Add(Me.Label1)
        Me.fraOperadorDestinatario.Controls.Add(Me.Label17)
        Me.fraOperadorDestinatario.Controls.Add(Me.txtCodPostalDestinatario)
        Me.fraOperadorDestinatario.Controls.Add(Me.Label18)
        Me.fraOperadorDestinatario.Controls.Add(Me.lblTipoDestino)
        Me.fraOperadorDestinatario.Controls.Add(Me.cmbTipoDestino)
        Me.fraOperadorDestinatario.Controls.Add(Me.LblDestinatarioNIF)
        Me.fraOperadorDestinatario.Controls.Add(Me.TxtDestinatarioNIF)
        Me.fraOperadorDestinatario.Controls.Add(Me.Label20)
        Me.fraOperadorDestinatario.Controls.Add(Me.TxtDestinatarioSynolor)
        Me.fraOperadorDestinatario.Controls.Add(Me.txtNombreDestinatario)
        Me.fraOperadorDestinatario.Controls.Add(Me.Label19)
        Me.fraOperadorDestinatario.Controls.Add(Me.txtDireccionDestinatarioInterno)
        Me.fraOperadorDestinatario.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraOperadorDestinatario.Location = New System.Drawing.Point(0, 0)
        Me.fraOperadorDestinatario.Name = "fraOperadorDestinatario"
        Me.fraOperadorDestinatario.Size = New System.Drawing.Size(756, 144)
        Me.fraOperadorDestinatario.TabIndex = 8
        Me.fraOperadorDestinatario.TabStop = False
        Me.fraOperadorDestinatario.Text = "4. Operador Destinatario"
        Me.Label16.Location = New System.Drawing.Point(218, 118)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(61, 13)
        Me.Label16.TabIndex = 48
        Me.Label16.Text = "Población"
        Me.TryDataBinding(Me.txtPoblacionDestinatarioInterno, New System.Windows.Forms.Binding("Text", Me, "PoblacionDestinatario", True))
        Me.txtPoblacionDestinatarioInterno.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacionDestinatarioInterno.Location = New System.Drawing.Point(288, 114)
        Me.txtPoblacionDestinatarioInterno.Name = "txtPoblacionDestinatarioInterno"
        Me.txtPoblacionDestinatarioInterno.Size = New System.Drawing.Size(459, 21)
        Me.txtPoblacionDestinatarioInterno.TabIndex = 9
        Me.Label1.Location = New System.Drawing.Point(22, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "Dirección"
        Me.Label17.Location = New System.Drawing.Point(22, 118)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(85, 13)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "Código Postal"
        Me.TryDataBinding(Me.txtCodPostalDestinatario, New System.Windows.Forms.Binding("Text", Me, "CodPostalDestinatario", True))
        Me.txtCodPostalDestinatario.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodPostalDestinatario.Location = New System.Drawing.Point(114, 114)
        Me.txtCodPostalDestinatario.Name = "txtCodPostalDestinatario"
        Me.txtCodPostalDestinatario.Size = New System.Drawing.Size(98, 21)
        Me.txtCodPostalDestinatario.TabIndex = 7
        Me.Label18.Location = New System.Drawing.Point(6, 67)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(109, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "4e. Lugar Entrega"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTipoDestino.Location = New System.Drawing.Point(6, 21)
        Me.lblTipoDestino.Name = "lblTipoDestino"
        Me.lblTipoDestino.Size = New System.Drawing.Size(100, 13)
        Me.lblTipoDestino.TabIndex = 16
        Me.lblTipoDestino.Text = "4a. Tipo Destino"
        Me.TryDataBinding(Me.cmbTipoDestino, New System.Windows.Forms.Binding("Value", Me, "TipoDestinoInterno", True))
        cmbTipoDestino_DesignTimeLayout.LayoutString = resources.GetString("cmbTipoDestino_DesignTimeLayout.LayoutString")
        Me.cmbTipoDestino.DesignTimeLayout = cmbTipoDestino_DesignTimeLayout
        Me.cmbTipoDestino.DisabledBackColor = System.Drawing.Color.White
        Me.cmbTipoDestino.DisplayMember = "DescCodigo"
        Me.cmbTipoDestino.Location = New System.Drawing.Point(114, 17)
        Me.cmbTipoDestino.Name = "cmbTipoDestino"
        Me.cmbTipoDestino.SelectedIndex = -1
        Me.cmbTipoDestino.SelectedItem = Nothing
        Me.cmbTipoDestino.Size = New System.Drawing.Size(184, 21)
        Me.cmbTipoDestino.TabIndex = 15
        Me.cmbTipoDestino.ValueMember = "IDCodigo"
        Me.LblDestinatarioNIF.Location = New System.Drawing.Point(302, 21)
        Me.LblDestinatarioNIF.Name = "LblDestinatarioNIF"
        Me.LblDestinatarioNIF.Size = New System.Drawing.Size(48, 13)
        Me.LblDestinatarioNIF.TabIndex = 45
        Me.LblDestinatarioNIF.Text = "4b. NIF"
        Me.LblDestinatarioNIF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TryDataBinding(Me.TxtDestinatarioNIF, New System.Windows.Forms.Binding("Text", Me, "NIFDestinatario", True))
        Me.TxtDestinatarioNIF.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDestinatarioNIF.Location = New System.Drawing.Point(358, 17)
        Me.TxtDestinatarioNIF.Name = "TxtDestinatarioNIF"
        Me.TxtDestinatarioNIF.Size = New System.Drawing.Size(163, 21)
        Me.TxtDestinatarioNIF.TabIndex = 44
        Me.Label20.Location = New System.Drawing.Point(526, 21)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(53, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "4d. SYNOLOR"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    End Sub
End Class

End Namespace
