Namespace Expertis.Application.ERP.EMCS
Partial Public Class BdgMntoDAAS
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoDAAS))
        Dim cbxCodigoAduanaDespachoIntra_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTipoExpedidorDocumentoIntra_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbCodigoAduanaImport_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxCodigoAduanaIntra_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        '
        'FrmCEEAduanaImportacion
        '
        Me.FrmCEEAduanaImportacion.Location = New System.Drawing.Point(0, 324)
        Me.FrmCEEAduanaImportacion.Name = "FrmCEEAduanaImportacion"
        Me.FrmCEEAduanaImportacion.Size = New System.Drawing.Size(756, 48)
        Me.FrmCEEAduanaImportacion.TabIndex = 5
        Me.FrmCEEAduanaImportacion.TabStop = False
        Me.FrmCEEAduanaImportacion.Text = "10. Autoridad Competente en el Lugar de Expedición"
        '
        'cmbCodigoAduanaDespachoIntra
        '
        Me.TryDataBinding(Me.cmbCodigoAduanaDespachoIntra, New System.Windows.Forms.Binding("Value", Me, "CodigoAduanaDespacho", True))
        cbxCodigoAduanaDespachoIntra_DesignTimeLayout.LayoutString = resources.GetString("cmbCodigoAduanaDespachoIntra_DesignTimeLayout.LayoutString")
        Me.cmbCodigoAduanaDespachoIntra.DesignTimeLayout = cbxCodigoAduanaDespachoIntra_DesignTimeLayout
        Me.cmbCodigoAduanaDespachoIntra.DisabledBackColor = System.Drawing.Color.White
        Me.cmbCodigoAduanaDespachoIntra.DisplayMember = "IDCodigo"
        Me.cmbCodigoAduanaDespachoIntra.Location = New System.Drawing.Point(107, 20)
        Me.cmbCodigoAduanaDespachoIntra.Name = "cmbCodigoAduanaDespachoIntra"
        Me.cmbCodigoAduanaDespachoIntra.SelectedIndex = -1
        Me.cmbCodigoAduanaDespachoIntra.SelectedItem = Nothing
        Me.cmbCodigoAduanaDespachoIntra.Size = New System.Drawing.Size(130, 21)
        Me.cmbCodigoAduanaDespachoIntra.TabIndex = 16
        Me.cmbCodigoAduanaDespachoIntra.ValueMember = "IDCodigo"
        '
        'lblAduanaDespacho
        '
        Me.lblAduanaDespacho.Location = New System.Drawing.Point(7, 24)
        Me.lblAduanaDespacho.Name = "lblAduanaDespacho"
        Me.lblAduanaDespacho.Size = New System.Drawing.Size(91, 13)
        Me.lblAduanaDespacho.TabIndex = 14
        Me.lblAduanaDespacho.Text = "10a. Nº oficina"
        Me.lblAduanaDespacho.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmCEEDua
        '
        Me.FrmCEEDua.Controls.Add(Me.txtDUA09)
        Me.FrmCEEDua.Controls.Add(Me.lblDUA09)
        Me.FrmCEEDua.Controls.Add(Me.txtDUA08)
        Me.FrmCEEDua.Controls.Add(Me.lblDUA08)
        Me.FrmCEEDua.Controls.Add(Me.txtDUA07)
        Me.FrmCEEDua.Controls.Add(Me.lblDUA07)
        Me.FrmCEEDua.Controls.Add(Me.txtDUA06)
        Me.FrmCEEDua.Controls.Add(Me.lblDUA06)
        Me.FrmCEEDua.Controls.Add(Me.txtDUA05)
        Me.FrmCEEDua.Controls.Add(Me.lblDUA05)
        Me.FrmCEEDua.Controls.Add(Me.txtDUA04)
        Me.FrmCEEDua.Controls.Add(Me.lblDUA04)
        Me.FrmCEEDua.Controls.Add(Me.txtDUA03)
        Me.FrmCEEDua.Controls.Add(Me.lblDUA03)
        Me.FrmCEEDua.Controls.Add(Me.txtDUA02)
        Me.FrmCEEDua.Controls.Add(Me.lblDUA02)
        Me.FrmCEEDua.Controls.Add(Me.txtDUA01)
        Me.FrmCEEDua.Controls.Add(Me.lblDUA01)
        Me.FrmCEEDua.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCEEDua.Location = New System.Drawing.Point(0, 235)
        Me.FrmCEEDua.Name = "FrmCEEDua"
        Me.FrmCEEDua.Size = New System.Drawing.Size(756, 89)
        Me.FrmCEEDua.TabIndex = 4
        Me.FrmCEEDua.TabStop = False
        Me.FrmCEEDua.Text = "9.1. Documento Único Administrativo (DUA) Importación"
        '
        'txtDUA09
        '
        Me.TryDataBinding(Me.txtDUA09, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion09", True))
        Me.txtDUA09.DisabledBackColor = System.Drawing.Color.White
        Me.txtDUA09.Location = New System.Drawing.Point(85, 66)
        Me.txtDUA09.Name = "txtDUA09"
        Me.txtDUA09.Size = New System.Drawing.Size(98, 21)
        Me.txtDUA09.TabIndex = 27
        '
        'lblDUA09
        '
        Me.lblDUA09.Location = New System.Drawing.Point(7, 70)
        Me.lblDUA09.Name = "lblDUA09"
        Me.lblDUA09.Size = New System.Drawing.Size(71, 13)
        Me.lblDUA09.TabIndex = 48
        Me.lblDUA09.Text = "Nº DUA (9)"
        Me.lblDUA09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDUA08
        '
        Me.TryDataBinding(Me.txtDUA08, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion08", True))
        Me.txtDUA08.DisabledBackColor = System.Drawing.Color.White
        Me.txtDUA08.Location = New System.Drawing.Point(646, 43)
        Me.txtDUA08.Name = "txtDUA08"
        Me.txtDUA08.Size = New System.Drawing.Size(98, 21)
        Me.txtDUA08.TabIndex = 26
        '
        'lblDUA08
        '
        Me.lblDUA08.Location = New System.Drawing.Point(575, 47)
        Me.lblDUA08.Name = "lblDUA08"
        Me.lblDUA08.Size = New System.Drawing.Size(71, 13)
        Me.lblDUA08.TabIndex = 46
        Me.lblDUA08.Text = "Nº DUA (8)"
        Me.lblDUA08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDUA07
        '
        Me.TryDataBinding(Me.txtDUA07, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion07", True))
        Me.txtDUA07.DisabledBackColor = System.Drawing.Color.White
        Me.txtDUA07.Location = New System.Drawing.Point(455, 43)
        Me.txtDUA07.Name = "txtDUA07"
        Me.txtDUA07.Size = New System.Drawing.Size(98, 21)
        Me.txtDUA07.TabIndex = 25
        '
        'lblDUA07
        '
        Me.lblDUA07.Location = New System.Drawing.Point(384, 47)
        Me.lblDUA07.Name = "lblDUA07"
        Me.lblDUA07.Size = New System.Drawing.Size(71, 13)
        Me.lblDUA07.TabIndex = 44
        Me.lblDUA07.Text = "Nº DUA (7)"
        Me.lblDUA07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDUA06
        '
        Me.TryDataBinding(Me.txtDUA06, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion06", True))
        Me.txtDUA06.DisabledBackColor = System.Drawing.Color.White
        Me.txtDUA06.Location = New System.Drawing.Point(275, 43)
        Me.txtDUA06.Name = "txtDUA06"
        Me.txtDUA06.Size = New System.Drawing.Size(98, 21)
        Me.txtDUA06.TabIndex = 24
        '
        'lblDUA06
        '
        Me.lblDUA06.Location = New System.Drawing.Point(204, 47)
        Me.lblDUA06.Name = "lblDUA06"
        Me.lblDUA06.Size = New System.Drawing.Size(71, 13)
        Me.lblDUA06.TabIndex = 42
        Me.lblDUA06.Text = "Nº DUA (6)"
        Me.lblDUA06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDUA05
        '
        Me.TryDataBinding(Me.txtDUA05, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion05", True))
        Me.txtDUA05.DisabledBackColor = System.Drawing.Color.White
        Me.txtDUA05.Location = New System.Drawing.Point(85, 43)
        Me.txtDUA05.Name = "txtDUA05"
        Me.txtDUA05.Size = New System.Drawing.Size(98, 21)
        Me.txtDUA05.TabIndex = 23
        '
        'lblDUA05
        '
        Me.lblDUA05.Location = New System.Drawing.Point(7, 47)
        Me.lblDUA05.Name = "lblDUA05"
        Me.lblDUA05.Size = New System.Drawing.Size(71, 13)
        Me.lblDUA05.TabIndex = 40
        Me.lblDUA05.Text = "Nº DUA (5)"
        Me.lblDUA05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDUA04
        '
        Me.TryDataBinding(Me.txtDUA04, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion04", True))
        Me.txtDUA04.DisabledBackColor = System.Drawing.Color.White
        Me.txtDUA04.Location = New System.Drawing.Point(646, 20)
        Me.txtDUA04.Name = "txtDUA04"
        Me.txtDUA04.Size = New System.Drawing.Size(98, 21)
        Me.txtDUA04.TabIndex = 22
        '
        'lblDUA04
        '
        Me.lblDUA04.Location = New System.Drawing.Point(575, 24)
        Me.lblDUA04.Name = "lblDUA04"
        Me.lblDUA04.Size = New System.Drawing.Size(71, 13)
        Me.lblDUA04.TabIndex = 38
        Me.lblDUA04.Text = "Nº DUA (4)"
        Me.lblDUA04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDUA03
        '
        Me.TryDataBinding(Me.txtDUA03, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion03", True))
        Me.txtDUA03.DisabledBackColor = System.Drawing.Color.White
        Me.txtDUA03.Location = New System.Drawing.Point(455, 20)
        Me.txtDUA03.Name = "txtDUA03"
        Me.txtDUA03.Size = New System.Drawing.Size(98, 21)
        Me.txtDUA03.TabIndex = 21
        '
        'lblDUA03
        '
        Me.lblDUA03.Location = New System.Drawing.Point(384, 24)
        Me.lblDUA03.Name = "lblDUA03"
        Me.lblDUA03.Size = New System.Drawing.Size(71, 13)
        Me.lblDUA03.TabIndex = 36
        Me.lblDUA03.Text = "Nº DUA (3)"
        Me.lblDUA03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDUA02
        '
        Me.TryDataBinding(Me.txtDUA02, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion02", True))
        Me.txtDUA02.DisabledBackColor = System.Drawing.Color.White
        Me.txtDUA02.Location = New System.Drawing.Point(275, 20)
        Me.txtDUA02.Name = "txtDUA02"
        Me.txtDUA02.Size = New System.Drawing.Size(98, 21)
        Me.txtDUA02.TabIndex = 20
        '
        'lblDUA02
        '
        Me.lblDUA02.Location = New System.Drawing.Point(204, 24)
        Me.lblDUA02.Name = "lblDUA02"
        Me.lblDUA02.Size = New System.Drawing.Size(71, 13)
        Me.lblDUA02.TabIndex = 34
        Me.lblDUA02.Text = "Nº DUA (2)"
        Me.lblDUA02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDUA01
        '
        Me.TryDataBinding(Me.txtDUA01, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion01", True))
        Me.txtDUA01.DisabledBackColor = System.Drawing.Color.White
        Me.txtDUA01.Location = New System.Drawing.Point(85, 20)
        Me.txtDUA01.Name = "txtDUA01"
        Me.txtDUA01.Size = New System.Drawing.Size(98, 21)
        Me.txtDUA01.TabIndex = 19
        '
        'lblDUA01
        '
        Me.lblDUA01.Location = New System.Drawing.Point(7, 24)
        Me.lblDUA01.Name = "lblDUA01"
        Me.lblDUA01.Size = New System.Drawing.Size(71, 13)
        Me.lblDUA01.TabIndex = 32
        Me.lblDUA01.Text = "Nº DUA (1)"
        Me.lblDUA01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmCEEDatosExpedicion
        '
        Me.FrmCEEDatosExpedicion.Controls.Add(Me.TxtCEENDAARc)
        Me.FrmCEEDatosExpedicion.Controls.Add(Me.FechaDespacho)
        Me.FrmCEEDatosExpedicion.Controls.Add(Me.clbFechaDoc)
        Me.FrmCEEDatosExpedicion.Controls.Add(Me.Label41)
        Me.FrmCEEDatosExpedicion.Controls.Add(Me.txtNumDocumento)
        Me.FrmCEEDatosExpedicion.Controls.Add(Me.lblNumDocumento)
        Me.FrmCEEDatosExpedicion.Controls.Add(Me.lblTipoExpedidorDocumentoExterno)
        Me.FrmCEEDatosExpedicion.Controls.Add(Me.FwiHora)
        Me.FrmCEEDatosExpedicion.Controls.Add(Me.cbxTipoExpedidorDocumentoIntra)
        Me.FrmCEEDatosExpedicion.Controls.Add(Me.lblHora)
        Me.FrmCEEDatosExpedicion.Controls.Add(Me.LblFechaDesp)
        Me.FrmCEEDatosExpedicion.Controls.Add(Me.TxtCEENDAA)
        Me.FrmCEEDatosExpedicion.Controls.Add(Me.LblCEENDAA)
        Me.FrmCEEDatosExpedicion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCEEDatosExpedicion.Location = New System.Drawing.Point(0, 167)
        Me.FrmCEEDatosExpedicion.Name = "FrmCEEDatosExpedicion"
        Me.FrmCEEDatosExpedicion.Size = New System.Drawing.Size(756, 68)
        Me.FrmCEEDatosExpedicion.TabIndex = 3
        Me.FrmCEEDatosExpedicion.TabStop = False
        Me.FrmCEEDatosExpedicion.Text = "9. Datos de la Expedición"
        '
        'TxtCEENDAARc
        '
        Me.TryDataBinding(Me.TxtCEENDAARc, New System.Windows.Forms.Binding("Text", Me, "SuNDaa", True))
        Me.TxtCEENDAARc.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCEENDAARc.Enabled = False
        Me.TxtCEENDAARc.Location = New System.Drawing.Point(107, 20)
        Me.TxtCEENDAARc.Name = "TxtCEENDAARc"
        Me.TxtCEENDAARc.ReadOnly = True
        Me.TxtCEENDAARc.Size = New System.Drawing.Size(129, 21)
        Me.TxtCEENDAARc.TabIndex = 62
        '
        'FechaDespacho
        '
        Me.TryDataBinding(Me.FechaDespacho, New System.Windows.Forms.Binding("Text", Me, "FechaDespacho", True))
        Me.FechaDespacho.DisabledBackColor = System.Drawing.Color.White
        Me.FechaDespacho.Location = New System.Drawing.Point(378, 43)
        Me.FechaDespacho.Name = "FechaDespacho"
        Me.FechaDespacho.Size = New System.Drawing.Size(104, 21)
        Me.FechaDespacho.TabIndex = 16
        '
        'clbFechaDoc
        '
        Me.TryDataBinding(Me.clbFechaDoc, New System.Windows.Forms.Binding("Text", Me, "FechaDocumento", True))
        Me.clbFechaDoc.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDoc.Location = New System.Drawing.Point(655, 20)
        Me.clbFechaDoc.Name = "clbFechaDoc"
        Me.clbFechaDoc.Size = New System.Drawing.Size(91, 21)
        Me.clbFechaDoc.TabIndex = 14
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(248, 47)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(127, 13)
        Me.Label41.TabIndex = 39
        Me.Label41.Text = "9e. Fecha expedición"
        '
        'txtNumDocumento
        '
        Me.TryDataBinding(Me.txtNumDocumento, New System.Windows.Forms.Binding("Text", Me, "NumeroDocumento", True))
        Me.txtNumDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumDocumento.Location = New System.Drawing.Point(378, 20)
        Me.txtNumDocumento.Name = "txtNumDocumento"
        Me.txtNumDocumento.ReadOnly = True
        Me.txtNumDocumento.Size = New System.Drawing.Size(104, 21)
        Me.txtNumDocumento.TabIndex = 13
        '
        'lblNumDocumento
        '
        Me.lblNumDocumento.Location = New System.Drawing.Point(248, 24)
        Me.lblNumDocumento.Name = "lblNumDocumento"
        Me.lblNumDocumento.Size = New System.Drawing.Size(88, 13)
        Me.lblNumDocumento.TabIndex = 36
        Me.lblNumDocumento.Text = "9b. Nº Factura"
        Me.lblNumDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTipoExpedidorDocumentoExterno
        '
        Me.lblTipoExpedidorDocumentoExterno.Location = New System.Drawing.Point(7, 46)
        Me.lblTipoExpedidorDocumentoExterno.Name = "lblTipoExpedidorDocumentoExterno"
        Me.lblTipoExpedidorDocumentoExterno.Size = New System.Drawing.Size(95, 13)
        Me.lblTipoExpedidorDocumentoExterno.TabIndex = 26
        Me.lblTipoExpedidorDocumentoExterno.Text = "9d. Tipo Origen"
        Me.lblTipoExpedidorDocumentoExterno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FwiHora
        '
        Me.FwiHora.CustomFormat = "HH:mm"
        Me.TryDataBinding(Me.FwiHora, New System.Windows.Forms.Binding("Text", Me, "HoraDespacho", True))
        Me.FwiHora.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Time
        Me.FwiHora.DisabledBackColor = System.Drawing.Color.White
        Me.FwiHora.Location = New System.Drawing.Point(655, 43)
        Me.FwiHora.Name = "FwiHora"
        Me.FwiHora.ShowDropDown = False
        Me.FwiHora.Size = New System.Drawing.Size(91, 21)
        Me.FwiHora.TabIndex = 17
        '
        'cbxTipoExpedidorDocumentoIntra
        '
        Me.TryDataBinding(Me.cbxTipoExpedidorDocumentoIntra, New System.Windows.Forms.Binding("Value", Me, "TipoExpedidorDocumento", True))
        cbxTipoExpedidorDocumentoIntra_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoExpedidorDocumentoIntra_DesignTimeLayout.LayoutString")
        Me.cbxTipoExpedidorDocumentoIntra.DesignTimeLayout = cbxTipoExpedidorDocumentoIntra_DesignTimeLayout
        Me.cbxTipoExpedidorDocumentoIntra.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoExpedidorDocumentoIntra.DisplayMember = "DescCodigo"
        Me.cbxTipoExpedidorDocumentoIntra.Location = New System.Drawing.Point(107, 43)
        Me.cbxTipoExpedidorDocumentoIntra.Name = "cbxTipoExpedidorDocumentoIntra"
        Me.cbxTipoExpedidorDocumentoIntra.SelectedIndex = -1
        Me.cbxTipoExpedidorDocumentoIntra.SelectedItem = Nothing
        Me.cbxTipoExpedidorDocumentoIntra.Size = New System.Drawing.Size(130, 21)
        Me.cbxTipoExpedidorDocumentoIntra.TabIndex = 15
        Me.cbxTipoExpedidorDocumentoIntra.ValueMember = "IDCodigo"
        '
        'lblHora
        '
        Me.lblHora.Location = New System.Drawing.Point(525, 47)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(117, 13)
        Me.lblHora.TabIndex = 34
        Me.lblHora.Text = "9f. Hora expedición"
        '
        'LblFechaDesp
        '
        Me.LblFechaDesp.Location = New System.Drawing.Point(525, 24)
        Me.LblFechaDesp.Name = "LblFechaDesp"
        Me.LblFechaDesp.Size = New System.Drawing.Size(106, 13)
        Me.LblFechaDesp.TabIndex = 31
        Me.LblFechaDesp.Text = "9c. Fecha Factura"
        '
        'TxtCEENDAA
        '
        Me.TryDataBinding(Me.TxtCEENDAA, New System.Windows.Forms.Binding("Text", Me, "NDAA", True))
        Me.TxtCEENDAA.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCEENDAA.Enabled = False
        Me.TxtCEENDAA.Location = New System.Drawing.Point(107, 20)
        Me.TxtCEENDAA.Name = "TxtCEENDAA"
        Me.TxtCEENDAA.ReadOnly = True
        Me.TxtCEENDAA.Size = New System.Drawing.Size(130, 21)
        Me.TxtCEENDAA.TabIndex = 12
        '
        'LblCEENDAA
        '
        Me.LblCEENDAA.Location = New System.Drawing.Point(7, 24)
        Me.LblCEENDAA.Name = "LblCEENDAA"
        Me.LblCEENDAA.Size = New System.Drawing.Size(76, 13)
        Me.LblCEENDAA.TabIndex = 30
        Me.LblCEENDAA.Text = "9a. Nº Local"
        Me.LblCEENDAA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmCEEOficinaExpedicion
        '
        Me.FrmCEEOficinaExpedicion.Controls.Add(Me.cmbCodigoAduanaImport)
        Me.FrmCEEOficinaExpedicion.Controls.Add(Me.LblCodigoAduanaImportacion)
        Me.FrmCEEOficinaExpedicion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCEEOficinaExpedicion.Location = New System.Drawing.Point(0, 127)
        Me.FrmCEEOficinaExpedicion.Name = "FrmCEEOficinaExpedicion"
        Me.FrmCEEOficinaExpedicion.Size = New System.Drawing.Size(756, 40)
        Me.FrmCEEOficinaExpedicion.TabIndex = 2
        Me.FrmCEEOficinaExpedicion.TabStop = False
        Me.FrmCEEOficinaExpedicion.Text = "4. Oficina Expedición Importación"
        '
        'cmbCodigoAduanaImport
        '
        Me.TryDataBinding(Me.cmbCodigoAduanaImport, New System.Windows.Forms.Binding("Value", Me, "CodigoAduanaImportacion", True))
        cmbCodigoAduanaImport_DesignTimeLayout.LayoutString = resources.GetString("cmbCodigoAduanaImport_DesignTimeLayout.LayoutString")
        Me.cmbCodigoAduanaImport.DesignTimeLayout = cmbCodigoAduanaImport_DesignTimeLayout
        Me.cmbCodigoAduanaImport.DisabledBackColor = System.Drawing.Color.White
        Me.cmbCodigoAduanaImport.DisplayMember = "IDCodigo"
        Me.cmbCodigoAduanaImport.Location = New System.Drawing.Point(107, 16)
        Me.cmbCodigoAduanaImport.Name = "cmbCodigoAduanaImport"
        Me.cmbCodigoAduanaImport.SelectedIndex = -1
        Me.cmbCodigoAduanaImport.SelectedItem = Nothing
        Me.cmbCodigoAduanaImport.Size = New System.Drawing.Size(130, 21)
        Me.cmbCodigoAduanaImport.TabIndex = 11
        Me.cmbCodigoAduanaImport.ValueMember = "IDCodigo"
        '
        'LblCodigoAduanaImportacion
        '
        Me.LblCodigoAduanaImportacion.Location = New System.Drawing.Point(7, 19)
        Me.LblCodigoAduanaImportacion.Name = "LblCodigoAduanaImportacion"
        Me.LblCodigoAduanaImportacion.Size = New System.Drawing.Size(84, 13)
        Me.LblCodigoAduanaImportacion.TabIndex = 10
        Me.LblCodigoAduanaImportacion.Text = "4a. Nº oficina"
        Me.LblCodigoAduanaImportacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmCEELugarExpedicion
        '
        Me.FrmCEELugarExpedicion.Controls.Add(Me.txtPoblacionLugarDespacho)
        Me.FrmCEELugarExpedicion.Controls.Add(Me.lblPoblacionLugarDespacho)
        Me.FrmCEELugarExpedicion.Controls.Add(Me.txtCPLugarDespacho)
        Me.FrmCEELugarExpedicion.Controls.Add(Me.lblCPLugarDespacho)
        Me.FrmCEELugarExpedicion.Controls.Add(Me.lblDireccionLugarDespacho)
        Me.FrmCEELugarExpedicion.Controls.Add(Me.txtDIreccionLugarDespacho)
        Me.FrmCEELugarExpedicion.Controls.Add(Me.txtLugarDespacho)
        Me.FrmCEELugarExpedicion.Controls.Add(Me.lblLugarDespacho)
        Me.FrmCEELugarExpedicion.Controls.Add(Me.lblSYNOLORLugarDespacho)
        Me.FrmCEELugarExpedicion.Controls.Add(Me.txtSYNOLORLugarDespacho)
        Me.FrmCEELugarExpedicion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCEELugarExpedicion.Location = New System.Drawing.Point(0, 65)
        Me.FrmCEELugarExpedicion.Name = "FrmCEELugarExpedicion"
        Me.FrmCEELugarExpedicion.Size = New System.Drawing.Size(756, 62)
        Me.FrmCEELugarExpedicion.TabIndex = 1
        Me.FrmCEELugarExpedicion.TabStop = False
        Me.FrmCEELugarExpedicion.Text = "3. Lugar Expedición"
        '
        'txtPoblacionLugarDespacho
        '
        Me.TryDataBinding(Me.txtPoblacionLugarDespacho, New System.Windows.Forms.Binding("Text", Me, "PoblacionLugarDespacho", True))
        Me.txtPoblacionLugarDespacho.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacionLugarDespacho.Location = New System.Drawing.Point(554, 39)
        Me.txtPoblacionLugarDespacho.Name = "txtPoblacionLugarDespacho"
        Me.txtPoblacionLugarDespacho.Size = New System.Drawing.Size(192, 21)
        Me.txtPoblacionLugarDespacho.TabIndex = 10
        '
        'lblPoblacionLugarDespacho
        '
        Me.lblPoblacionLugarDespacho.Location = New System.Drawing.Point(490, 43)
        Me.lblPoblacionLugarDespacho.Name = "lblPoblacionLugarDespacho"
        Me.lblPoblacionLugarDespacho.Size = New System.Drawing.Size(65, 13)
        Me.lblPoblacionLugarDespacho.TabIndex = 30
        Me.lblPoblacionLugarDespacho.Text = "3f. Ciudad"
        '
        'txtCPLugarDespacho
        '
        Me.TryDataBinding(Me.txtCPLugarDespacho, New System.Windows.Forms.Binding("Text", Me, "CodPostalLugarDespacho", True))
        Me.txtCPLugarDespacho.DisabledBackColor = System.Drawing.Color.White
        Me.txtCPLugarDespacho.Location = New System.Drawing.Point(378, 39)
        Me.txtCPLugarDespacho.Name = "txtCPLugarDespacho"
        Me.txtCPLugarDespacho.Size = New System.Drawing.Size(104, 21)
        Me.txtCPLugarDespacho.TabIndex = 9
        '
        'lblCPLugarDespacho
        '
        Me.lblCPLugarDespacho.Location = New System.Drawing.Point(248, 43)
        Me.lblCPLugarDespacho.Name = "lblCPLugarDespacho"
        Me.lblCPLugarDespacho.Size = New System.Drawing.Size(107, 13)
        Me.lblCPLugarDespacho.TabIndex = 27
        Me.lblCPLugarDespacho.Text = "3e. Código Postal"
        '
        'lblDireccionLugarDespacho
        '
        Me.lblDireccionLugarDespacho.Location = New System.Drawing.Point(7, 43)
        Me.lblDireccionLugarDespacho.Name = "lblDireccionLugarDespacho"
        Me.lblDireccionLugarDespacho.Size = New System.Drawing.Size(81, 13)
        Me.lblDireccionLugarDespacho.TabIndex = 25
        Me.lblDireccionLugarDespacho.Text = "3c. Dirección"
        Me.lblDireccionLugarDespacho.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDIreccionLugarDespacho
        '
        Me.TryDataBinding(Me.txtDIreccionLugarDespacho, New System.Windows.Forms.Binding("Text", Me, "DireccionLugarDespacho", True))
        Me.txtDIreccionLugarDespacho.DisabledBackColor = System.Drawing.Color.White
        Me.txtDIreccionLugarDespacho.Location = New System.Drawing.Point(107, 39)
        Me.txtDIreccionLugarDespacho.Name = "txtDIreccionLugarDespacho"
        Me.txtDIreccionLugarDespacho.Size = New System.Drawing.Size(130, 21)
        Me.txtDIreccionLugarDespacho.TabIndex = 8
        '
        'txtLugarDespacho
        '
        Me.TryDataBinding(Me.txtLugarDespacho, New System.Windows.Forms.Binding("Text", Me, "LugarDespacho", True))
        Me.txtLugarDespacho.DisabledBackColor = System.Drawing.Color.White
        Me.txtLugarDespacho.Location = New System.Drawing.Point(378, 16)
        Me.txtLugarDespacho.Name = "txtLugarDespacho"
        Me.txtLugarDespacho.Size = New System.Drawing.Size(368, 21)
        Me.txtLugarDespacho.TabIndex = 7
        '
        'lblLugarDespacho
        '
        Me.lblLugarDespacho.Location = New System.Drawing.Point(248, 20)
        Me.lblLugarDespacho.Name = "lblLugarDespacho"
        Me.lblLugarDespacho.Size = New System.Drawing.Size(74, 13)
        Me.lblLugarDespacho.TabIndex = 23
        Me.lblLugarDespacho.Text = "3b. Nombre"
        '
        'lblSYNOLORLugarDespacho
        '
        Me.lblSYNOLORLugarDespacho.Location = New System.Drawing.Point(7, 20)
        Me.lblSYNOLORLugarDespacho.Name = "lblSYNOLORLugarDespacho"
        Me.lblSYNOLORLugarDespacho.Size = New System.Drawing.Size(53, 13)
        Me.lblSYNOLORLugarDespacho.TabIndex = 21
        Me.lblSYNOLORLugarDespacho.Text = "3a. SYNOLOR"
        Me.lblSYNOLORLugarDespacho.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSYNOLORLugarDespacho
        '
        Me.TryDataBinding(Me.txtSYNOLORLugarDespacho, New System.Windows.Forms.Binding("Text", Me, "SYNOLORLugarDespacho", True))
        Me.txtSYNOLORLugarDespacho.DisabledBackColor = System.Drawing.Color.White
        Me.txtSYNOLORLugarDespacho.Location = New System.Drawing.Point(107, 16)
        Me.txtSYNOLORLugarDespacho.Name = "txtSYNOLORLugarDespacho"
        Me.txtSYNOLORLugarDespacho.Size = New System.Drawing.Size(130, 21)
        Me.txtSYNOLORLugarDespacho.TabIndex = 6
        '
        'FrmCEEExpedidor
        '
        Me.FrmCEEExpedidor.Controls.Add(Me.advSYNOLORExpedidor)
        Me.FrmCEEExpedidor.Controls.Add(Me.txtPoblacionExpedidor)
        Me.FrmCEEExpedidor.Controls.Add(Me.lblPoblacionExpedidor)
        Me.FrmCEEExpedidor.Controls.Add(Me.txtCPExpedidor)
        Me.FrmCEEExpedidor.Controls.Add(Me.lblCPExpedidor)
        Me.FrmCEEExpedidor.Controls.Add(Me.lblDireccionExpedidor)
        Me.FrmCEEExpedidor.Controls.Add(Me.txtDireccionExpedidor)
        Me.FrmCEEExpedidor.Controls.Add(Me.txtExpedidor)
        Me.FrmCEEExpedidor.Controls.Add(Me.lblExpedidor)
        Me.FrmCEEExpedidor.Controls.Add(Me.lblSYNOLORExpedidor)
        Me.FrmCEEExpedidor.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCEEExpedidor.Location = New System.Drawing.Point(0, 0)
        Me.FrmCEEExpedidor.Name = "FrmCEEExpedidor"
        Me.FrmCEEExpedidor.Size = New System.Drawing.Size(756, 65)
        Me.FrmCEEExpedidor.TabIndex = 0
        Me.FrmCEEExpedidor.TabStop = False
        Me.FrmCEEExpedidor.Text = "2. Expedidor"
        '
        'advSYNOLORExpedidor
        '
        Me.TryDataBinding(Me.advSYNOLORExpedidor, New System.Windows.Forms.Binding("Text", Me, "SYNOLORExpedidor", True))
        Me.advSYNOLORExpedidor.DisabledBackColor = System.Drawing.Color.White
        Me.advSYNOLORExpedidor.DisplayField = "IDCodigo"
        Me.advSYNOLORExpedidor.EntityName = "EMCSCodigos"
        Me.advSYNOLORExpedidor.Location = New System.Drawing.Point(107, 15)
        Me.advSYNOLORExpedidor.Name = "advSYNOLORExpedidor"
        Me.advSYNOLORExpedidor.PrimaryDataFields = "IDCodigo"
        Me.advSYNOLORExpedidor.SecondaryDataFields = "IDCodigo"
        Me.advSYNOLORExpedidor.Size = New System.Drawing.Size(130, 23)
        Me.advSYNOLORExpedidor.TabIndex = 36
        '
        'txtPoblacionExpedidor
        '
        Me.TryDataBinding(Me.txtPoblacionExpedidor, New System.Windows.Forms.Binding("Text", Me, "PoblacionExpedidor", True))
        Me.txtPoblacionExpedidor.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacionExpedidor.Location = New System.Drawing.Point(554, 39)
        Me.txtPoblacionExpedidor.Name = "txtPoblacionExpedidor"
        Me.txtPoblacionExpedidor.Size = New System.Drawing.Size(192, 21)
        Me.txtPoblacionExpedidor.TabIndex = 5
        '
        'lblPoblacionExpedidor
        '
        Me.lblPoblacionExpedidor.Location = New System.Drawing.Point(490, 43)
        Me.lblPoblacionExpedidor.Name = "lblPoblacionExpedidor"
        Me.lblPoblacionExpedidor.Size = New System.Drawing.Size(65, 13)
        Me.lblPoblacionExpedidor.TabIndex = 20
        Me.lblPoblacionExpedidor.Text = "2f. Ciudad"
        '
        'txtCPExpedidor
        '
        Me.TryDataBinding(Me.txtCPExpedidor, New System.Windows.Forms.Binding("Text", Me, "CodPostalExpedidor", True))
        Me.txtCPExpedidor.DisabledBackColor = System.Drawing.Color.White
        Me.txtCPExpedidor.Location = New System.Drawing.Point(378, 39)
        Me.txtCPExpedidor.Name = "txtCPExpedidor"
        Me.txtCPExpedidor.Size = New System.Drawing.Size(104, 21)
        Me.txtCPExpedidor.TabIndex = 4
        '
        'lblCPExpedidor
        '
        Me.lblCPExpedidor.Location = New System.Drawing.Point(248, 43)
        Me.lblCPExpedidor.Name = "lblCPExpedidor"
        Me.lblCPExpedidor.Size = New System.Drawing.Size(107, 13)
        Me.lblCPExpedidor.TabIndex = 17
        Me.lblCPExpedidor.Text = "2e. Código Postal"
        '
        'lblDireccionExpedidor
        '
        Me.lblDireccionExpedidor.Location = New System.Drawing.Point(7, 44)
        Me.lblDireccionExpedidor.Name = "lblDireccionExpedidor"
        Me.lblDireccionExpedidor.Size = New System.Drawing.Size(81, 13)
        Me.lblDireccionExpedidor.TabIndex = 15
        Me.lblDireccionExpedidor.Text = "2c. Dirección"
        Me.lblDireccionExpedidor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDireccionExpedidor
        '
        Me.TryDataBinding(Me.txtDireccionExpedidor, New System.Windows.Forms.Binding("Text", Me, "DireccionExpedidor", True))
        Me.txtDireccionExpedidor.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccionExpedidor.Location = New System.Drawing.Point(107, 40)
        Me.txtDireccionExpedidor.Name = "txtDireccionExpedidor"
        Me.txtDireccionExpedidor.Size = New System.Drawing.Size(130, 21)
        Me.txtDireccionExpedidor.TabIndex = 3
        '
        'txtExpedidor
        '
        Me.TryDataBinding(Me.txtExpedidor, New System.Windows.Forms.Binding("Text", Me, "Expedidor", True))
        Me.txtExpedidor.DisabledBackColor = System.Drawing.Color.White
        Me.txtExpedidor.Location = New System.Drawing.Point(378, 16)
        Me.txtExpedidor.Name = "txtExpedidor"
        Me.txtExpedidor.Size = New System.Drawing.Size(368, 21)
        Me.txtExpedidor.TabIndex = 2
        '
        'lblExpedidor
        '
        Me.lblExpedidor.Location = New System.Drawing.Point(248, 20)
        Me.lblExpedidor.Name = "lblExpedidor"
        Me.lblExpedidor.Size = New System.Drawing.Size(74, 13)
        Me.lblExpedidor.TabIndex = 13
        Me.lblExpedidor.Text = "2b. Nombre"
        '
        'lblSYNOLORExpedidor
        '
        Me.lblSYNOLORExpedidor.Location = New System.Drawing.Point(7, 20)
        Me.lblSYNOLORExpedidor.Name = "lblSYNOLORExpedidor"
        Me.lblSYNOLORExpedidor.Size = New System.Drawing.Size(53, 13)
        Me.lblSYNOLORExpedidor.TabIndex = 11
        Me.lblSYNOLORExpedidor.Text = "2a. SYNOLOR"
        Me.lblSYNOLORExpedidor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UiTbDatosDestino
        '
        Me.UiTbDatosDestino.Controls.Add(Me.FrmCEEAduanaExportacion)
        Me.UiTbDatosDestino.Controls.Add(Me.FrmCEELugarEntrega)
        Me.UiTbDatosDestino.Controls.Add(Me.FrmCEEComplementarioDestinatario)
        Me.UiTbDatosDestino.Controls.Add(Me.FrmCEEDestinatario)
        Me.UiTbDatosDestino.Key = "tbDatosDestino"
        Me.UiTbDatosDestino.Location = New System.Drawing.Point(1, 21)
        Me.UiTbDatosDestino.Name = "UiTbDatosDestino"
        Me.UiTbDatosDestino.Size = New System.Drawing.Size(756, 395)
        Me.UiTbDatosDestino.TabStop = True
        Me.UiTbDatosDestino.Text = "Datos Destino"
        '
        'FrmCEEAduanaExportacion
        '
        Me.FrmCEEAduanaExportacion.Controls.Add(Me.LblCodigoAduanaExportacion)
        Me.FrmCEEAduanaExportacion.Controls.Add(Me.cbxCodigoAduanaIntra)
        Me.FrmCEEAduanaExportacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCEEAduanaExportacion.Location = New System.Drawing.Point(0, 228)
        Me.FrmCEEAduanaExportacion.Name = "FrmCEEAduanaExportacion"
        Me.FrmCEEAduanaExportacion.Size = New System.Drawing.Size(756, 46)
        Me.FrmCEEAduanaExportacion.TabIndex = 4
        Me.FrmCEEAduanaExportacion.TabStop = False
        Me.FrmCEEAduanaExportacion.Text = "8. Oficina Lugar de Entrega - Aduana"
        '
        'LblCodigoAduanaExportacion
        '
        Me.LblCodigoAduanaExportacion.Location = New System.Drawing.Point(1, 24)
        Me.LblCodigoAduanaExportacion.Name = "LblCodigoAduanaExportacion"
        Me.LblCodigoAduanaExportacion.Size = New System.Drawing.Size(146, 13)
        Me.LblCodigoAduanaExportacion.TabIndex = 10
        Me.LblCodigoAduanaExportacion.Text = "8a. Nº referencia oficina"
        Me.LblCodigoAduanaExportacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxCodigoAduanaIntra
        '
        Me.TryDataBinding(Me.cbxCodigoAduanaIntra, New System.Windows.Forms.Binding("Value", Me, "CodigoAduanaExportacion", True))
        cbxCodigoAduanaIntra_DesignTimeLayout.LayoutString = resources.GetString("cbxCodigoAduanaIntra_DesignTimeLayout.LayoutString")
        Me.cbxCodigoAduanaIntra.DesignTimeLayout = cbxCodigoAduanaIntra_DesignTimeLayout
        Me.cbxCodigoAduanaIntra.DisabledBackColor = System.Drawing.Color.White
        Me.cbxCodigoAduanaIntra.DisplayMember = "IDCodigo"
        Me.cbxCodigoAduanaIntra.Location = New System.Drawing.Point(153, 20)
        Me.cbxCodigoAduanaIntra.Name = "cbxCodigoAduanaIntra"
        Me.cbxCodigoAduanaIntra.SelectedIndex = -1
        Me.cbxCodigoAduanaIntra.SelectedItem = Nothing
        Me.cbxCodigoAduanaIntra.Size = New System.Drawing.Size(152, 21)
        Me.cbxCodigoAduanaIntra.TabIndex = 25
        Me.cbxCodigoAduanaIntra.ValueMember = "IDCodigo"
        '
        'FrmCEELugarEntrega
        '
        Me.FrmCEELugarEntrega.Controls.Add(Me.TxtPoblacion)
        Me.FrmCEELugarEntrega.Controls.Add(Me.LblPoblacion)
        Me.FrmCEELugarEntrega.Controls.Add(Me.LblCodigoPostal)
        Me.FrmCEELugarEntrega.Controls.Add(Me.TxtCodigoPostal)
        Me.FrmCEELugarEntrega.Controls.Add(Me.LblDireccionLugarEntrega)
        Me.FrmCEELugarEntrega.Controls.Add(Me.TxtIDDireccion)
        Me.FrmCEELugarEntrega.Controls.Add(Me.LblRazonSocial)
    End Sub

End Class
End Namespace
