Namespace Expertis.Application.ERP.EMCS
Partial Public Class BdgMntoDAAS
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoDAAS))
        Dim GrdControlCEE_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdControlCEE_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridBandejaEntrada_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        '
        'GrdControlCEE
        '
        Me.GrdControlCEE.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GrdControlCEE_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GrdControlCEE_DesignTimeLayout_Reference_0.Instance"), Object)
        GrdControlCEE_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GrdControlCEE_DesignTimeLayout_Reference_0})
        GrdControlCEE_DesignTimeLayout.LayoutString = resources.GetString("GrdControlCEE_DesignTimeLayout.LayoutString")
        Me.GrdControlCEE.DesignTimeLayout = GrdControlCEE_DesignTimeLayout
        Me.GrdControlCEE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdControlCEE.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdControlCEE.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdControlCEE.EntityName = "BdgDAAControlEMCS"
        Me.GrdControlCEE.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdControlCEE.ImageSource = Janus.Windows.GridEX.ImageSource.ImageList
        Me.GrdControlCEE.KeyField = "IDDaaControl"
        Me.GrdControlCEE.Location = New System.Drawing.Point(3, 17)
        Me.GrdControlCEE.Name = "GrdControlCEE"
        Me.GrdControlCEE.PrimaryDataFields = "IDDaa"
        Me.GrdControlCEE.SecondaryDataFields = "IDDaa"
        Me.GrdControlCEE.Size = New System.Drawing.Size(752, 207)
        Me.GrdControlCEE.TabIndex = 1
        Me.GrdControlCEE.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdControlCEE.ViewName = "tbDaaControlEMCS"
        '
        'FraBandejaEntrada
        '
        Me.FraBandejaEntrada.Controls.Add(Me.GridBandejaEntrada)
        Me.FraBandejaEntrada.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraBandejaEntrada.Location = New System.Drawing.Point(0, 0)
        Me.FraBandejaEntrada.Name = "FraBandejaEntrada"
        Me.FraBandejaEntrada.Size = New System.Drawing.Size(758, 230)
        Me.FraBandejaEntrada.TabIndex = 0
        Me.FraBandejaEntrada.TabStop = False
        Me.FraBandejaEntrada.Text = "Bandeja de Entrada"
        '
        'GridBandejaEntrada
        '
        Me.GridBandejaEntrada.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridBandejaEntrada.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridBandejaEntrada.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridBandejaEntrada_DesignTimeLayout.LayoutString = resources.GetString("GridBandejaEntrada_DesignTimeLayout.LayoutString")
        Me.GridBandejaEntrada.DesignTimeLayout = GridBandejaEntrada_DesignTimeLayout
        Me.GridBandejaEntrada.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridBandejaEntrada.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridBandejaEntrada.EntityName = "EMCSBandejaEntrada"
        Me.GridBandejaEntrada.KeyField = "IDEMCSBandejaEntrada"
        Me.GridBandejaEntrada.Location = New System.Drawing.Point(3, 17)
        Me.GridBandejaEntrada.Name = "GridBandejaEntrada"
        Me.GridBandejaEntrada.PrimaryDataFields = "IDDaa"
        Me.GridBandejaEntrada.SecondaryDataFields = "IDDaa"
        Me.GridBandejaEntrada.Size = New System.Drawing.Size(752, 210)
        Me.GridBandejaEntrada.TabIndex = 1
        Me.GridBandejaEntrada.ViewName = "tbEMCSBandejaEntrada"
        '
        'TabPageSeguimientoAEAT
        '
        Me.TabPageSeguimientoAEAT.Controls.Add(Me.FraRecepcionesAEAT)
        Me.TabPageSeguimientoAEAT.Controls.Add(Me.fraEnviosAEAT)
        Me.TabPageSeguimientoAEAT.Key = "TabPageSeguimientoAEAT"
        Me.TabPageSeguimientoAEAT.Location = New System.Drawing.Point(1, 21)
        Me.TabPageSeguimientoAEAT.Name = "TabPageSeguimientoAEAT"
        Me.TabPageSeguimientoAEAT.Size = New System.Drawing.Size(758, 461)
        Me.TabPageSeguimientoAEAT.TabStop = True
        Me.TabPageSeguimientoAEAT.Text = "Seguimiento AEAT"
        '
        'FraRecepcionesAEAT
        '
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATEnvInterEnvArcSecuenciaRc)
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATEnvInterCambioDestMsgIDRc)
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATEnvInterCambioDestUltFichRc)
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATEnvInterCambioDestFechaValidaRc)
        Me.FraRecepcionesAEAT.Controls.Add(Me.Label7)
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATRecepcionPerdExcCSV)
        Me.FraRecepcionesAEAT.Controls.Add(Me.lblAEATRecepcionPerdExc)
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATRecepcionPerdExcFechaValida)
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATRecepcionPerdExcUltFich)
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATRecepcionMsgIDPerdidasExcesos)
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATRecepcionCancelCSV)
        Me.FraRecepcionesAEAT.Controls.Add(Me.lblAEATRecepcionCancelacion)
        Me.FraRecepcionesAEAT.Controls.Add(Me.lblAEATRecepcion)
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATRecepcionCancelFechaValida)
        Me.FraRecepcionesAEAT.Controls.Add(Me.lblAEATRecepcionCSV)
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATRecepcionCSV)
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATRecepcionCancelUltFich)
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATRecepcionMsgIDCancelacion)
        Me.FraRecepcionesAEAT.Controls.Add(Me.lblAEATRecepcionUltFich)
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATRecepcionUltFich)
        Me.FraRecepcionesAEAT.Controls.Add(Me.lblAEATRecepcionMsgId)
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATRecepcionMsgIDRecepcion)
        Me.FraRecepcionesAEAT.Controls.Add(Me.lblAEATRecepcionFechaValida)
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATRecepcionFechaValida)
        Me.FraRecepcionesAEAT.Controls.Add(Me.lblAEATRecepcionARC)
        Me.FraRecepcionesAEAT.Controls.Add(Me.txtAEATRecepcionARC)
        Me.FraRecepcionesAEAT.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraRecepcionesAEAT.Location = New System.Drawing.Point(0, 167)
        Me.FraRecepcionesAEAT.Name = "FraRecepcionesAEAT"
        Me.FraRecepcionesAEAT.Size = New System.Drawing.Size(758, 167)
        Me.FraRecepcionesAEAT.TabIndex = 10
        Me.FraRecepcionesAEAT.TabStop = False
        Me.FraRecepcionesAEAT.Text = "AEAT Recepciones"
        '
        'txtAEATEnvInterEnvArcSecuenciaRc
        '
        Me.TryDataBinding(Me.txtAEATEnvInterEnvArcSecuenciaRc, New System.Windows.Forms.Binding("Text", Me, "ArcSecuencia", True))
        Me.txtAEATEnvInterEnvArcSecuenciaRc.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterEnvArcSecuenciaRc.Enabled = False
        Me.txtAEATEnvInterEnvArcSecuenciaRc.Location = New System.Drawing.Point(296, 88)
        Me.txtAEATEnvInterEnvArcSecuenciaRc.Name = "txtAEATEnvInterEnvArcSecuenciaRc"
        Me.txtAEATEnvInterEnvArcSecuenciaRc.Size = New System.Drawing.Size(50, 21)
        Me.txtAEATEnvInterEnvArcSecuenciaRc.TabIndex = 36
        '
        'txtAEATEnvInterCambioDestMsgIDRc
        '
        Me.TryDataBinding(Me.txtAEATEnvInterCambioDestMsgIDRc, New System.Windows.Forms.Binding("Text", Me, "UltimoMessageIdentifierRcCambioDest", True))
        Me.txtAEATEnvInterCambioDestMsgIDRc.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterCambioDestMsgIDRc.Enabled = False
        Me.txtAEATEnvInterCambioDestMsgIDRc.Location = New System.Drawing.Point(296, 40)
        Me.txtAEATEnvInterCambioDestMsgIDRc.Name = "txtAEATEnvInterCambioDestMsgIDRc"
        Me.txtAEATEnvInterCambioDestMsgIDRc.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterCambioDestMsgIDRc.TabIndex = 40
        '
        'txtAEATEnvInterCambioDestUltFichRc
        '
        Me.TryDataBinding(Me.txtAEATEnvInterCambioDestUltFichRc, New System.Windows.Forms.Binding("Text", Me, "UltimoFicheroEnviadoRcCambioDest", True))
        Me.txtAEATEnvInterCambioDestUltFichRc.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterCambioDestUltFichRc.Enabled = False
        Me.txtAEATEnvInterCambioDestUltFichRc.Location = New System.Drawing.Point(296, 64)
        Me.txtAEATEnvInterCambioDestUltFichRc.Name = "txtAEATEnvInterCambioDestUltFichRc"
        Me.txtAEATEnvInterCambioDestUltFichRc.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterCambioDestUltFichRc.TabIndex = 39
        '
        'txtAEATEnvInterCambioDestFechaValidaRc
        '
        Me.TryDataBinding(Me.txtAEATEnvInterCambioDestFechaValidaRc, New System.Windows.Forms.Binding("Text", Me, "DateAndTimeOfValidationOfCambioDestRc", True))
        Me.txtAEATEnvInterCambioDestFechaValidaRc.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterCambioDestFechaValidaRc.Enabled = False
        Me.txtAEATEnvInterCambioDestFechaValidaRc.Location = New System.Drawing.Point(296, 112)
        Me.txtAEATEnvInterCambioDestFechaValidaRc.Name = "txtAEATEnvInterCambioDestFechaValidaRc"
        Me.txtAEATEnvInterCambioDestFechaValidaRc.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterCambioDestFechaValidaRc.TabIndex = 38
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(296, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 13)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Cambio Destino"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAEATRecepcionPerdExcCSV
        '
        Me.TryDataBinding(Me.txtAEATRecepcionPerdExcCSV, New System.Windows.Forms.Binding("Text", Me, "CertificadoElectronicoPerdidasExcesosRc", True))
        Me.txtAEATRecepcionPerdExcCSV.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATRecepcionPerdExcCSV.Enabled = False
        Me.txtAEATRecepcionPerdExcCSV.Location = New System.Drawing.Point(602, 136)
        Me.txtAEATRecepcionPerdExcCSV.Name = "txtAEATRecepcionPerdExcCSV"
        Me.txtAEATRecepcionPerdExcCSV.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATRecepcionPerdExcCSV.TabIndex = 29
        Me.txtAEATRecepcionPerdExcCSV.Visible = False
        '
        'lblAEATRecepcionPerdExc
        '
        Me.lblAEATRecepcionPerdExc.Location = New System.Drawing.Point(602, 16)
        Me.lblAEATRecepcionPerdExc.Name = "lblAEATRecepcionPerdExc"
        Me.lblAEATRecepcionPerdExc.Size = New System.Drawing.Size(107, 13)
        Me.lblAEATRecepcionPerdExc.TabIndex = 28
        Me.lblAEATRecepcionPerdExc.Text = "Pérdidas/Excesos"
        Me.lblAEATRecepcionPerdExc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAEATRecepcionPerdExc.Visible = False
        '
        'txtAEATRecepcionPerdExcFechaValida
        '
        Me.TryDataBinding(Me.txtAEATRecepcionPerdExcFechaValida, New System.Windows.Forms.Binding("Text", Me, "DateAndTimeOfValidationOfPerdidasExcesosRc", True))
        Me.txtAEATRecepcionPerdExcFechaValida.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATRecepcionPerdExcFechaValida.Enabled = False
        Me.txtAEATRecepcionPerdExcFechaValida.Location = New System.Drawing.Point(602, 112)
        Me.txtAEATRecepcionPerdExcFechaValida.Name = "txtAEATRecepcionPerdExcFechaValida"
        Me.txtAEATRecepcionPerdExcFechaValida.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATRecepcionPerdExcFechaValida.TabIndex = 27
        Me.txtAEATRecepcionPerdExcFechaValida.Visible = False
        '
        'txtAEATRecepcionPerdExcUltFich
        '
        Me.txtAEATRecepcionPerdExcUltFich.AcceptsReturn = True
        Me.TryDataBinding(Me.txtAEATRecepcionPerdExcUltFich, New System.Windows.Forms.Binding("Text", Me, "UltimoFicheroEnviadoRcPerdidasExcesos", True))
        Me.txtAEATRecepcionPerdExcUltFich.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATRecepcionPerdExcUltFich.Enabled = False
        Me.txtAEATRecepcionPerdExcUltFich.Location = New System.Drawing.Point(602, 64)
        Me.txtAEATRecepcionPerdExcUltFich.Name = "txtAEATRecepcionPerdExcUltFich"
        Me.txtAEATRecepcionPerdExcUltFich.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATRecepcionPerdExcUltFich.TabIndex = 26
        Me.txtAEATRecepcionPerdExcUltFich.Visible = False
        '
        'txtAEATRecepcionMsgIDPerdidasExcesos
        '
        Me.txtAEATRecepcionMsgIDPerdidasExcesos.AcceptsReturn = True
        Me.TryDataBinding(Me.txtAEATRecepcionMsgIDPerdidasExcesos, New System.Windows.Forms.Binding("Text", Me, "UltimoMessageIdentifierRcPerdidasExcesos", True))
        Me.txtAEATRecepcionMsgIDPerdidasExcesos.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATRecepcionMsgIDPerdidasExcesos.Enabled = False
        Me.txtAEATRecepcionMsgIDPerdidasExcesos.Location = New System.Drawing.Point(602, 40)
        Me.txtAEATRecepcionMsgIDPerdidasExcesos.Name = "txtAEATRecepcionMsgIDPerdidasExcesos"
        Me.txtAEATRecepcionMsgIDPerdidasExcesos.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATRecepcionMsgIDPerdidasExcesos.TabIndex = 25
        Me.txtAEATRecepcionMsgIDPerdidasExcesos.Visible = False
        '
        'txtAEATRecepcionCancelCSV
        '
        Me.TryDataBinding(Me.txtAEATRecepcionCancelCSV, New System.Windows.Forms.Binding("Text", Me, "CertificadoElectronicoCancelacionRc", True))
        Me.txtAEATRecepcionCancelCSV.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATRecepcionCancelCSV.Enabled = False
        Me.txtAEATRecepcionCancelCSV.Location = New System.Drawing.Point(449, 136)
        Me.txtAEATRecepcionCancelCSV.Name = "txtAEATRecepcionCancelCSV"
        Me.txtAEATRecepcionCancelCSV.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATRecepcionCancelCSV.TabIndex = 24
        '
        'lblAEATRecepcionCancelacion
        '
        Me.lblAEATRecepcionCancelacion.Location = New System.Drawing.Point(449, 16)
        Me.lblAEATRecepcionCancelacion.Name = "lblAEATRecepcionCancelacion"
        Me.lblAEATRecepcionCancelacion.Size = New System.Drawing.Size(76, 13)
        Me.lblAEATRecepcionCancelacion.TabIndex = 23
        Me.lblAEATRecepcionCancelacion.Text = "Cancelación"
        Me.lblAEATRecepcionCancelacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAEATRecepcion
        '
        Me.lblAEATRecepcion.Location = New System.Drawing.Point(143, 16)
        Me.lblAEATRecepcion.Name = "lblAEATRecepcion"
        Me.lblAEATRecepcion.Size = New System.Drawing.Size(65, 13)
        Me.lblAEATRecepcion.TabIndex = 22
        Me.lblAEATRecepcion.Text = "Recepción"
        Me.lblAEATRecepcion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAEATRecepcionCancelFechaValida
        '
        Me.TryDataBinding(Me.txtAEATRecepcionCancelFechaValida, New System.Windows.Forms.Binding("Text", Me, "DateAndTimeOfValidationOfCancellationRc", True))
        Me.txtAEATRecepcionCancelFechaValida.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATRecepcionCancelFechaValida.Enabled = False
        Me.txtAEATRecepcionCancelFechaValida.Location = New System.Drawing.Point(449, 112)
        Me.txtAEATRecepcionCancelFechaValida.Name = "txtAEATRecepcionCancelFechaValida"
        Me.txtAEATRecepcionCancelFechaValida.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATRecepcionCancelFechaValida.TabIndex = 21
        '
        'lblAEATRecepcionCSV
        '
        Me.lblAEATRecepcionCSV.Location = New System.Drawing.Point(8, 140)
        Me.lblAEATRecepcionCSV.Name = "lblAEATRecepcionCSV"
        Me.lblAEATRecepcionCSV.Size = New System.Drawing.Size(135, 13)
        Me.lblAEATRecepcionCSV.TabIndex = 18
        Me.lblAEATRecepcionCSV.Text = "Certificado Electrónico"
        Me.lblAEATRecepcionCSV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAEATRecepcionCSV
        '
        Me.TryDataBinding(Me.txtAEATRecepcionCSV, New System.Windows.Forms.Binding("Text", Me, "CertificadoElectronicoRc", True))
        Me.txtAEATRecepcionCSV.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATRecepcionCSV.Enabled = False
        Me.txtAEATRecepcionCSV.Location = New System.Drawing.Point(143, 136)
        Me.txtAEATRecepcionCSV.Name = "txtAEATRecepcionCSV"
        Me.txtAEATRecepcionCSV.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATRecepcionCSV.TabIndex = 19
        '
        'txtAEATRecepcionCancelUltFich
        '
        Me.txtAEATRecepcionCancelUltFich.AcceptsReturn = True
        Me.TryDataBinding(Me.txtAEATRecepcionCancelUltFich, New System.Windows.Forms.Binding("Text", Me, "UltimoFicheroEnviadoRcCancelacion", True))
        Me.txtAEATRecepcionCancelUltFich.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATRecepcionCancelUltFich.Enabled = False
        Me.txtAEATRecepcionCancelUltFich.Location = New System.Drawing.Point(449, 64)
        Me.txtAEATRecepcionCancelUltFich.Name = "txtAEATRecepcionCancelUltFich"
        Me.txtAEATRecepcionCancelUltFich.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATRecepcionCancelUltFich.TabIndex = 17
        '
        'txtAEATRecepcionMsgIDCancelacion
        '
        Me.txtAEATRecepcionMsgIDCancelacion.AcceptsReturn = True
        Me.TryDataBinding(Me.txtAEATRecepcionMsgIDCancelacion, New System.Windows.Forms.Binding("Text", Me, "UltimoMessageIdentifierRcCancelacion", True))
        Me.txtAEATRecepcionMsgIDCancelacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATRecepcionMsgIDCancelacion.Enabled = False
        Me.txtAEATRecepcionMsgIDCancelacion.Location = New System.Drawing.Point(449, 40)
        Me.txtAEATRecepcionMsgIDCancelacion.Name = "txtAEATRecepcionMsgIDCancelacion"
        Me.txtAEATRecepcionMsgIDCancelacion.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATRecepcionMsgIDCancelacion.TabIndex = 15
        '
        'lblAEATRecepcionUltFich
        '
        Me.lblAEATRecepcionUltFich.Location = New System.Drawing.Point(8, 68)
        Me.lblAEATRecepcionUltFich.Name = "lblAEATRecepcionUltFich"
        Me.lblAEATRecepcionUltFich.Size = New System.Drawing.Size(88, 13)
        Me.lblAEATRecepcionUltFich.TabIndex = 12
        Me.lblAEATRecepcionUltFich.Text = "Ultimo Fichero"
        Me.lblAEATRecepcionUltFich.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAEATRecepcionUltFich
        '
        Me.txtAEATRecepcionUltFich.AcceptsReturn = True
        Me.TryDataBinding(Me.txtAEATRecepcionUltFich, New System.Windows.Forms.Binding("Text", Me, "UltimoFicheroEnviadoRc", True))
        Me.txtAEATRecepcionUltFich.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATRecepcionUltFich.Enabled = False
        Me.txtAEATRecepcionUltFich.Location = New System.Drawing.Point(143, 64)
        Me.txtAEATRecepcionUltFich.Name = "txtAEATRecepcionUltFich"
        Me.txtAEATRecepcionUltFich.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATRecepcionUltFich.TabIndex = 13
        '
        'lblAEATRecepcionMsgId
        '
        Me.lblAEATRecepcionMsgId.Location = New System.Drawing.Point(8, 44)
        Me.lblAEATRecepcionMsgId.Name = "lblAEATRecepcionMsgId"
        Me.lblAEATRecepcionMsgId.Size = New System.Drawing.Size(108, 13)
        Me.lblAEATRecepcionMsgId.TabIndex = 10
        Me.lblAEATRecepcionMsgId.Text = "MessageIdentifier"
        Me.lblAEATRecepcionMsgId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAEATRecepcionMsgIDRecepcion
        '
        Me.txtAEATRecepcionMsgIDRecepcion.AcceptsReturn = True
        Me.TryDataBinding(Me.txtAEATRecepcionMsgIDRecepcion, New System.Windows.Forms.Binding("Text", Me, "UltimoMessageIdentifierRc", True))
        Me.txtAEATRecepcionMsgIDRecepcion.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATRecepcionMsgIDRecepcion.Enabled = False
        Me.txtAEATRecepcionMsgIDRecepcion.Location = New System.Drawing.Point(143, 40)
        Me.txtAEATRecepcionMsgIDRecepcion.Name = "txtAEATRecepcionMsgIDRecepcion"
        Me.txtAEATRecepcionMsgIDRecepcion.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATRecepcionMsgIDRecepcion.TabIndex = 11
        '
        'lblAEATRecepcionFechaValida
        '
        Me.lblAEATRecepcionFechaValida.Location = New System.Drawing.Point(8, 116)
        Me.lblAEATRecepcionFechaValida.Name = "lblAEATRecepcionFechaValida"
        Me.lblAEATRecepcionFechaValida.Size = New System.Drawing.Size(101, 13)
        Me.lblAEATRecepcionFechaValida.TabIndex = 8
        Me.lblAEATRecepcionFechaValida.Text = "Fecha Validación"
        Me.lblAEATRecepcionFechaValida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAEATRecepcionFechaValida
        '
        Me.TryDataBinding(Me.txtAEATRecepcionFechaValida, New System.Windows.Forms.Binding("Text", Me, "DateAndTimeOfValidationOfEaadRc", True))
        Me.txtAEATRecepcionFechaValida.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATRecepcionFechaValida.Enabled = False
        Me.txtAEATRecepcionFechaValida.Location = New System.Drawing.Point(143, 112)
        Me.txtAEATRecepcionFechaValida.Name = "txtAEATRecepcionFechaValida"
        Me.txtAEATRecepcionFechaValida.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATRecepcionFechaValida.TabIndex = 9
        '
        'lblAEATRecepcionARC
        '
        Me.lblAEATRecepcionARC.Location = New System.Drawing.Point(8, 92)
        Me.lblAEATRecepcionARC.Name = "lblAEATRecepcionARC"
        Me.lblAEATRecepcionARC.Size = New System.Drawing.Size(117, 13)
        Me.lblAEATRecepcionARC.TabIndex = 6
        Me.lblAEATRecepcionARC.Text = "AadReferenceCode"
        Me.lblAEATRecepcionARC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAEATRecepcionARC
        '
        Me.TryDataBinding(Me.txtAEATRecepcionARC, New System.Windows.Forms.Binding("Text", Me, "AadReferenceCode", True))
        Me.txtAEATRecepcionARC.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATRecepcionARC.Enabled = False
        Me.txtAEATRecepcionARC.Location = New System.Drawing.Point(143, 88)
        Me.txtAEATRecepcionARC.Name = "txtAEATRecepcionARC"
        Me.txtAEATRecepcionARC.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATRecepcionARC.TabIndex = 7
        '
        'fraEnviosAEAT
        '
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterCambioDestMsgID)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterCambioDestUltFich)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterCambioDestFechaValida)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterEnvArcSecuencia)
        Me.fraEnviosAEAT.Controls.Add(Me.Label6)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterCancelCSV)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterPerdExcCSV)
        Me.fraEnviosAEAT.Controls.Add(Me.lblAEATEnvInterPerdExc)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterPerdExcFechaValida)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterPerdExcUltFich)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterPerdExcMsgID)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterCambioDestCSV)
        Me.fraEnviosAEAT.Controls.Add(Me.lblAEATEnvInterCancelacion)
        Me.fraEnviosAEAT.Controls.Add(Me.lblAEATEnvInterEnvio)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterCancelFechaValida)
        Me.fraEnviosAEAT.Controls.Add(Me.lblAEATEnvInterCSV)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterEnvCSV)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterCancelUltFich)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterCancelMsgID)
        Me.fraEnviosAEAT.Controls.Add(Me.lblAEATEnvInterUltFich)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterEnvUltFich)
        Me.fraEnviosAEAT.Controls.Add(Me.lblAEATEnvInterMsgId)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterEnvMsgID)
        Me.fraEnviosAEAT.Controls.Add(Me.lblAEATEnvInterFechaValida)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterEnvFechaValida)
        Me.fraEnviosAEAT.Controls.Add(Me.lblAEATEnvInterARC)
        Me.fraEnviosAEAT.Controls.Add(Me.txtAEATEnvInterEnvARC)
        Me.fraEnviosAEAT.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraEnviosAEAT.Location = New System.Drawing.Point(0, 0)
        Me.fraEnviosAEAT.Name = "fraEnviosAEAT"
        Me.fraEnviosAEAT.Size = New System.Drawing.Size(758, 167)
        Me.fraEnviosAEAT.TabIndex = 9
        Me.fraEnviosAEAT.TabStop = False
        Me.fraEnviosAEAT.Text = "AEAT Envíos"
        '
        'txtAEATEnvInterCambioDestMsgID
        '
        Me.TryDataBinding(Me.txtAEATEnvInterCambioDestMsgID, New System.Windows.Forms.Binding("Text", Me, "UltimoMessageIdentifierCambioDest", True))
        Me.txtAEATEnvInterCambioDestMsgID.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterCambioDestMsgID.Enabled = False
        Me.txtAEATEnvInterCambioDestMsgID.Location = New System.Drawing.Point(296, 40)
        Me.txtAEATEnvInterCambioDestMsgID.Name = "txtAEATEnvInterCambioDestMsgID"
        Me.txtAEATEnvInterCambioDestMsgID.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterCambioDestMsgID.TabIndex = 35
        '
        'txtAEATEnvInterCambioDestUltFich
        '
        Me.TryDataBinding(Me.txtAEATEnvInterCambioDestUltFich, New System.Windows.Forms.Binding("Text", Me, "UltimoFicheroEnviadoCambioDest", True))
        Me.txtAEATEnvInterCambioDestUltFich.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterCambioDestUltFich.Enabled = False
        Me.txtAEATEnvInterCambioDestUltFich.Location = New System.Drawing.Point(296, 64)
        Me.txtAEATEnvInterCambioDestUltFich.Name = "txtAEATEnvInterCambioDestUltFich"
        Me.txtAEATEnvInterCambioDestUltFich.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterCambioDestUltFich.TabIndex = 34
        '
        'txtAEATEnvInterCambioDestFechaValida
        '
        Me.TryDataBinding(Me.txtAEATEnvInterCambioDestFechaValida, New System.Windows.Forms.Binding("Text", Me, "DateAndTimeOfValidationOfCambioDest", True))
        Me.txtAEATEnvInterCambioDestFechaValida.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterCambioDestFechaValida.Enabled = False
        Me.txtAEATEnvInterCambioDestFechaValida.Location = New System.Drawing.Point(296, 112)
        Me.txtAEATEnvInterCambioDestFechaValida.Name = "txtAEATEnvInterCambioDestFechaValida"
        Me.txtAEATEnvInterCambioDestFechaValida.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterCambioDestFechaValida.TabIndex = 33
        '
        'txtAEATEnvInterEnvArcSecuencia
        '
        Me.TryDataBinding(Me.txtAEATEnvInterEnvArcSecuencia, New System.Windows.Forms.Binding("Text", Me, "ArcSecuencia", True))
        Me.txtAEATEnvInterEnvArcSecuencia.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterEnvArcSecuencia.Enabled = False
        Me.txtAEATEnvInterEnvArcSecuencia.Location = New System.Drawing.Point(296, 88)
        Me.txtAEATEnvInterEnvArcSecuencia.Name = "txtAEATEnvInterEnvArcSecuencia"
        Me.txtAEATEnvInterEnvArcSecuencia.Size = New System.Drawing.Size(50, 21)
        Me.txtAEATEnvInterEnvArcSecuencia.TabIndex = 32
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(296, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Cambio Destino"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAEATEnvInterCancelCSV
        '
        Me.TryDataBinding(Me.txtAEATEnvInterCancelCSV, New System.Windows.Forms.Binding("Text", Me, "CertificadoElectronicoCancelacion", True))
        Me.txtAEATEnvInterCancelCSV.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterCancelCSV.Enabled = False
        Me.txtAEATEnvInterCancelCSV.Location = New System.Drawing.Point(449, 136)
        Me.txtAEATEnvInterCancelCSV.Name = "txtAEATEnvInterCancelCSV"
        Me.txtAEATEnvInterCancelCSV.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterCancelCSV.TabIndex = 30
        '
        'txtAEATEnvInterPerdExcCSV
        '
        Me.TryDataBinding(Me.txtAEATEnvInterPerdExcCSV, New System.Windows.Forms.Binding("Text", Me, "CertificadoElectronicoPerdidasExcesos", True))
        Me.txtAEATEnvInterPerdExcCSV.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterPerdExcCSV.Enabled = False
        Me.txtAEATEnvInterPerdExcCSV.Location = New System.Drawing.Point(602, 136)
        Me.txtAEATEnvInterPerdExcCSV.Name = "txtAEATEnvInterPerdExcCSV"
        Me.txtAEATEnvInterPerdExcCSV.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterPerdExcCSV.TabIndex = 29
        Me.txtAEATEnvInterPerdExcCSV.Visible = False
        '
        'lblAEATEnvInterPerdExc
        '
        Me.lblAEATEnvInterPerdExc.Location = New System.Drawing.Point(602, 16)
        Me.lblAEATEnvInterPerdExc.Name = "lblAEATEnvInterPerdExc"
        Me.lblAEATEnvInterPerdExc.Size = New System.Drawing.Size(107, 13)
        Me.lblAEATEnvInterPerdExc.TabIndex = 28
        Me.lblAEATEnvInterPerdExc.Text = "Pérdidas/Excesos"
        Me.lblAEATEnvInterPerdExc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAEATEnvInterPerdExc.Visible = False
        '
        'txtAEATEnvInterPerdExcFechaValida
        '
        Me.TryDataBinding(Me.txtAEATEnvInterPerdExcFechaValida, New System.Windows.Forms.Binding("Text", Me, "DateAndTimeOfValidationOfPerdidasExcesos", True))
        Me.txtAEATEnvInterPerdExcFechaValida.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterPerdExcFechaValida.Enabled = False
        Me.txtAEATEnvInterPerdExcFechaValida.Location = New System.Drawing.Point(602, 112)
        Me.txtAEATEnvInterPerdExcFechaValida.Name = "txtAEATEnvInterPerdExcFechaValida"
        Me.txtAEATEnvInterPerdExcFechaValida.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterPerdExcFechaValida.TabIndex = 27
        Me.txtAEATEnvInterPerdExcFechaValida.Visible = False
        '
        'txtAEATEnvInterPerdExcUltFich
        '
        Me.txtAEATEnvInterPerdExcUltFich.AcceptsReturn = True
        Me.TryDataBinding(Me.txtAEATEnvInterPerdExcUltFich, New System.Windows.Forms.Binding("Text", Me, "UltimoFicheroEnviadoPerdidasExcesos", True))
        Me.txtAEATEnvInterPerdExcUltFich.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterPerdExcUltFich.Enabled = False
        Me.txtAEATEnvInterPerdExcUltFich.Location = New System.Drawing.Point(602, 64)
        Me.txtAEATEnvInterPerdExcUltFich.Name = "txtAEATEnvInterPerdExcUltFich"
        Me.txtAEATEnvInterPerdExcUltFich.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterPerdExcUltFich.TabIndex = 26
        Me.txtAEATEnvInterPerdExcUltFich.Visible = False
        '
        'txtAEATEnvInterPerdExcMsgID
        '
        Me.txtAEATEnvInterPerdExcMsgID.AcceptsReturn = True
        Me.TryDataBinding(Me.txtAEATEnvInterPerdExcMsgID, New System.Windows.Forms.Binding("Text", Me, "UltimoMessageIdentifierPerdidasExcesos", True))
        Me.txtAEATEnvInterPerdExcMsgID.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterPerdExcMsgID.Enabled = False
        Me.txtAEATEnvInterPerdExcMsgID.Location = New System.Drawing.Point(602, 40)
        Me.txtAEATEnvInterPerdExcMsgID.Name = "txtAEATEnvInterPerdExcMsgID"
        Me.txtAEATEnvInterPerdExcMsgID.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterPerdExcMsgID.TabIndex = 25
        Me.txtAEATEnvInterPerdExcMsgID.Visible = False
        '
        'txtAEATEnvInterCambioDestCSV
        '
        Me.TryDataBinding(Me.txtAEATEnvInterCambioDestCSV, New System.Windows.Forms.Binding("Text", Me, "CertificadoElectronicoCambioDest", True))
        Me.txtAEATEnvInterCambioDestCSV.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterCambioDestCSV.Enabled = False
        Me.txtAEATEnvInterCambioDestCSV.Location = New System.Drawing.Point(296, 136)
        Me.txtAEATEnvInterCambioDestCSV.Name = "txtAEATEnvInterCambioDestCSV"
        Me.txtAEATEnvInterCambioDestCSV.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterCambioDestCSV.TabIndex = 24
        '
        'lblAEATEnvInterCancelacion
        '
        Me.lblAEATEnvInterCancelacion.Location = New System.Drawing.Point(449, 16)
        Me.lblAEATEnvInterCancelacion.Name = "lblAEATEnvInterCancelacion"
        Me.lblAEATEnvInterCancelacion.Size = New System.Drawing.Size(76, 13)
        Me.lblAEATEnvInterCancelacion.TabIndex = 23
        Me.lblAEATEnvInterCancelacion.Text = "Cancelación"
        Me.lblAEATEnvInterCancelacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAEATEnvInterEnvio
        '
        Me.lblAEATEnvInterEnvio.Location = New System.Drawing.Point(143, 16)
        Me.lblAEATEnvInterEnvio.Name = "lblAEATEnvInterEnvio"
        Me.lblAEATEnvInterEnvio.Size = New System.Drawing.Size(38, 13)
        Me.lblAEATEnvInterEnvio.TabIndex = 22
        Me.lblAEATEnvInterEnvio.Text = "Envío"
        Me.lblAEATEnvInterEnvio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAEATEnvInterCancelFechaValida
        '
        Me.TryDataBinding(Me.txtAEATEnvInterCancelFechaValida, New System.Windows.Forms.Binding("Text", Me, "DateAndTimeOfValidationOfCancellation", True))
        Me.txtAEATEnvInterCancelFechaValida.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterCancelFechaValida.Enabled = False
        Me.txtAEATEnvInterCancelFechaValida.Location = New System.Drawing.Point(449, 112)
        Me.txtAEATEnvInterCancelFechaValida.Name = "txtAEATEnvInterCancelFechaValida"
        Me.txtAEATEnvInterCancelFechaValida.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterCancelFechaValida.TabIndex = 21
        '
        'lblAEATEnvInterCSV
        '
        Me.lblAEATEnvInterCSV.Location = New System.Drawing.Point(8, 140)
        Me.lblAEATEnvInterCSV.Name = "lblAEATEnvInterCSV"
        Me.lblAEATEnvInterCSV.Size = New System.Drawing.Size(135, 13)
        Me.lblAEATEnvInterCSV.TabIndex = 18
        Me.lblAEATEnvInterCSV.Text = "Certificado Electrónico"
        Me.lblAEATEnvInterCSV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAEATEnvInterEnvCSV
        '
        Me.TryDataBinding(Me.txtAEATEnvInterEnvCSV, New System.Windows.Forms.Binding("Text", Me, "CertificadoElectronico", True))
        Me.txtAEATEnvInterEnvCSV.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterEnvCSV.Enabled = False
        Me.txtAEATEnvInterEnvCSV.Location = New System.Drawing.Point(143, 136)
        Me.txtAEATEnvInterEnvCSV.Name = "txtAEATEnvInterEnvCSV"
        Me.txtAEATEnvInterEnvCSV.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterEnvCSV.TabIndex = 19
        '
        'txtAEATEnvInterCancelUltFich
        '
        Me.txtAEATEnvInterCancelUltFich.AcceptsReturn = True
        Me.TryDataBinding(Me.txtAEATEnvInterCancelUltFich, New System.Windows.Forms.Binding("Text", Me, "UltimoFicheroEnviadoCancelacion", True))
        Me.txtAEATEnvInterCancelUltFich.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterCancelUltFich.Enabled = False
        Me.txtAEATEnvInterCancelUltFich.Location = New System.Drawing.Point(449, 64)
        Me.txtAEATEnvInterCancelUltFich.Name = "txtAEATEnvInterCancelUltFich"
        Me.txtAEATEnvInterCancelUltFich.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterCancelUltFich.TabIndex = 17
        '
        'txtAEATEnvInterCancelMsgID
        '
        Me.txtAEATEnvInterCancelMsgID.AcceptsReturn = True
        Me.TryDataBinding(Me.txtAEATEnvInterCancelMsgID, New System.Windows.Forms.Binding("Text", Me, "UltimoMessageIdentifierCancelacion", True))
        Me.txtAEATEnvInterCancelMsgID.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterCancelMsgID.Enabled = False
        Me.txtAEATEnvInterCancelMsgID.Location = New System.Drawing.Point(449, 40)
        Me.txtAEATEnvInterCancelMsgID.Name = "txtAEATEnvInterCancelMsgID"
        Me.txtAEATEnvInterCancelMsgID.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterCancelMsgID.TabIndex = 15
        '
        'lblAEATEnvInterUltFich
        '
        Me.lblAEATEnvInterUltFich.Location = New System.Drawing.Point(8, 68)
        Me.lblAEATEnvInterUltFich.Name = "lblAEATEnvInterUltFich"
        Me.lblAEATEnvInterUltFich.Size = New System.Drawing.Size(88, 13)
        Me.lblAEATEnvInterUltFich.TabIndex = 12
        Me.lblAEATEnvInterUltFich.Text = "Ultimo Fichero"
        Me.lblAEATEnvInterUltFich.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAEATEnvInterEnvUltFich
        '
        Me.txtAEATEnvInterEnvUltFich.AcceptsReturn = True
        Me.TryDataBinding(Me.txtAEATEnvInterEnvUltFich, New System.Windows.Forms.Binding("Text", Me, "UltimoFicheroEnviado", True))
        Me.txtAEATEnvInterEnvUltFich.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterEnvUltFich.Enabled = False
    End Sub
End Class
End Namespace
