Partial Class MntoFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFicherosDeclaracionDatos))
        '
        'ntxtGastoCuotaSoportadaRED
        '
        Me.ntxtGastoCuotaSoportadaRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoCuotaSoportadaRED.TabIndex = 4
        Me.ntxtGastoCuotaSoportadaRED.Tag = "BizkaiaGastoCuotaSopor"
        Me.TryDataBinding(Me.ntxtGastoCuotaDeducibleSRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoCuotaDeducibleSRED", True))
        Me.ntxtGastoCuotaDeducibleSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoCuotaDeducibleSRED.Location = New System.Drawing.Point(682, 6)
        Me.ntxtGastoCuotaDeducibleSRED.Name = "ntxtGastoCuotaDeducibleSRED"
        Me.ntxtGastoCuotaDeducibleSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoCuotaDeducibleSRED.TabIndex = 2
        Me.ntxtGastoCuotaDeducibleSRED.Tag = "BizkaiaGastoCuotaDeduc"
        '
        'ntxtGastoCuotaSoportadaSRED
        '
        Me.TryDataBinding(Me.ntxtGastoCuotaSoportadaSRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoCuotaSoportadaSRED", True))
        Me.ntxtGastoCuotaSoportadaSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoCuotaSoportadaSRED.Location = New System.Drawing.Point(509, 6)
        Me.ntxtGastoCuotaSoportadaSRED.Name = "ntxtGastoCuotaSoportadaSRED"
        Me.ntxtGastoCuotaSoportadaSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoCuotaSoportadaSRED.TabIndex = 1
        Me.ntxtGastoCuotaSoportadaSRED.Tag = "BizkaiaGastoCuotaSopor"
        '
        'ntxtTotalDeducibleGastoBI
        '
        Me.TryDataBinding(Me.ntxtTotalDeducibleGastoBI, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleGastoBI", True))
        Me.ntxtTotalDeducibleGastoBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleGastoBI.Enabled = False
        Me.ntxtTotalDeducibleGastoBI.Location = New System.Drawing.Point(237, 109)
        Me.ntxtTotalDeducibleGastoBI.Name = "ntxtTotalDeducibleGastoBI"
        Me.ntxtTotalDeducibleGastoBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleGastoBI.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(407, 36)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 13)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "10%"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(410, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 13)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "4%"
        '
        'ntxtGastoBIOtros
        '
        Me.TryDataBinding(Me.ntxtGastoBIOtros, New System.Windows.Forms.Binding("Text", Me, "BIOtros", True))
        Me.ntxtGastoBIOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoBIOtros.Location = New System.Drawing.Point(237, 84)
        Me.ntxtGastoBIOtros.Name = "ntxtGastoBIOtros"
        Me.ntxtGastoBIOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoBIOtros.TabIndex = 9
        Me.ntxtGastoBIOtros.Tag = "BizkaiaGastoBI"
        '
        'ntxtGastoBINOR
        '
        Me.TryDataBinding(Me.ntxtGastoBINOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoBINOR", True))
        Me.ntxtGastoBINOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoBINOR.Location = New System.Drawing.Point(237, 58)
        Me.ntxtGastoBINOR.Name = "ntxtGastoBINOR"
        Me.ntxtGastoBINOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoBINOR.TabIndex = 6
        Me.ntxtGastoBINOR.Tag = "BizkaiaGastoBI"
        '
        'ntxtGastoBIRED2
        '
        Me.TryDataBinding(Me.ntxtGastoBIRED2, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoBIRED", True))
        Me.ntxtGastoBIRED2.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoBIRED2.Location = New System.Drawing.Point(237, 32)
        Me.ntxtGastoBIRED2.Name = "ntxtGastoBIRED2"
        Me.ntxtGastoBIRED2.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoBIRED2.TabIndex = 3
        Me.ntxtGastoBIRED2.Tag = "BizkaiaGastoBI"
        '
        'ntxtGastoBIRED
        '
        Me.TryDataBinding(Me.ntxtGastoBIRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoBISRED", True))
        Me.ntxtGastoBIRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoBIRED.Location = New System.Drawing.Point(237, 6)
        Me.ntxtGastoBIRED.Name = "ntxtGastoBIRED"
        Me.ntxtGastoBIRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoBIRED.TabIndex = 0
        Me.ntxtGastoBIRED.Tag = "BizkaiaGastoBI"
        '
        'lblGastos
        '
        Me.lblGastos.Location = New System.Drawing.Point(3, 62)
        Me.lblGastos.Name = "lblGastos"
        Me.lblGastos.Size = New System.Drawing.Size(46, 13)
        Me.lblGastos.TabIndex = 20
        Me.lblGastos.Text = "Gastos"
        '
        'PnlBizBI
        '
        Me.PnlBizBI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBizBI.Controls.Add(Me.Label12)
        Me.PnlBizBI.Controls.Add(Me.Label13)
        Me.PnlBizBI.Controls.Add(Me.ntxtTotalDeducibleInversionCuotaDeducible)
        Me.PnlBizBI.Controls.Add(Me.ntxtInversionCuotaDeducibleOtros)
        Me.PnlBizBI.Controls.Add(Me.ntxtInversionCuotaDeducibleNOR)
        Me.PnlBizBI.Controls.Add(Me.ntxtInversionCuotaDeducibleRED)
        Me.PnlBizBI.Controls.Add(Me.ntxtTotalDeducibleInversionCuotaSoportada)
        Me.PnlBizBI.Controls.Add(Me.ntxtInversionCuotaSoportadaOtros)
        Me.PnlBizBI.Controls.Add(Me.ntxtInversionCuotaSoportadaNOR)
        Me.PnlBizBI.Controls.Add(Me.ntxtInversionCuotaSoportadaRED)
        Me.PnlBizBI.Controls.Add(Me.ntxtInversionCuotaDeducibleSRED)
        Me.PnlBizBI.Controls.Add(Me.ntxtInversionCuotaSoportadaSRED)
        Me.PnlBizBI.Controls.Add(Me.ntxtTotalDeducibleInversionBI)
        Me.PnlBizBI.Controls.Add(Me.Label14)
        Me.PnlBizBI.Controls.Add(Me.Label15)
        Me.PnlBizBI.Controls.Add(Me.ntxtInversionBIOtros)
        Me.PnlBizBI.Controls.Add(Me.ntxtInversionBINOR)
        Me.PnlBizBI.Controls.Add(Me.ntxtInversionBIRED2)
        Me.PnlBizBI.Controls.Add(Me.ntxtInversionBIRED)
        Me.PnlBizBI.Controls.Add(Me.lblBienesInv)
        Me.PnlBizBI.Location = New System.Drawing.Point(3, 321)
        Me.PnlBizBI.Name = "PnlBizBI"
        Me.PnlBizBI.Size = New System.Drawing.Size(804, 136)
        Me.PnlBizBI.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(403, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 59
        Me.Label12.Text = "Otros"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(407, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 13)
        Me.Label13.TabIndex = 58
        Me.Label13.Text = "21%"
        '
        'ntxtTotalDeducibleInversionCuotaDeducible
        '
        Me.TryDataBinding(Me.ntxtTotalDeducibleInversionCuotaDeducible, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleInversionCuotaDeducible", True))
        Me.ntxtTotalDeducibleInversionCuotaDeducible.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleInversionCuotaDeducible.Enabled = False
        Me.ntxtTotalDeducibleInversionCuotaDeducible.Location = New System.Drawing.Point(682, 109)
        Me.ntxtTotalDeducibleInversionCuotaDeducible.Name = "ntxtTotalDeducibleInversionCuotaDeducible"
        Me.ntxtTotalDeducibleInversionCuotaDeducible.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleInversionCuotaDeducible.TabIndex = 14
        '
        'ntxtInversionCuotaDeducibleOtros
        '
        Me.TryDataBinding(Me.ntxtInversionCuotaDeducibleOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionCuotaDeducibleOtros", True))
        Me.ntxtInversionCuotaDeducibleOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionCuotaDeducibleOtros.Location = New System.Drawing.Point(682, 84)
        Me.ntxtInversionCuotaDeducibleOtros.Name = "ntxtInversionCuotaDeducibleOtros"
        Me.ntxtInversionCuotaDeducibleOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionCuotaDeducibleOtros.TabIndex = 11
        Me.ntxtInversionCuotaDeducibleOtros.Tag = "BizkaiaBICuotaDeduc"
        '
        'ntxtInversionCuotaDeducibleNOR
        '
        Me.TryDataBinding(Me.ntxtInversionCuotaDeducibleNOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionCuotaDeducibleNOR", True))
        Me.ntxtInversionCuotaDeducibleNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionCuotaDeducibleNOR.Location = New System.Drawing.Point(682, 58)
        Me.ntxtInversionCuotaDeducibleNOR.Name = "ntxtInversionCuotaDeducibleNOR"
        Me.ntxtInversionCuotaDeducibleNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionCuotaDeducibleNOR.TabIndex = 8
        Me.ntxtInversionCuotaDeducibleNOR.Tag = "BizkaiaBICuotaDeduc"
        '
        'ntxtInversionCuotaDeducibleRED
        '
        Me.TryDataBinding(Me.ntxtInversionCuotaDeducibleRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionCuotaDeducibleRED", True))
        Me.ntxtInversionCuotaDeducibleRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionCuotaDeducibleRED.Location = New System.Drawing.Point(682, 32)
        Me.ntxtInversionCuotaDeducibleRED.Name = "ntxtInversionCuotaDeducibleRED"
        Me.ntxtInversionCuotaDeducibleRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionCuotaDeducibleRED.TabIndex = 5
        Me.ntxtInversionCuotaDeducibleRED.Tag = "BizkaiaBICuotaDeduc"
        '
        'ntxtTotalDeducibleInversionCuotaSoportada
        '
        Me.TryDataBinding(Me.ntxtTotalDeducibleInversionCuotaSoportada, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleInversionCuotaSoportada", True))
        Me.ntxtTotalDeducibleInversionCuotaSoportada.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleInversionCuotaSoportada.Enabled = False
        Me.ntxtTotalDeducibleInversionCuotaSoportada.Location = New System.Drawing.Point(509, 109)
        Me.ntxtTotalDeducibleInversionCuotaSoportada.Name = "ntxtTotalDeducibleInversionCuotaSoportada"
        Me.ntxtTotalDeducibleInversionCuotaSoportada.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleInversionCuotaSoportada.TabIndex = 13
        '
        'ntxtInversionCuotaSoportadaOtros
        '
        Me.TryDataBinding(Me.ntxtInversionCuotaSoportadaOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionCuotaSoportadaOtros", True))
        Me.ntxtInversionCuotaSoportadaOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionCuotaSoportadaOtros.Location = New System.Drawing.Point(509, 84)
        Me.ntxtInversionCuotaSoportadaOtros.Name = "ntxtInversionCuotaSoportadaOtros"
        Me.ntxtInversionCuotaSoportadaOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionCuotaSoportadaOtros.TabIndex = 10
        Me.ntxtInversionCuotaSoportadaOtros.Tag = "BizkaiaBICuotaSopor"
        '
        'ntxtInversionCuotaSoportadaNOR
        '
        Me.TryDataBinding(Me.ntxtInversionCuotaSoportadaNOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionCuotaSoportadaNOR", True))
        Me.ntxtInversionCuotaSoportadaNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionCuotaSoportadaNOR.Location = New System.Drawing.Point(509, 58)
        Me.ntxtInversionCuotaSoportadaNOR.Name = "ntxtInversionCuotaSoportadaNOR"
        Me.ntxtInversionCuotaSoportadaNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionCuotaSoportadaNOR.TabIndex = 7
        Me.ntxtInversionCuotaSoportadaNOR.Tag = "BizkaiaBICuotaSopor"
        '
        'ntxtInversionCuotaSoportadaRED
        '
        Me.TryDataBinding(Me.ntxtInversionCuotaSoportadaRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionCuotaSoportadaRED", True))
        Me.ntxtInversionCuotaSoportadaRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionCuotaSoportadaRED.Location = New System.Drawing.Point(509, 32)
        Me.ntxtInversionCuotaSoportadaRED.Name = "ntxtInversionCuotaSoportadaRED"
        Me.ntxtInversionCuotaSoportadaRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionCuotaSoportadaRED.TabIndex = 4
        Me.ntxtInversionCuotaSoportadaRED.Tag = "BizkaiaBICuotaSopor"
        '
        'ntxtInversionCuotaDeducibleSRED
        '
        Me.TryDataBinding(Me.ntxtInversionCuotaDeducibleSRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionCuotaDeducibleSRED", True))
        Me.ntxtInversionCuotaDeducibleSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionCuotaDeducibleSRED.Location = New System.Drawing.Point(682, 6)
        Me.ntxtInversionCuotaDeducibleSRED.Name = "ntxtInversionCuotaDeducibleSRED"
        Me.ntxtInversionCuotaDeducibleSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionCuotaDeducibleSRED.TabIndex = 2
        Me.ntxtInversionCuotaDeducibleSRED.Tag = "BizkaiaBICuotaDeduc"
        '
        'ntxtInversionCuotaSoportadaSRED
        '
        Me.TryDataBinding(Me.ntxtInversionCuotaSoportadaSRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionCuotaSoportadaSRED", True))
        Me.ntxtInversionCuotaSoportadaSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionCuotaSoportadaSRED.Location = New System.Drawing.Point(509, 6)
        Me.ntxtInversionCuotaSoportadaSRED.Name = "ntxtInversionCuotaSoportadaSRED"
        Me.ntxtInversionCuotaSoportadaSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionCuotaSoportadaSRED.TabIndex = 1
        Me.ntxtInversionCuotaSoportadaSRED.Tag = "BizkaiaBICuotaSopor"
        '
        'ntxtTotalDeducibleInversionBI
        '
        Me.TryDataBinding(Me.ntxtTotalDeducibleInversionBI, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleInversionBI", True))
        Me.ntxtTotalDeducibleInversionBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleInversionBI.Enabled = False
        Me.ntxtTotalDeducibleInversionBI.Location = New System.Drawing.Point(237, 109)
        Me.ntxtTotalDeducibleInversionBI.Name = "ntxtTotalDeducibleInversionBI"
        Me.ntxtTotalDeducibleInversionBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleInversionBI.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(407, 36)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 13)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "10%"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(410, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(26, 13)
        Me.Label15.TabIndex = 45
        Me.Label15.Text = "4%"
        '
        'ntxtInversionBIOtros
        '
        Me.TryDataBinding(Me.ntxtInversionBIOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionBIOtros", True))
        Me.ntxtInversionBIOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionBIOtros.Location = New System.Drawing.Point(237, 84)
        Me.ntxtInversionBIOtros.Name = "ntxtInversionBIOtros"
        Me.ntxtInversionBIOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionBIOtros.TabIndex = 9
        Me.ntxtInversionBIOtros.Tag = "BizkaiaBIBI"
        '
        'ntxtInversionBINOR
        '
        Me.TryDataBinding(Me.ntxtInversionBINOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionBINOR", True))
        Me.ntxtInversionBINOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionBINOR.Location = New System.Drawing.Point(237, 58)
        Me.ntxtInversionBINOR.Name = "ntxtInversionBINOR"
        Me.ntxtInversionBINOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionBINOR.TabIndex = 6
        Me.ntxtInversionBINOR.Tag = "BizkaiaBIBI"
        '
        'ntxtInversionBIRED2
        '
        Me.TryDataBinding(Me.ntxtInversionBIRED2, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionBIRED", True))
        Me.ntxtInversionBIRED2.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionBIRED2.Location = New System.Drawing.Point(237, 32)
        Me.ntxtInversionBIRED2.Name = "ntxtInversionBIRED2"
        Me.ntxtInversionBIRED2.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionBIRED2.TabIndex = 3
        Me.ntxtInversionBIRED2.Tag = "BizkaiaBIBI"
        '
        'ntxtInversionBIRED
        '
        Me.TryDataBinding(Me.ntxtInversionBIRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionBISRED", True))
        Me.ntxtInversionBIRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionBIRED.Location = New System.Drawing.Point(237, 6)
        Me.ntxtInversionBIRED.Name = "ntxtInversionBIRED"
        Me.ntxtInversionBIRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionBIRED.TabIndex = 0
        Me.ntxtInversionBIRED.Tag = "BizkaiaBIBI"
        '
        'lblBienesInv
        '
        Me.lblBienesInv.Location = New System.Drawing.Point(3, 62)
        Me.lblBienesInv.Name = "lblBienesInv"
        Me.lblBienesInv.Size = New System.Drawing.Size(119, 13)
        Me.lblBienesInv.TabIndex = 40
        Me.lblBienesInv.Text = "Bienes de inversion"
        '
        'Panel76
        '
        Me.Panel76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel76.Controls.Add(Me.ntxtTotalDeducible)
        Me.Panel76.Controls.Add(Me.ntxtTotalDeducibleCuota)
        Me.Panel76.Controls.Add(Me.ntxtTotalDeducibleBI)
        Me.Panel76.Location = New System.Drawing.Point(3, 463)
        Me.Panel76.Name = "Panel76"
        Me.Panel76.Size = New System.Drawing.Size(804, 31)
        Me.Panel76.TabIndex = 3
        '
        'ntxtTotalDeducible
        '
        Me.TryDataBinding(Me.ntxtTotalDeducible, New System.Windows.Forms.Binding("Text", Me, "TotalDeducible", True))
        Me.ntxtTotalDeducible.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducible.Enabled = False
        Me.ntxtTotalDeducible.Location = New System.Drawing.Point(682, 5)
        Me.ntxtTotalDeducible.Name = "ntxtTotalDeducible"
        Me.ntxtTotalDeducible.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducible.TabIndex = 2
        '
        'ntxtTotalDeducibleCuota
        '
        Me.TryDataBinding(Me.ntxtTotalDeducibleCuota, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleCuota", True))
        Me.ntxtTotalDeducibleCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleCuota.Enabled = False
        Me.ntxtTotalDeducibleCuota.Location = New System.Drawing.Point(509, 5)
        Me.ntxtTotalDeducibleCuota.Name = "ntxtTotalDeducibleCuota"
        Me.ntxtTotalDeducibleCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleCuota.TabIndex = 1
        '
        'ntxtTotalDeducibleBI
        '
        Me.TryDataBinding(Me.ntxtTotalDeducibleBI, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleBI", True))
        Me.ntxtTotalDeducibleBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleBI.Enabled = False
        Me.ntxtTotalDeducibleBI.Location = New System.Drawing.Point(237, 5)
        Me.ntxtTotalDeducibleBI.Name = "ntxtTotalDeducibleBI"
        Me.ntxtTotalDeducibleBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleBI.TabIndex = 0
        '
        'FrmActions
        '
        Me.FrmActions.Icon = CType(resources.GetObject("FrmActions.Icon"), System.Drawing.Icon)
        Me.FrmActions.Key = "FrmActions"
        Me.FrmActions.Name = "FrmActions"
        '
        'FrmActions1
        '
        Me.FrmActions1.Key = "FrmActions"
        Me.FrmActions1.Name = "FrmActions1"
        '
        'MntoFicherosDeclaracionDatos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(848, 935)
        Me.EntityName = "FicherosModeloDeclaracionDatos"
        Me.HideAdditionalPanel = True
        Me.Name = "MntoFicherosDeclaracionDatos"
        Me.NavigationFields = "ID"
        Me.Text = "MntoFicherosDeclaracionDatos"
        Me.ViewName = "tbFicherosModeloDeclaracionDatos"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TbMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbMain.ResumeLayout(False)
        Me.UiIVADev.ResumeLayout(False)
        Me.FlowPanelDevengado.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PnlDevOperIntraGrupo.ResumeLayout(False)
        Me.PnlDevOperIntraGrupo.PerformLayout()
        Me.PnlDevRegGenNoIntra.ResumeLayout(False)
        Me.PnlDevRegGenNoIntra.PerformLayout()
        Me.PnlDevAdqIntraAV.ResumeLayout(False)
        Me.PnlDevAdqIntraAV.PerformLayout()
        Me.PnlDevAdquicIntraBiz.ResumeLayout(False)
        Me.PnlDevAdquicIntraBiz.PerformLayout()
        Me.PnlDevAdquicIntra.ResumeLayout(False)
        Me.PnlDevAdquicIntra.PerformLayout()
        Me.PnlOtrasOperISP.ResumeLayout(False)
        Me.PnlOtrasOperISP.PerformLayout()
        Me.PnlDevRE.ResumeLayout(False)
        Me.PnlDevRE.PerformLayout()
        Me.PnlDevModifIntraGrupo.ResumeLayout(False)
        Me.PnlDevModifIntraGrupo.PerformLayout()
        Me.PnlDevModifBCAEAT.ResumeLayout(False)
        Me.PnlDevModifBCAEAT.PerformLayout()
        Me.PnlDevModifBCBIZ.ResumeLayout(False)
        Me.PnlDevModifBCBIZ.PerformLayout()
        Me.Panel39.ResumeLayout(False)
        Me.Panel39.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.UiIVADed.ResumeLayout(False)
        Me.FlowPanelDeducible.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.PnlAdministracion390B.ResumeLayout(False)
        Me.PnlAdministracion390B.PerformLayout()
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        Me.UiInfAdicional.ResumeLayout(False)
        Me.FlowPanelInfoAdic.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.Panel31.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.UiResultado.ResumeLayout(False)
        Me.FlowPanelResultado.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        Me.Panel37.ResumeLayout(False)
        Me.Panel37.PerformLayout()
        Me.PnlAttribAEAT.ResumeLayout(False)
        Me.PnlAttribAEAT.PerformLayout()
        Me.PnlAttribBizkaia.ResumeLayout(False)
        Me.PnlAttribBizkaia.PerformLayout()
        Me.PnlAttribGuipuzkoa.ResumeLayout(False)
        Me.PnlAttribGuipuzkoa.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel41.ResumeLayout(False)
        Me.Panel41.PerformLayout()
        Me.PnlCuotasCompAEAT.ResumeLayout(False)
        Me.PnlCuotasCompAEAT.PerformLayout()
        Me.PnlCuotasCompBizkaia.ResumeLayout(False)
        Me.PnlCuotasCompBizkaia.PerformLayout()
        Me.PnlCuotasCompGuipuzkoa.ResumeLayout(False)
        Me.PnlCuotasCompGuipuzkoa.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel45.ResumeLayout(False)
        Me.PnlResulAEAT.ResumeLayout(False)
        Me.PnlResulAEAT.PerformLayout()
        Me.PnlResulBizkaia.ResumeLayout(False)
        Me.PnlResulBizkaia.PerformLayout()
        Me.PnlResulGuipuzkoa.ResumeLayout(False)
        Me.PnlResulGuipuzkoa.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel49.ResumeLayout(False)
        Me.Panel49.PerformLayout()
        Me.Panel50.ResumeLayout(False)
        Me.Panel50.PerformLayout()
        Me.Panel51.ResumeLayout(False)
        Me.Panel51.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.UiResumen.ResumeLayout(False)
        Me.FlowPanelResumen.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.PnlResumenAEAT.ResumeLayout(False)
        Me.PnlResumenAEAT.PerformLayout()
        Me.PnlResumenBizkaia.ResumeLayout(False)
        Me.PnlResumenBizkaia.PerformLayout()
        Me.PnlResumenGuipuzkoa.ResumeLayout(False)
        Me.PnlResumenGuipuzkoa.PerformLayout()
        Me.PnlResumenAlava.ResumeLayout(False)
        Me.PnlResumenAlava.PerformLayout()
        Me.PnlResumenSinActividad.ResumeLayout(False)
        Me.PnlResumenSinActividad.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.UiInfAnul.ResumeLayout(False)
        Me.FlowPanelInfoAnual.ResumeLayout(False)
        Me.Panel63.ResumeLayout(False)
        Me.Panel63.PerformLayout()
        Me.Panel64.ResumeLayout(False)
        Me.Panel64.PerformLayout()
        Me.Panel65.ResumeLayout(False)
        Me.Panel65.PerformLayout()
        Me.Panel66.ResumeLayout(False)
        Me.Panel66.PerformLayout()
        Me.Panel67.ResumeLayout(False)
        Me.Panel67.PerformLayout()
        Me.Panel68.ResumeLayout(False)
        Me.Panel68.PerformLayout()
        Me.Panel69.ResumeLayout(False)
        Me.Panel69.PerformLayout()
        Me.Panel70.ResumeLayout(False)
        Me.Panel70.PerformLayout()
        Me.Panel71.ResumeLayout(False)
        Me.Panel71.PerformLayout()
        Me.Panel72.ResumeLayout(False)
        Me.Panel72.PerformLayout()
        Me.Panel62.ResumeLayout(False)
        Me.Panel62.PerformLayout()
        Me.UiInfAdicBizkaia.ResumeLayout(False)
        Me.FlowPanelInfoAdicBiz.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.PnlBizBC.ResumeLayout(False)
        Me.PnlBizBC.PerformLayout()
        Me.PnlBizGasto.ResumeLayout(False)
        Me.PnlBizGasto.PerformLayout()
        Me.PnlBizBI.ResumeLayout(False)
        Me.PnlBizBI.PerformLayout()
        Me.Panel76.ResumeLayout(False)
        Me.Panel76.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
