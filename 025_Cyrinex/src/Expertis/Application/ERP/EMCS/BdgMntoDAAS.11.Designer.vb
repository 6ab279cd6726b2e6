Namespace Expertis.Application.ERP.EMCS
Partial Public Class BdgMntoDAAS

    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoDAAS))
        Dim GrdDAAAlbaranes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdDAAPedidos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbResultadoCancelacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbResultadoRecepcion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbResultadoRecepcionCab_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTipoEnvioDAA_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTipoDAA_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.txtAEATEnvInterEnvUltFich.Location = New System.Drawing.Point(143, 64)
        Me.txtAEATEnvInterEnvUltFich.Name = "txtAEATEnvInterEnvUltFich"
        Me.txtAEATEnvInterEnvUltFich.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterEnvUltFich.TabIndex = 13
        Me.lblAEATEnvInterMsgId.Location = New System.Drawing.Point(8, 44)
        Me.lblAEATEnvInterMsgId.Name = "lblAEATEnvInterMsgId"
        Me.lblAEATEnvInterMsgId.Size = New System.Drawing.Size(108, 13)
        Me.lblAEATEnvInterMsgId.TabIndex = 10
        Me.lblAEATEnvInterMsgId.Text = "MessageIdentifier"
        Me.lblAEATEnvInterMsgId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtAEATEnvInterEnvMsgID.AcceptsReturn = True
        Me.TryDataBinding(Me.txtAEATEnvInterEnvMsgID, New System.Windows.Forms.Binding("Text", Me, "UltimoMessageIdentifier", True))
        Me.txtAEATEnvInterEnvMsgID.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterEnvMsgID.Enabled = False
        Me.txtAEATEnvInterEnvMsgID.Location = New System.Drawing.Point(143, 40)
        Me.txtAEATEnvInterEnvMsgID.Name = "txtAEATEnvInterEnvMsgID"
        Me.txtAEATEnvInterEnvMsgID.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterEnvMsgID.TabIndex = 11
        Me.lblAEATEnvInterFechaValida.Location = New System.Drawing.Point(8, 116)
        Me.lblAEATEnvInterFechaValida.Name = "lblAEATEnvInterFechaValida"
        Me.lblAEATEnvInterFechaValida.Size = New System.Drawing.Size(101, 13)
        Me.lblAEATEnvInterFechaValida.TabIndex = 8
        Me.lblAEATEnvInterFechaValida.Text = "Fecha Validación"
        Me.lblAEATEnvInterFechaValida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TryDataBinding(Me.txtAEATEnvInterEnvFechaValida, New System.Windows.Forms.Binding("Text", Me, "DateAndTimeOfValidationOfEaad", True))
        Me.txtAEATEnvInterEnvFechaValida.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterEnvFechaValida.Enabled = False
        Me.txtAEATEnvInterEnvFechaValida.Location = New System.Drawing.Point(143, 112)
        Me.txtAEATEnvInterEnvFechaValida.Name = "txtAEATEnvInterEnvFechaValida"
        Me.txtAEATEnvInterEnvFechaValida.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterEnvFechaValida.TabIndex = 9
        Me.lblAEATEnvInterARC.Location = New System.Drawing.Point(8, 92)
        Me.lblAEATEnvInterARC.Name = "lblAEATEnvInterARC"
        Me.lblAEATEnvInterARC.Size = New System.Drawing.Size(117, 13)
        Me.lblAEATEnvInterARC.TabIndex = 6
        Me.lblAEATEnvInterARC.Text = "AadReferenceCode"
        Me.lblAEATEnvInterARC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TryDataBinding(Me.txtAEATEnvInterEnvARC, New System.Windows.Forms.Binding("Text", Me, "AadReferenceCode", True))
        Me.txtAEATEnvInterEnvARC.DisabledBackColor = System.Drawing.Color.White
        Me.txtAEATEnvInterEnvARC.Enabled = False
        Me.txtAEATEnvInterEnvARC.Location = New System.Drawing.Point(143, 88)
        Me.txtAEATEnvInterEnvARC.Name = "txtAEATEnvInterEnvARC"
        Me.txtAEATEnvInterEnvARC.Size = New System.Drawing.Size(148, 21)
        Me.txtAEATEnvInterEnvARC.TabIndex = 7
        '
        'UiTabDaaAlbaranes
        '
        Me.UiTabDaaAlbaranes.Controls.Add(Me.SplitSeguimiento)
        Me.UiTabDaaAlbaranes.Key = "tbOrigenes"
        Me.UiTabDaaAlbaranes.Location = New System.Drawing.Point(1, 21)
        Me.UiTabDaaAlbaranes.Name = "UiTabDaaAlbaranes"
        Me.UiTabDaaAlbaranes.Size = New System.Drawing.Size(758, 461)
        Me.UiTabDaaAlbaranes.TabStop = True
        Me.UiTabDaaAlbaranes.Text = "Seguimiento Expertis"
        '
        'SplitSeguimiento
        '
        Me.SplitSeguimiento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitSeguimiento.Location = New System.Drawing.Point(0, 0)
        Me.SplitSeguimiento.Name = "SplitSeguimiento"
        '
        'SplitSeguimiento.Panel1
        '
        Me.SplitSeguimiento.Panel1.Controls.Add(Me.GrdDAAAlbaranes)
        '
        'SplitSeguimiento.Panel2
        '
        Me.SplitSeguimiento.Panel2.Controls.Add(Me.GrdDAAPedidos)
        Me.SplitSeguimiento.Size = New System.Drawing.Size(758, 461)
        Me.SplitSeguimiento.SplitterDistance = 367
        Me.SplitSeguimiento.TabIndex = 2
        '
        'GrdDAAAlbaranes
        '
        Me.GrdDAAAlbaranes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdDAAAlbaranes.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdDAAAlbaranes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GrdDAAAlbaranes_DesignTimeLayout.LayoutString = resources.GetString("GrdDAAAlbaranes_DesignTimeLayout.LayoutString")
        Me.GrdDAAAlbaranes.DesignTimeLayout = GrdDAAAlbaranes_DesignTimeLayout
        Me.GrdDAAAlbaranes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdDAAAlbaranes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdDAAAlbaranes.EntityName = "BdgDAAOrigenes"
        Me.GrdDAAAlbaranes.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdDAAAlbaranes.Location = New System.Drawing.Point(0, 0)
        Me.GrdDAAAlbaranes.Name = "GrdDAAAlbaranes"
        Me.GrdDAAAlbaranes.PrimaryDataFields = "IDDAA"
        Me.GrdDAAAlbaranes.SecondaryDataFields = "IDDAA"
        Me.GrdDAAAlbaranes.Size = New System.Drawing.Size(367, 461)
        Me.GrdDAAAlbaranes.TabIndex = 1
        Me.GrdDAAAlbaranes.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdDAAAlbaranes.ViewName = "vfrmMntoDaaOrigenesAlbaranes"
        '
        'GrdDAAPedidos
        '
        Me.GrdDAAPedidos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdDAAPedidos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdDAAPedidos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GrdDAAPedidos_DesignTimeLayout.LayoutString = resources.GetString("GrdDAAPedidos_DesignTimeLayout.LayoutString")
        Me.GrdDAAPedidos.DesignTimeLayout = GrdDAAPedidos_DesignTimeLayout
        Me.GrdDAAPedidos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdDAAPedidos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdDAAPedidos.EntityName = "BdgDAAOrigenes"
        Me.GrdDAAPedidos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdDAAPedidos.Location = New System.Drawing.Point(0, 0)
        Me.GrdDAAPedidos.Name = "GrdDAAPedidos"
        Me.GrdDAAPedidos.PrimaryDataFields = "IDDaa"
        Me.GrdDAAPedidos.SecondaryDataFields = "IDDAA"
        Me.GrdDAAPedidos.Size = New System.Drawing.Size(387, 461)
        Me.GrdDAAPedidos.TabIndex = 0
        Me.GrdDAAPedidos.ViewName = "vfrmMntoDaaOrigenesPedidos"
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.FraRecepcion)
        Me.UiTabPage1.Controls.Add(Me.FraCancelacion)
        Me.UiTabPage1.Key = "tbRecepcion"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(758, 461)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Recepción"
        '
        'FraRecepcion
        '
        Me.FraRecepcion.Controls.Add(Me.FraInfoComplRecepcion)
        Me.FraRecepcion.Controls.Add(Me.pnlInfoRecepcion)
        Me.FraRecepcion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraRecepcion.Location = New System.Drawing.Point(0, 0)
        Me.FraRecepcion.Name = "FraRecepcion"
        Me.FraRecepcion.Size = New System.Drawing.Size(758, 218)
        Me.FraRecepcion.TabIndex = 0
        Me.FraRecepcion.TabStop = False
        Me.FraRecepcion.Text = "Información de la Recepción"
        '
        'FraInfoComplRecepcion
        '
        Me.FraInfoComplRecepcion.Controls.Add(Me.txtInfoComplementariaRecep)
        Me.FraInfoComplRecepcion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraInfoComplRecepcion.Location = New System.Drawing.Point(3, 81)
        Me.FraInfoComplRecepcion.Name = "FraInfoComplRecepcion"
        Me.FraInfoComplRecepcion.Size = New System.Drawing.Size(752, 134)
        Me.FraInfoComplRecepcion.TabIndex = 0
        Me.FraInfoComplRecepcion.TabStop = False
        Me.FraInfoComplRecepcion.Text = "Información Complementaria"
        '
        'txtInfoComplementariaRecep
        '
        Me.TryDataBinding(Me.txtInfoComplementariaRecep, New System.Windows.Forms.Binding("Text", Me, "InformacionComplementaria", True))
        Me.txtInfoComplementariaRecep.DisabledBackColor = System.Drawing.Color.White
        Me.txtInfoComplementariaRecep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInfoComplementariaRecep.Location = New System.Drawing.Point(3, 17)
        Me.txtInfoComplementariaRecep.Multiline = True
        Me.txtInfoComplementariaRecep.Name = "txtInfoComplementariaRecep"
        Me.txtInfoComplementariaRecep.ReadOnly = True
        Me.txtInfoComplementariaRecep.Size = New System.Drawing.Size(746, 114)
        Me.txtInfoComplementariaRecep.TabIndex = 0
        '
        'pnlInfoRecepcion
        '
        Me.pnlInfoRecepcion.Controls.Add(Me.cmbResultadoRecepcion)
        Me.pnlInfoRecepcion.Controls.Add(Me.lblResultadoRecepcion)
        Me.pnlInfoRecepcion.Controls.Add(Me.clbFechaRecepcion)
        Me.pnlInfoRecepcion.Controls.Add(Me.lblFechaRecepcion)
        Me.pnlInfoRecepcion.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlInfoRecepcion.Location = New System.Drawing.Point(3, 17)
        Me.pnlInfoRecepcion.Name = "pnlInfoRecepcion"
        Me.pnlInfoRecepcion.Size = New System.Drawing.Size(752, 64)
        Me.pnlInfoRecepcion.TabIndex = 1
        '
        'cmbResultadoRecepcion
        '
        Me.TryDataBinding(Me.cmbResultadoRecepcion, New System.Windows.Forms.Binding("Value", Me, "ResultadoRecepcion", True))
        cmbResultadoRecepcion_DesignTimeLayout.LayoutString = resources.GetString("cmbResultadoRecepcion_DesignTimeLayout.LayoutString")
        Me.cmbResultadoRecepcion.DesignTimeLayout = cmbResultadoRecepcion_DesignTimeLayout
        Me.cmbResultadoRecepcion.DisabledBackColor = System.Drawing.Color.White
        Me.cmbResultadoRecepcion.DisplayMember = "DescCodigo"
        Me.cmbResultadoRecepcion.Location = New System.Drawing.Point(151, 33)
        Me.cmbResultadoRecepcion.Name = "cmbResultadoRecepcion"
        Me.cmbResultadoRecepcion.ReadOnly = True
        Me.cmbResultadoRecepcion.SelectedIndex = -1
        Me.cmbResultadoRecepcion.SelectedItem = Nothing
        Me.cmbResultadoRecepcion.Size = New System.Drawing.Size(363, 21)
        Me.cmbResultadoRecepcion.TabIndex = 1
        Me.cmbResultadoRecepcion.ValueMember = "IDCodigo"
        '
        'lblResultadoRecepcion
        '
        Me.lblResultadoRecepcion.Location = New System.Drawing.Point(5, 37)
        Me.lblResultadoRecepcion.Name = "lblResultadoRecepcion"
        Me.lblResultadoRecepcion.Size = New System.Drawing.Size(125, 13)
        Me.lblResultadoRecepcion.TabIndex = 60
        Me.lblResultadoRecepcion.Text = "Resultado Recepción"
        Me.lblResultadoRecepcion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'clbFechaRecepcion
        '
        Me.TryDataBinding(Me.clbFechaRecepcion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaRecepcion", True))
        Me.clbFechaRecepcion.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaRecepcion.Location = New System.Drawing.Point(151, 7)
        Me.clbFechaRecepcion.Name = "clbFechaRecepcion"
        Me.clbFechaRecepcion.ReadOnly = True
        Me.clbFechaRecepcion.Size = New System.Drawing.Size(118, 21)
        Me.clbFechaRecepcion.TabIndex = 0
        '
        'lblFechaRecepcion
        '
        Me.lblFechaRecepcion.Location = New System.Drawing.Point(5, 11)
        Me.lblFechaRecepcion.Name = "lblFechaRecepcion"
        Me.lblFechaRecepcion.Size = New System.Drawing.Size(102, 13)
        Me.lblFechaRecepcion.TabIndex = 54
        Me.lblFechaRecepcion.Text = "Fecha Recepción"
        '
        'FraCancelacion
        '
        Me.FraCancelacion.Controls.Add(Me.FraInforComplementariaCancel)
        Me.FraCancelacion.Controls.Add(Me.pnlCancelacion)
        Me.FraCancelacion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraCancelacion.Location = New System.Drawing.Point(0, 218)
        Me.FraCancelacion.Name = "FraCancelacion"
        Me.FraCancelacion.Size = New System.Drawing.Size(758, 243)
        Me.FraCancelacion.TabIndex = 1
        Me.FraCancelacion.TabStop = False
        Me.FraCancelacion.Text = "Información de la Cancelación"
        '
        'FraInforComplementariaCancel
        '
        Me.FraInforComplementariaCancel.Controls.Add(Me.txtInfoComplementariaCancel)
        Me.FraInforComplementariaCancel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraInforComplementariaCancel.Location = New System.Drawing.Point(3, 85)
        Me.FraInforComplementariaCancel.Name = "FraInforComplementariaCancel"
        Me.FraInforComplementariaCancel.Size = New System.Drawing.Size(752, 155)
        Me.FraInforComplementariaCancel.TabIndex = 1
        Me.FraInforComplementariaCancel.TabStop = False
        Me.FraInforComplementariaCancel.Text = "Información Complementaria"
        '
        'txtInfoComplementariaCancel
        '
        Me.TryDataBinding(Me.txtInfoComplementariaCancel, New System.Windows.Forms.Binding("Text", Me, "InformacionComplementariaCancel", True))
        Me.txtInfoComplementariaCancel.DisabledBackColor = System.Drawing.Color.White
        Me.txtInfoComplementariaCancel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInfoComplementariaCancel.Location = New System.Drawing.Point(3, 17)
        Me.txtInfoComplementariaCancel.Multiline = True
        Me.txtInfoComplementariaCancel.Name = "txtInfoComplementariaCancel"
        Me.txtInfoComplementariaCancel.ReadOnly = True
        Me.txtInfoComplementariaCancel.Size = New System.Drawing.Size(746, 135)
        Me.txtInfoComplementariaCancel.TabIndex = 0
        '
        'pnlCancelacion
        '
        Me.pnlCancelacion.Controls.Add(Me.clbFechaCancelacion)
        Me.pnlCancelacion.Controls.Add(Me.lblFechaCancelacion)
        Me.pnlCancelacion.Controls.Add(Me.cmbResultadoCancelacion)
        Me.pnlCancelacion.Controls.Add(Me.lblResultadoCancelacion)
        Me.pnlCancelacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCancelacion.Location = New System.Drawing.Point(3, 17)
        Me.pnlCancelacion.Name = "pnlCancelacion"
        Me.pnlCancelacion.Size = New System.Drawing.Size(752, 68)
        Me.pnlCancelacion.TabIndex = 2
        '
        'clbFechaCancelacion
        '
        Me.TryDataBinding(Me.clbFechaCancelacion, New System.Windows.Forms.Binding("BindableValue", Me, "DateAndTimeOfValidationOfCancellationRc", True))
        Me.clbFechaCancelacion.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaCancelacion.Location = New System.Drawing.Point(146, 12)
        Me.clbFechaCancelacion.Name = "clbFechaCancelacion"
        Me.clbFechaCancelacion.ReadOnly = True
        Me.clbFechaCancelacion.Size = New System.Drawing.Size(118, 21)
        Me.clbFechaCancelacion.TabIndex = 63
        '
        'lblFechaCancelacion
        '
        Me.lblFechaCancelacion.Location = New System.Drawing.Point(6, 16)
        Me.lblFechaCancelacion.Name = "lblFechaCancelacion"
        Me.lblFechaCancelacion.Size = New System.Drawing.Size(113, 13)
        Me.lblFechaCancelacion.TabIndex = 64
        Me.lblFechaCancelacion.Text = "Fecha Cancelación"
        '
        'cmbResultadoCancelacion
        '
        Me.TryDataBinding(Me.cmbResultadoCancelacion, New System.Windows.Forms.Binding("Value", Me, "ResultadoCancelacion", True))
        cmbResultadoCancelacion_DesignTimeLayout.LayoutString = resources.GetString("cmbResultadoCancelacion_DesignTimeLayout.LayoutString")
        Me.cmbResultadoCancelacion.DesignTimeLayout = cmbResultadoCancelacion_DesignTimeLayout
        Me.cmbResultadoCancelacion.DisabledBackColor = System.Drawing.Color.White
        Me.cmbResultadoCancelacion.DisplayMember = "DescCodigo"
        Me.cmbResultadoCancelacion.Location = New System.Drawing.Point(146, 39)
        Me.cmbResultadoCancelacion.Name = "cmbResultadoCancelacion"
        Me.cmbResultadoCancelacion.ReadOnly = True
        Me.cmbResultadoCancelacion.SelectedIndex = -1
        Me.cmbResultadoCancelacion.SelectedItem = Nothing
        Me.cmbResultadoCancelacion.Size = New System.Drawing.Size(363, 21)
        Me.cmbResultadoCancelacion.TabIndex = 61
        Me.cmbResultadoCancelacion.ValueMember = "IDCodigo"
        '
        'lblResultadoCancelacion
        '
        Me.lblResultadoCancelacion.Location = New System.Drawing.Point(6, 43)
        Me.lblResultadoCancelacion.Name = "lblResultadoCancelacion"
        Me.lblResultadoCancelacion.Size = New System.Drawing.Size(136, 13)
        Me.lblResultadoCancelacion.TabIndex = 62
        Me.lblResultadoCancelacion.Text = "Resultado Cancelación"
        Me.lblResultadoCancelacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmComun
        '
        Me.frmComun.Controls.Add(Me.lblRecepcion)
        Me.frmComun.Controls.Add(Me.lblCancelado)
        Me.frmComun.Controls.Add(Me.cmbResultadoRecepcionCab)
        Me.frmComun.Controls.Add(Me.lblResultadoRecepcionCab)
        Me.frmComun.Controls.Add(Me.cbxTipoEnvioDAA)
        Me.frmComun.Controls.Add(Me.cbxTipoDAA)
        Me.frmComun.Controls.Add(Me.lblARCInterno)
        Me.frmComun.Controls.Add(Me.txtARCInterno)
        Me.frmComun.Controls.Add(Me.chkTestEMCSInterno)
        Me.frmComun.Controls.Add(Me.txtNDAA)
        Me.frmComun.Controls.Add(Me.lblNDAAInterno)
        Me.frmComun.Controls.Add(Me.lblTipoDAAInterno)
        Me.frmComun.Controls.Add(Me.lblTipoEnvioInterno)
        Me.frmComun.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmComun.Location = New System.Drawing.Point(0, 27)
        Me.frmComun.Name = "frmComun"
        Me.frmComun.Size = New System.Drawing.Size(760, 66)
        Me.frmComun.TabIndex = 14
        Me.frmComun.TabStop = False
        '
        'lblRecepcion
        '
        Me.lblRecepcion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRecepcion.AutoSize = True
        Me.lblRecepcion.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecepcion.ForeColor = System.Drawing.Color.DarkRed
        Me.lblRecepcion.Location = New System.Drawing.Point(474, 10)
        Me.lblRecepcion.Name = "lblRecepcion"
        Me.lblRecepcion.Size = New System.Drawing.Size(135, 23)
        Me.lblRecepcion.TabIndex = 65
        Me.lblRecepcion.Text = "RECEPCION"
        Me.lblRecepcion.Visible = False
        '
        'lblCancelado
        '
        Me.lblCancelado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCancelado.AutoSize = True
        Me.lblCancelado.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelado.ForeColor = System.Drawing.Color.DarkRed
        Me.lblCancelado.Location = New System.Drawing.Point(610, 10)
        Me.lblCancelado.Name = "lblCancelado"
        Me.lblCancelado.Size = New System.Drawing.Size(141, 23)
        Me.lblCancelado.TabIndex = 64
        Me.lblCancelado.Text = "CANCELADO"
        Me.lblCancelado.Visible = False
        '
        'cmbResultadoRecepcionCab
        '
        Me.TryDataBinding(Me.cmbResultadoRecepcionCab, New System.Windows.Forms.Binding("Value", Me, "ResultadoRecepcion", True))
        cmbResultadoRecepcionCab_DesignTimeLayout.LayoutString = resources.GetString("cmbResultadoRecepcionCab_DesignTimeLayout.LayoutString")
        Me.cmbResultadoRecepcionCab.DesignTimeLayout = cmbResultadoRecepcionCab_DesignTimeLayout
        Me.cmbResultadoRecepcionCab.DisabledBackColor = System.Drawing.Color.White
        Me.cmbResultadoRecepcionCab.DisplayMember = "DescCodigo"
        Me.cmbResultadoRecepcionCab.Location = New System.Drawing.Point(551, 36)
        Me.cmbResultadoRecepcionCab.Name = "cmbResultadoRecepcionCab"
        Me.cmbResultadoRecepcionCab.ReadOnly = True
        Me.cmbResultadoRecepcionCab.SelectedIndex = -1
        Me.cmbResultadoRecepcionCab.SelectedItem = Nothing
        Me.cmbResultadoRecepcionCab.Size = New System.Drawing.Size(201, 21)
        Me.cmbResultadoRecepcionCab.TabIndex = 5
        Me.cmbResultadoRecepcionCab.ValueMember = "IDCodigo"
        '
        'lblResultadoRecepcionCab
        '
        Me.lblResultadoRecepcionCab.Location = New System.Drawing.Point(421, 40)
        Me.lblResultadoRecepcionCab.Name = "lblResultadoRecepcionCab"
        Me.lblResultadoRecepcionCab.Size = New System.Drawing.Size(125, 13)
        Me.lblResultadoRecepcionCab.TabIndex = 62
        Me.lblResultadoRecepcionCab.Text = "Resultado Recepción"
        Me.lblResultadoRecepcionCab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxTipoEnvioDAA
        '
        Me.TryDataBinding(Me.cbxTipoEnvioDAA, New System.Windows.Forms.Binding("Value", Me, "TipoEnvioDAA", True))
        cbxTipoEnvioDAA_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoEnvioDAA_DesignTimeLayout.LayoutString")
        Me.cbxTipoEnvioDAA.DesignTimeLayout = cbxTipoEnvioDAA_DesignTimeLayout
        Me.cbxTipoEnvioDAA.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoEnvioDAA.DisplayMember = "Text"
        Me.cbxTipoEnvioDAA.Location = New System.Drawing.Point(274, 36)
        Me.cbxTipoEnvioDAA.Name = "cbxTipoEnvioDAA"
        Me.cbxTipoEnvioDAA.SelectedIndex = -1
        Me.cbxTipoEnvioDAA.SelectedItem = Nothing
        Me.cbxTipoEnvioDAA.Size = New System.Drawing.Size(134, 21)
        Me.cbxTipoEnvioDAA.TabIndex = 3
        '
        'cbxTipoDAA
        '
        Me.TryDataBinding(Me.cbxTipoDAA, New System.Windows.Forms.Binding("Value", Me, "TipoDAA", True))
        cbxTipoDAA_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoDAA_DesignTimeLayout.LayoutString")
        Me.cbxTipoDAA.DesignTimeLayout = cbxTipoDAA_DesignTimeLayout
        Me.cbxTipoDAA.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoDAA.DisplayMember = "Text"
        Me.cbxTipoDAA.Location = New System.Drawing.Point(274, 13)
        Me.cbxTipoDAA.Name = "cbxTipoDAA"
        Me.cbxTipoDAA.SelectedIndex = -1
        Me.cbxTipoDAA.SelectedItem = Nothing
        Me.cbxTipoDAA.Size = New System.Drawing.Size(134, 21)
        Me.cbxTipoDAA.TabIndex = 2
        '
        'lblARCInterno
        '
        Me.lblARCInterno.Location = New System.Drawing.Point(11, 40)
        Me.lblARCInterno.Name = "lblARCInterno"
        Me.lblARCInterno.Size = New System.Drawing.Size(32, 13)
        Me.lblARCInterno.TabIndex = 34
        Me.lblARCInterno.Text = "ARC"
        Me.lblARCInterno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtARCInterno
        '
        Me.TryDataBinding(Me.txtARCInterno, New System.Windows.Forms.Binding("Text", Me, "AadReferenceCode", True))
        Me.txtARCInterno.DisabledBackColor = System.Drawing.Color.White
        Me.txtARCInterno.Enabled = False
        Me.txtARCInterno.Location = New System.Drawing.Point(66, 36)
        Me.txtARCInterno.Name = "txtARCInterno"
        Me.txtARCInterno.Size = New System.Drawing.Size(122, 21)
        Me.txtARCInterno.TabIndex = 1
        '
        'chkTestEMCSInterno
        '
        Me.TryDataBinding(Me.chkTestEMCSInterno, New System.Windows.Forms.Binding("BindableValue", Me, "TestEMCS", True))
        Me.chkTestEMCSInterno.Location = New System.Drawing.Point(421, 13)
        Me.chkTestEMCSInterno.Name = "chkTestEMCSInterno"
        Me.chkTestEMCSInterno.Size = New System.Drawing.Size(97, 23)
        Me.chkTestEMCSInterno.TabIndex = 4
        Me.chkTestEMCSInterno.Text = "Modo Test"
        '
        'txtNDAA
        '
        Me.TryDataBinding(Me.txtNDAA, New System.Windows.Forms.Binding("Text", Me, "NDaa", True))
        Me.txtNDAA.DisabledBackColor = System.Drawing.Color.White
        Me.txtNDAA.Enabled = False
        Me.txtNDAA.Location = New System.Drawing.Point(66, 13)
        Me.txtNDAA.Name = "txtNDAA"
        Me.txtNDAA.ReadOnly = True
        Me.txtNDAA.Size = New System.Drawing.Size(122, 21)
        Me.txtNDAA.TabIndex = 0
        '
        'lblNDAAInterno
        '
        Me.lblNDAAInterno.Location = New System.Drawing.Point(11, 17)
        Me.lblNDAAInterno.Name = "lblNDAAInterno"
        Me.lblNDAAInterno.Size = New System.Drawing.Size(50, 13)
        Me.lblNDAAInterno.TabIndex = 32
        Me.lblNDAAInterno.Text = "Nº DAA"
        Me.lblNDAAInterno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTipoDAAInterno
        '
        Me.lblTipoDAAInterno.Location = New System.Drawing.Point(201, 17)
        Me.lblTipoDAAInterno.Name = "lblTipoDAAInterno"
        Me.lblTipoDAAInterno.Size = New System.Drawing.Size(60, 13)
        Me.lblTipoDAAInterno.TabIndex = 22
        Me.lblTipoDAAInterno.Text = "Tipo DAA"
        Me.lblTipoDAAInterno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTipoEnvioInterno
        '
        Me.lblTipoEnvioInterno.Location = New System.Drawing.Point(201, 37)
        Me.lblTipoEnvioInterno.Name = "lblTipoEnvioInterno"
        Me.lblTipoEnvioInterno.Size = New System.Drawing.Size(66, 13)
        Me.lblTipoEnvioInterno.TabIndex = 30
        Me.lblTipoEnvioInterno.Text = "Tipo Envío"
        Me.lblTipoEnvioInterno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(192, 74)
        Me.TabPage1.TabStop = True
        Me.TabPage1.Text = "TabPage1"
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(192, 74)
        Me.TabPage2.TabStop = True
        Me.TabPage2.Text = "TabPage2"
        '
        'LblTipoExpedidorDocumento
        '
        Me.LblTipoExpedidorDocumento.Location = New System.Drawing.Point(432, 40)
        Me.LblTipoExpedidorDocumento.Name = "LblTipoExpedidorDocumento"
        Me.LblTipoExpedidorDocumento.Size = New System.Drawing.Size(158, 17)
        Me.LblTipoExpedidorDocumento.TabIndex = 8
        Me.LblTipoExpedidorDocumento.Text = "Tipo Expedidor Documento"
        Me.LblTipoExpedidorDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlModoPruebas
        '
        Me.pnlModoPruebas.Controls.Add(Me.lblModoPruebas)
        Me.pnlModoPruebas.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlModoPruebas.Location = New System.Drawing.Point(0, 0)
        Me.pnlModoPruebas.Name = "pnlModoPruebas"
        Me.pnlModoPruebas.Size = New System.Drawing.Size(760, 27)
        Me.pnlModoPruebas.TabIndex = 6
        '
        'lblModoPruebas
        '
        Me.lblModoPruebas.Location = New System.Drawing.Point(6, 7)
        Me.lblModoPruebas.Name = "lblModoPruebas"
        Me.lblModoPruebas.Size = New System.Drawing.Size(194, 13)
        Me.lblModoPruebas.TabIndex = 0
        Me.lblModoPruebas.Text = "ENTORNO DE PRUEBAS DE AEAT"
        '
        'BdgMntoDAAS
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(768, 649)
        Me.EntityName = "BdgDAACabecera"
        Me.Name = "BdgMntoDAAS"
        Me.NavigationFields = "NDaa"
        Me.Text = "BdgMntoDAAS"
        Me.ViewName = "tbDaaCabecera"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlLin.ResumeLayout(False)
        CType(Me.TabsDAAs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabsDAAs.ResumeLayout(False)
        Me.UiTbInterno.ResumeLayout(False)
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.TabPageExpedicion.ResumeLayout(False)
        Me.fraTipoPresentacionInterno.ResumeLayout(False)
        Me.fraImportacionInterno.ResumeLayout(False)
        Me.fraImportacionInterno.PerformLayout()
        Me.fraDatosExpedicionInterno.ResumeLayout(False)
        Me.fraDatosExpedicionInterno.PerformLayout()
        CType(Me.cmbTipoDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCodigoAduanaDespachoInterno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbRegimenFiscal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraOperadorExpedidorInterno.ResumeLayout(False)
        Me.fraOperadorExpedidorInterno.PerformLayout()
        Me.TabPageDatosDestino.ResumeLayout(False)
        Me.fraDatosOrgani.ResumeLayout(False)
        Me.fraDatosOrgani.PerformLayout()
        CType(Me.CmbTipoOrganismo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraDatosExporatcion.ResumeLayout(False)
        Me.fraDatosExporatcion.PerformLayout()
        CType(Me.cmbCodigoAduana, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraOperadorDestinatario.ResumeLayout(False)
        Me.fraOperadorDestinatario.PerformLayout()
        CType(Me.cmbTipoDestino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageTransporte.ResumeLayout(False)
        Me.FrmInternoTransporte.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.GridDetallesTransporteInterno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraOrganizadorTransporte.ResumeLayout(False)
        Me.fraOrganizadorTransporte.PerformLayout()
        Me.fraTransporte.ResumeLayout(False)
        Me.fraTransporte.PerformLayout()
        CType(Me.cbxModoTransporteInterno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbOrganizadorTransporte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDocumentos.ResumeLayout(False)
        Me.fraAutoridadAgroalimentaria.ResumeLayout(False)
        Me.fraAutoridadAgroalimentaria.PerformLayout()
        CType(Me.cmbCesionInformacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbAutCompDestino, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbAutCompExpedicion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraDocumentoCertificado.ResumeLayout(False)
        CType(Me.GridDocsCertificados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageCancelacion.ResumeLayout(False)
        Me.frmInternoCancelacion.ResumeLayout(False)
        Me.frmInternoCancelacion.PerformLayout()
        CType(Me.cmbCodigoCancelacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTbCEE.ResumeLayout(False)
        CType(Me.TabCEE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCEE.ResumeLayout(False)
        Me.UiTbDatosExpedicion.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.FrmCEEPresentacionDiferida.ResumeLayout(False)
        Me.FrmCEEAduanaImportacion.ResumeLayout(False)
        Me.FrmCEEAduanaImportacion.PerformLayout()
        CType(Me.cmbCodigoAduanaDespachoIntra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCEEDua.ResumeLayout(False)
        Me.FrmCEEDua.PerformLayout()
        Me.FrmCEEDatosExpedicion.ResumeLayout(False)
        Me.FrmCEEDatosExpedicion.PerformLayout()
        CType(Me.cbxTipoExpedidorDocumentoIntra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCEEOficinaExpedicion.ResumeLayout(False)
        Me.FrmCEEOficinaExpedicion.PerformLayout()
        CType(Me.cmbCodigoAduanaImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCEELugarExpedicion.ResumeLayout(False)
        Me.FrmCEELugarExpedicion.PerformLayout()
        Me.FrmCEEExpedidor.ResumeLayout(False)
        Me.FrmCEEExpedidor.PerformLayout()
        Me.UiTbDatosDestino.ResumeLayout(False)
        Me.FrmCEEAduanaExportacion.ResumeLayout(False)
        Me.FrmCEEAduanaExportacion.PerformLayout()
        CType(Me.cbxCodigoAduanaIntra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCEELugarEntrega.ResumeLayout(False)
        Me.FrmCEELugarEntrega.PerformLayout()
        Me.FrmCEEComplementarioDestinatario.ResumeLayout(False)
        Me.FrmCEEComplementarioDestinatario.PerformLayout()
        Me.FrmCEEDestinatario.ResumeLayout(False)
        Me.FrmCEEDestinatario.PerformLayout()
        CType(Me.cbxTipoDestino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTbGarantia.ResumeLayout(False)
        Me.FrmCEEOperadorGarante.ResumeLayout(False)
        Me.FrmCEEOperadorGarante.PerformLayout()
        Me.FrmCEEGarantiaCirculacion.ResumeLayout(False)
        Me.FrmCEEGarantiaCirculacion.PerformLayout()
        CType(Me.cbxTipoGaranteIntra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTbTransporte.ResumeLayout(False)
        Me.FrmCEEDetallesTransporte.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.GridDetallesTransporte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCEEPrimerTransportista.ResumeLayout(False)
        Me.FrmCEEPrimerTransportista.PerformLayout()
        Me.FrmCEEOrganizadorTransporte.ResumeLayout(False)
        Me.FrmCEEOrganizadorTransporte.PerformLayout()
        Me.FrmCEETransporte.ResumeLayout(False)
        Me.FrmCEETransporte.PerformLayout()
        CType(Me.cbxModoTransporteIntra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxOrganizacionTransporteIntra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTbDocumentos.ResumeLayout(False)
        Me.FrmCEEDocumentoCertificado.ResumeLayout(False)
        CType(Me.GridDetallesDocumentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTbCancelacion.ResumeLayout(False)
        Me.FrmCEECancelacion.ResumeLayout(False)
        Me.FrmCEECancelacion.PerformLayout()
        CType(Me.cmbCodigoCancelacionIntra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTbPerdidasExcesos.ResumeLayout(False)
        Me.FrmCEEPerdidasExcesos.ResumeLayout(False)
        Me.FrmCEEPerdidasExcesos.PerformLayout()
        Me.FrmCEECabecera.ResumeLayout(False)
        Me.FrmCEECabecera.PerformLayout()
        CType(Me.cbxLenguaDatosIntra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTipoInformacionIntra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabDaaLineas.ResumeLayout(False)
        CType(Me.GrdDaaLineas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.pnlInterno.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        CType(Me.GridLineaOperacionInter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        CType(Me.GridLineaPaqueteInterno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        CType(Me.GridLineaPaqueteExterno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCEE.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        CType(Me.GridLineaOperacionIntra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame5.ResumeLayout(False)
        CType(Me.GridLineaPaqueteIntra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UITbControlCEE.ResumeLayout(False)
        Me.SplitContainerEMCSControl.Panel1.ResumeLayout(False)
        Me.SplitContainerEMCSControl.Panel2.ResumeLayout(False)
        Me.SplitContainerEMCSControl.ResumeLayout(False)
        Me.FraBandejaSalida.ResumeLayout(False)
        CType(Me.GrdControlCEE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraBandejaEntrada.ResumeLayout(False)
        CType(Me.GridBandejaEntrada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSeguimientoAEAT.ResumeLayout(False)
        Me.FraRecepcionesAEAT.ResumeLayout(False)
        Me.FraRecepcionesAEAT.PerformLayout()
        Me.fraEnviosAEAT.ResumeLayout(False)
        Me.fraEnviosAEAT.PerformLayout()
        Me.UiTabDaaAlbaranes.ResumeLayout(False)
        Me.SplitSeguimiento.Panel1.ResumeLayout(False)
        Me.SplitSeguimiento.Panel2.ResumeLayout(False)
        Me.SplitSeguimiento.ResumeLayout(False)
        CType(Me.GrdDAAAlbaranes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdDAAPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage1.ResumeLayout(False)
        Me.FraRecepcion.ResumeLayout(False)
        Me.FraInfoComplRecepcion.ResumeLayout(False)
        Me.FraInfoComplRecepcion.PerformLayout()
        Me.pnlInfoRecepcion.ResumeLayout(False)
        Me.pnlInfoRecepcion.PerformLayout()
        CType(Me.cmbResultadoRecepcion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraCancelacion.ResumeLayout(False)
        Me.FraInforComplementariaCancel.ResumeLayout(False)
        Me.FraInforComplementariaCancel.PerformLayout()
        Me.pnlCancelacion.ResumeLayout(False)
        Me.pnlCancelacion.PerformLayout()
        CType(Me.cmbResultadoCancelacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmComun.ResumeLayout(False)
        Me.frmComun.PerformLayout()
        CType(Me.cmbResultadoRecepcionCab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTipoEnvioDAA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTipoDAA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlModoPruebas.ResumeLayout(False)
        Me.pnlModoPruebas.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
