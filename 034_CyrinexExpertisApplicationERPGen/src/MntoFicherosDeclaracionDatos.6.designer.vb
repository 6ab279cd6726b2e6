Partial Public Class MntoFicherosDeclaracionDatos

    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTE: Se requiere el siguiente procedimiento de Windows Forms Designer
    'Se puede modificar usando el Windows Forms Designer.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Me.lblInfAdic347.Size = New System.Drawing.Size(483, 13)
        Me.lblInfAdic347.TabIndex = 2
        Me.lblInfAdic347.Text = "Obligación de presentar la declaración anual de operaciones con terceras personas"
        Me.Panel64.Controls.Add(Me.ntxtInfAdicOperRegGral)
        Me.Panel64.Controls.Add(Me.lblInfAdicOperRegGral)
        Me.Panel64.Location = New System.Drawing.Point(3, 80)
        Me.Panel64.Name = "Panel64"
        Me.Panel64.Size = New System.Drawing.Size(804, 34)
        Me.Panel64.TabIndex = 2
        Me.TryDataBinding(Me.ntxtInfAdicOperRegGral, New System.Windows.Forms.Binding("Text", Me, "InfAdic_OperRegGral", True))
        Me.ntxtInfAdicOperRegGral.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfAdicOperRegGral.Location = New System.Drawing.Point(684, 7)
        Me.ntxtInfAdicOperRegGral.Name = "ntxtInfAdicOperRegGral"
        Me.ntxtInfAdicOperRegGral.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfAdicOperRegGral.TabIndex = 0
        Me.lblInfAdicOperRegGral.Location = New System.Drawing.Point(3, 11)
        Me.lblInfAdicOperRegGral.Name = "lblInfAdicOperRegGral"
        Me.lblInfAdicOperRegGral.Size = New System.Drawing.Size(199, 13)
        Me.lblInfAdicOperRegGral.TabIndex = 3
        Me.lblInfAdicOperRegGral.Text = "Operaciones en Régimen General"
        '
        'Panel65
        '
        Me.Panel65.Controls.Add(Me.ntxtInfADicOperRegCC)
        Me.Panel65.Controls.Add(Me.lblInfAdicOperRegCC)
        Me.Panel65.Location = New System.Drawing.Point(3, 120)
        Me.Panel65.Name = "Panel65"
        Me.Panel65.Size = New System.Drawing.Size(804, 34)
        Me.Panel65.TabIndex = 3
        Me.TryDataBinding(Me.ntxtInfADicOperRegCC, New System.Windows.Forms.Binding("Text", Me, "InfAdic_OperRegCC", True))
        Me.ntxtInfADicOperRegCC.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfADicOperRegCC.Location = New System.Drawing.Point(684, 7)
        Me.ntxtInfADicOperRegCC.Name = "ntxtInfADicOperRegCC"
        Me.ntxtInfADicOperRegCC.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfADicOperRegCC.TabIndex = 0
        Me.lblInfAdicOperRegCC.AutoSize = False
        Me.lblInfAdicOperRegCC.Location = New System.Drawing.Point(3, 5)
        Me.lblInfAdicOperRegCC.Name = "lblInfAdicOperRegCC"
        Me.lblInfAdicOperRegCC.Size = New System.Drawing.Size(632, 27)
        Me.lblInfAdicOperRegCC.TabIndex = 1
        Me.lblInfAdicOperRegCC.Text = "Operaciones a las que habiéndoles sido aplicado el régimen especial del criterio d" & _
            "e caja hubieran resultado devengados conforme a la regla general del devengo cont" & _
            "enida en el art. 75 LIVA"
        '
        'Panel66
        '
        Me.Panel66.Controls.Add(Me.ntxtInfAdicExport)
        Me.Panel66.Controls.Add(Me.lblInfAdicExport)
        Me.Panel66.Location = New System.Drawing.Point(3, 160)
        Me.Panel66.Name = "Panel66"
        Me.Panel66.Size = New System.Drawing.Size(804, 34)
        Me.Panel66.TabIndex = 4
        Me.TryDataBinding(Me.ntxtInfAdicExport, New System.Windows.Forms.Binding("Text", Me, "InfAdic_Export", True))
        Me.ntxtInfAdicExport.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfAdicExport.Location = New System.Drawing.Point(684, 7)
        Me.ntxtInfAdicExport.Name = "ntxtInfAdicExport"
        Me.ntxtInfAdicExport.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfAdicExport.TabIndex = 1
        Me.lblInfAdicExport.Location = New System.Drawing.Point(3, 11)
        Me.lblInfAdicExport.Name = "lblInfAdicExport"
        Me.lblInfAdicExport.Size = New System.Drawing.Size(560, 13)
        Me.lblInfAdicExport.TabIndex = 0
        Me.lblInfAdicExport.Text = "Exportaciones, entregas intracomunitarias y otras operaciones exentas con derecho" & _
            " a deducción"
        '
        'Panel67
        '
        Me.Panel67.Controls.Add(Me.ntxtInfAdicOperExentas)
        Me.Panel67.Controls.Add(Me.lblInfAdicOperExentas)
        Me.Panel67.Location = New System.Drawing.Point(3, 200)
        Me.Panel67.Name = "Panel67"
        Me.Panel67.Size = New System.Drawing.Size(804, 34)
        Me.Panel67.TabIndex = 5
        Me.TryDataBinding(Me.ntxtInfAdicOperExentas, New System.Windows.Forms.Binding("Text", Me, "InfAdic_OperExentas", True))
        Me.ntxtInfAdicOperExentas.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfAdicOperExentas.Location = New System.Drawing.Point(684, 7)
        Me.ntxtInfAdicOperExentas.Name = "ntxtInfAdicOperExentas"
        Me.ntxtInfAdicOperExentas.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfAdicOperExentas.TabIndex = 0
        Me.lblInfAdicOperExentas.Location = New System.Drawing.Point(3, 11)
        Me.lblInfAdicOperExentas.Name = "lblInfAdicOperExentas"
        Me.lblInfAdicOperExentas.Size = New System.Drawing.Size(269, 13)
        Me.lblInfAdicOperExentas.TabIndex = 6
        Me.lblInfAdicOperExentas.Text = "Operaciones exentas sin derecho a deducción"
        '
        'Panel68
        '
        Me.Panel68.Controls.Add(Me.ntxtInfAdicOperNoSuj)
        Me.Panel68.Controls.Add(Me.lblInfAdicOperNoSuj)
        Me.Panel68.Location = New System.Drawing.Point(3, 240)
        Me.Panel68.Name = "Panel68"
        Me.Panel68.Size = New System.Drawing.Size(804, 34)
        Me.Panel68.TabIndex = 6
        Me.TryDataBinding(Me.ntxtInfAdicOperNoSuj, New System.Windows.Forms.Binding("Text", Me, "InfAdic_OperNoSuj", True))
        Me.ntxtInfAdicOperNoSuj.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfAdicOperNoSuj.Location = New System.Drawing.Point(684, 7)
        Me.ntxtInfAdicOperNoSuj.Name = "ntxtInfAdicOperNoSuj"
        Me.ntxtInfAdicOperNoSuj.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfAdicOperNoSuj.TabIndex = 0
        Me.lblInfAdicOperNoSuj.Location = New System.Drawing.Point(3, 11)
        Me.lblInfAdicOperNoSuj.Name = "lblInfAdicOperNoSuj"
        Me.lblInfAdicOperNoSuj.Size = New System.Drawing.Size(482, 13)
        Me.lblInfAdicOperNoSuj.TabIndex = 7
        Me.lblInfAdicOperNoSuj.Text = "Operaciones no sujetas por reglas de localización o con inversión del sujeto pasi" & _
            "vo"
        '
        'Panel69
        '
        Me.Panel69.Controls.Add(Me.lblEntregaBienes)
        Me.Panel69.Location = New System.Drawing.Point(3, 280)
        Me.Panel69.Name = "Panel69"
        Me.Panel69.Size = New System.Drawing.Size(804, 34)
        Me.Panel69.TabIndex = 7
        Me.lblEntregaBienes.Location = New System.Drawing.Point(3, 11)
        Me.lblEntregaBienes.Name = "lblEntregaBienes"
        Me.lblEntregaBienes.Size = New System.Drawing.Size(460, 13)
        Me.lblEntregaBienes.TabIndex = 8
        Me.lblEntregaBienes.Text = "Entregas de bienes objeto de instalación o montaje en otros Estados miembros"
        '
        'Panel70
        '
        Me.Panel70.Controls.Add(Me.lblRegSimp)
        Me.Panel70.Location = New System.Drawing.Point(3, 320)
        Me.Panel70.Name = "Panel70"
        Me.Panel70.Size = New System.Drawing.Size(804, 34)
        Me.Panel70.TabIndex = 8
        Me.lblRegSimp.Location = New System.Drawing.Point(3, 11)
        Me.lblRegSimp.Name = "lblRegSimp"
        Me.lblRegSimp.Size = New System.Drawing.Size(218, 13)
        Me.lblRegSimp.TabIndex = 9
        Me.lblRegSimp.Text = "Operaciones en régimen simplificado"
        '
        'Panel71
        '
        Me.Panel71.Controls.Add(Me.lblEntInmInv)
        Me.Panel71.Location = New System.Drawing.Point(3, 360)
        Me.Panel71.Name = "Panel71"
        Me.Panel71.Size = New System.Drawing.Size(804, 34)
        Me.Panel71.TabIndex = 9
        Me.lblEntInmInv.Location = New System.Drawing.Point(3, 11)
        Me.lblEntInmInv.Name = "lblEntInmInv"
        Me.lblEntInmInv.Size = New System.Drawing.Size(493, 13)
        Me.lblEntInmInv.TabIndex = 10
        Me.lblEntInmInv.Text = "Entregas de bienes inmuebles y de inversión y operaciones financieras no habituales"
        '
        'Panel72
        '
        Me.Panel72.Controls.Add(Me.ntxtInfAdicTotal)
        Me.Panel72.Controls.Add(Me.lblInfAdicTotal)
        Me.Panel72.Location = New System.Drawing.Point(3, 400)
        Me.Panel72.Name = "Panel72"
        Me.Panel72.Size = New System.Drawing.Size(804, 34)
        Me.Panel72.TabIndex = 10
        Me.TryDataBinding(Me.ntxtInfAdicTotal, New System.Windows.Forms.Binding("Text", Me, "InfAdic_Total", True))
        Me.ntxtInfAdicTotal.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfAdicTotal.Location = New System.Drawing.Point(684, 7)
        Me.ntxtInfAdicTotal.Name = "ntxtInfAdicTotal"
        Me.ntxtInfAdicTotal.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfAdicTotal.TabIndex = 0
        Me.lblInfAdicTotal.Location = New System.Drawing.Point(3, 11)
        Me.lblInfAdicTotal.Name = "lblInfAdicTotal"
        Me.lblInfAdicTotal.Size = New System.Drawing.Size(182, 13)
        Me.lblInfAdicTotal.TabIndex = 11
        Me.lblInfAdicTotal.Text = "Total volumen de operaciones "
        '
        'Panel62
        '
        Me.Panel62.Controls.Add(Me.ntxtInfAdicClaveIAE)
        Me.Panel62.Controls.Add(Me.ntxtInfADicEpigrafeIAE)
        Me.Panel62.Controls.Add(Me.lblEpigrafeIAE)
        Me.Panel62.Controls.Add(Me.lblClaveIAE)
        Me.Panel62.Location = New System.Drawing.Point(940, 40)
        Me.Panel62.Name = "Panel62"
        Me.Panel62.Size = New System.Drawing.Size(804, 34)
        Me.Panel62.TabIndex = 0
        Me.TryDataBinding(Me.ntxtInfAdicClaveIAE, New System.Windows.Forms.Binding("Text", Me, "InfAdic_ClaveIAE", True))
        Me.ntxtInfAdicClaveIAE.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfAdicClaveIAE.Location = New System.Drawing.Point(209, 7)
        Me.ntxtInfAdicClaveIAE.Name = "ntxtInfAdicClaveIAE"
        Me.ntxtInfAdicClaveIAE.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfAdicClaveIAE.TabIndex = 0
        Me.ntxtInfAdicClaveIAE.Tag = ""
        Me.TryDataBinding(Me.ntxtInfADicEpigrafeIAE, New System.Windows.Forms.Binding("Text", Me, "InfAdic_EpigrafeIAE", True))
        Me.ntxtInfADicEpigrafeIAE.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfADicEpigrafeIAE.Location = New System.Drawing.Point(684, 7)
        Me.ntxtInfADicEpigrafeIAE.Name = "ntxtInfADicEpigrafeIAE"
        Me.ntxtInfADicEpigrafeIAE.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfADicEpigrafeIAE.TabIndex = 1
        Me.lblEpigrafeIAE.Location = New System.Drawing.Point(484, 11)
        Me.lblEpigrafeIAE.Name = "lblEpigrafeIAE"
        Me.lblEpigrafeIAE.Size = New System.Drawing.Size(78, 13)
        Me.lblEpigrafeIAE.TabIndex = 1
        Me.lblEpigrafeIAE.Text = "Epígrafe IAE"
        Me.lblClaveIAE.Location = New System.Drawing.Point(5, 11)
        Me.lblClaveIAE.Name = "lblClaveIAE"
        Me.lblClaveIAE.Size = New System.Drawing.Size(64, 13)
        Me.lblClaveIAE.TabIndex = 0
        Me.lblClaveIAE.Text = "Clave IAE"
        '
        'UiInfAdicBizkaia
        '
        Me.UiInfAdicBizkaia.Controls.Add(Me.FlowPanelInfoAdicBiz)
        Me.UiInfAdicBizkaia.Key = "UITbInfAdicBizkaia"
        Me.UiInfAdicBizkaia.Location = New System.Drawing.Point(1, 21)
        Me.UiInfAdicBizkaia.Name = "UiInfAdicBizkaia"
        Me.UiInfAdicBizkaia.Size = New System.Drawing.Size(823, 840)
        Me.UiInfAdicBizkaia.TabStop = True
        Me.UiInfAdicBizkaia.Tag = "303B,322B"
        Me.UiInfAdicBizkaia.Text = "Información adicional(Bizkaia)"
        '
        'FlowPanelInfoAdicBiz
        '
        Me.FlowPanelInfoAdicBiz.Controls.Add(Me.Panel8)
        Me.FlowPanelInfoAdicBiz.Controls.Add(Me.PnlBizBC)
        Me.FlowPanelInfoAdicBiz.Controls.Add(Me.PnlBizGasto)
        Me.FlowPanelInfoAdicBiz.Controls.Add(Me.PnlBizBI)
        Me.FlowPanelInfoAdicBiz.Controls.Add(Me.Panel76)
        Me.FlowPanelInfoAdicBiz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowPanelInfoAdicBiz.Location = New System.Drawing.Point(0, 0)
        Me.FlowPanelInfoAdicBiz.Name = "FlowPanelInfoAdicBiz"
        Me.FlowPanelInfoAdicBiz.Size = New System.Drawing.Size(823, 840)
        Me.FlowPanelInfoAdicBiz.TabIndex = 9
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.lblInfAdBaseImponible)
        Me.Panel8.Controls.Add(Me.lblIATipo)
        Me.Panel8.Controls.Add(Me.lblIACuotaDeducible)
        Me.Panel8.Controls.Add(Me.lblIACuotaSoportada)
        Me.Panel8.Location = New System.Drawing.Point(3, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(804, 28)
        Me.Panel8.TabIndex = 8
        Me.lblInfAdBaseImponible.Location = New System.Drawing.Point(235, 10)
        Me.lblInfAdBaseImponible.Name = "lblInfAdBaseImponible"
        Me.lblInfAdBaseImponible.Size = New System.Drawing.Size(96, 13)
        Me.lblInfAdBaseImponible.TabIndex = 4
        Me.lblInfAdBaseImponible.Text = "Base Imponible"
        Me.lblIATipo.Location = New System.Drawing.Point(406, 10)
        Me.lblIATipo.Name = "lblIATipo"
        Me.lblIATipo.Size = New System.Drawing.Size(31, 13)
        Me.lblIATipo.TabIndex = 5
        Me.lblIATipo.Text = "Tipo"
        Me.lblIACuotaDeducible.Location = New System.Drawing.Point(680, 10)
        Me.lblIACuotaDeducible.Name = "lblIACuotaDeducible"
        Me.lblIACuotaDeducible.Size = New System.Drawing.Size(101, 13)
        Me.lblIACuotaDeducible.TabIndex = 7
        Me.lblIACuotaDeducible.Text = "Cuota Deducible"
        Me.lblIACuotaSoportada.Location = New System.Drawing.Point(506, 10)
        Me.lblIACuotaSoportada.Name = "lblIACuotaSoportada"
        Me.lblIACuotaSoportada.Size = New System.Drawing.Size(104, 13)
        Me.lblIACuotaSoportada.TabIndex = 6
        Me.lblIACuotaSoportada.Text = "Cuota Soportada"
        '
        'PnlBizBC
        '
        Me.PnlBizBC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBizBC.Controls.Add(Me.Label7)
        Me.PnlBizBC.Controls.Add(Me.Label6)
        Me.PnlBizBC.Controls.Add(Me.ntxtTotalDeducibleCompraCuotaDeducible)
        Me.PnlBizBC.Controls.Add(Me.ntxtCompraCuotaDeducibleOtros)
        Me.PnlBizBC.Controls.Add(Me.ntxtCompraCuotaDeducibleNOR)
        Me.PnlBizBC.Controls.Add(Me.ntxtCompraCuotaDeducibleRED)
        Me.PnlBizBC.Controls.Add(Me.ntxtTotalDeducibleCompraCuotaSoportada)
        Me.PnlBizBC.Controls.Add(Me.ntxtCompraCuotaSoportadaOtros)
        Me.PnlBizBC.Controls.Add(Me.ntxtCompraCuotaSoportadaNOR)
        Me.PnlBizBC.Controls.Add(Me.ntxtCompraCuotaSoportadaRED)
        Me.PnlBizBC.Controls.Add(Me.ntxtCompraCuotaDeducibleSRED)
        Me.PnlBizBC.Controls.Add(Me.ntxtCompraCuotaSoportadaSRED)
        Me.PnlBizBC.Controls.Add(Me.NTxtTotalBIBC)
        Me.PnlBizBC.Controls.Add(Me.Label5)
        Me.PnlBizBC.Controls.Add(Me.Label4)
        Me.PnlBizBC.Controls.Add(Me.ntxtCompBIOtros)
        Me.PnlBizBC.Controls.Add(Me.ntxtCompBINOR)
        Me.PnlBizBC.Controls.Add(Me.ntxtCompBIRED)
        Me.PnlBizBC.Controls.Add(Me.ntxtCompBISRED)
        Me.PnlBizBC.Controls.Add(Me.lblCompBienCorr)
        Me.PnlBizBC.Location = New System.Drawing.Point(3, 37)
        Me.PnlBizBC.Name = "PnlBizBC"
        Me.PnlBizBC.Size = New System.Drawing.Size(804, 136)
        Me.PnlBizBC.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(404, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Otros"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(407, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "21%"
        '
        'ntxtTotalDeducibleCompraCuotaDeducible
        '
        Me.TryDataBinding(Me.ntxtTotalDeducibleCompraCuotaDeducible, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleCompraCuotaDeducible", True))
        Me.ntxtTotalDeducibleCompraCuotaDeducible.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleCompraCuotaDeducible.Enabled = False
        Me.ntxtTotalDeducibleCompraCuotaDeducible.Location = New System.Drawing.Point(682, 109)
        Me.ntxtTotalDeducibleCompraCuotaDeducible.Name = "ntxtTotalDeducibleCompraCuotaDeducible"
        Me.ntxtTotalDeducibleCompraCuotaDeducible.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleCompraCuotaDeducible.TabIndex = 14
        '
        'ntxtCompraCuotaDeducibleOtros
        '
        Me.TryDataBinding(Me.ntxtCompraCuotaDeducibleOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraCuotaDeducibleOtros", True))
        Me.ntxtCompraCuotaDeducibleOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompraCuotaDeducibleOtros.Location = New System.Drawing.Point(682, 84)
        Me.ntxtCompraCuotaDeducibleOtros.Name = "ntxtCompraCuotaDeducibleOtros"
        Me.ntxtCompraCuotaDeducibleOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompraCuotaDeducibleOtros.TabIndex = 11
        Me.ntxtCompraCuotaDeducibleOtros.Tag = "BizkaiaBCCuotaDeduc"
        '
        'ntxtCompraCuotaDeducibleNOR
        '
        Me.TryDataBinding(Me.ntxtCompraCuotaDeducibleNOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraCuotaDeducibleNOR", True))
        Me.ntxtCompraCuotaDeducibleNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompraCuotaDeducibleNOR.Location = New System.Drawing.Point(682, 58)
        Me.ntxtCompraCuotaDeducibleNOR.Name = "ntxtCompraCuotaDeducibleNOR"
        Me.ntxtCompraCuotaDeducibleNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompraCuotaDeducibleNOR.TabIndex = 8
        Me.ntxtCompraCuotaDeducibleNOR.Tag = "BizkaiaBCCuotaDeduc"
        '
        'ntxtCompraCuotaDeducibleRED
        '
        Me.TryDataBinding(Me.ntxtCompraCuotaDeducibleRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraCuotaDeducibleRED", True))
        Me.ntxtCompraCuotaDeducibleRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompraCuotaDeducibleRED.Location = New System.Drawing.Point(682, 32)
        Me.ntxtCompraCuotaDeducibleRED.Name = "ntxtCompraCuotaDeducibleRED"
        Me.ntxtCompraCuotaDeducibleRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompraCuotaDeducibleRED.TabIndex = 5
        Me.ntxtCompraCuotaDeducibleRED.Tag = "BizkaiaBCCuotaDeduc"
        '
        'ntxtTotalDeducibleCompraCuotaSoportada
        '
        Me.TryDataBinding(Me.ntxtTotalDeducibleCompraCuotaSoportada, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleCompraCuotaSoportada", True))
        Me.ntxtTotalDeducibleCompraCuotaSoportada.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleCompraCuotaSoportada.Enabled = False
        Me.ntxtTotalDeducibleCompraCuotaSoportada.Location = New System.Drawing.Point(509, 109)
        Me.ntxtTotalDeducibleCompraCuotaSoportada.Name = "ntxtTotalDeducibleCompraCuotaSoportada"
        Me.ntxtTotalDeducibleCompraCuotaSoportada.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleCompraCuotaSoportada.TabIndex = 13
        '
        'ntxtCompraCuotaSoportadaOtros
        '
        Me.TryDataBinding(Me.ntxtCompraCuotaSoportadaOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraCuotaSoportadaOtros", True))
        Me.ntxtCompraCuotaSoportadaOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompraCuotaSoportadaOtros.Location = New System.Drawing.Point(509, 84)
        Me.ntxtCompraCuotaSoportadaOtros.Name = "ntxtCompraCuotaSoportadaOtros"
        Me.ntxtCompraCuotaSoportadaOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompraCuotaSoportadaOtros.TabIndex = 10
        Me.ntxtCompraCuotaSoportadaOtros.Tag = "BizkaiaBCCuotaSopor"
        '
        'ntxtCompraCuotaSoportadaNOR
        '
        Me.TryDataBinding(Me.ntxtCompraCuotaSoportadaNOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraCuotaSoportadaNOR", True))
        Me.ntxtCompraCuotaSoportadaNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompraCuotaSoportadaNOR.Location = New System.Drawing.Point(509, 58)
        Me.ntxtCompraCuotaSoportadaNOR.Name = "ntxtCompraCuotaSoportadaNOR"
        Me.ntxtCompraCuotaSoportadaNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompraCuotaSoportadaNOR.TabIndex = 7
        Me.ntxtCompraCuotaSoportadaNOR.Tag = "BizkaiaBCCuotaSopor"
        '
        'ntxtCompraCuotaSoportadaRED
        '
        Me.TryDataBinding(Me.ntxtCompraCuotaSoportadaRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraCuotaSoportadaRED", True))
        Me.ntxtCompraCuotaSoportadaRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompraCuotaSoportadaRED.Location = New System.Drawing.Point(509, 32)
        Me.ntxtCompraCuotaSoportadaRED.Name = "ntxtCompraCuotaSoportadaRED"
        Me.ntxtCompraCuotaSoportadaRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompraCuotaSoportadaRED.TabIndex = 4
        Me.ntxtCompraCuotaSoportadaRED.Tag = "BizkaiaBCCuotaSopor"
        '
        'ntxtCompraCuotaDeducibleSRED
        '
        Me.TryDataBinding(Me.ntxtCompraCuotaDeducibleSRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraCuotaDeducibleSRED", True))
        Me.ntxtCompraCuotaDeducibleSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompraCuotaDeducibleSRED.Location = New System.Drawing.Point(682, 6)
        Me.ntxtCompraCuotaDeducibleSRED.Name = "ntxtCompraCuotaDeducibleSRED"
        Me.ntxtCompraCuotaDeducibleSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompraCuotaDeducibleSRED.TabIndex = 2
        Me.ntxtCompraCuotaDeducibleSRED.Tag = "BizkaiaBCCuotaDeduc"
        '
        'ntxtCompraCuotaSoportadaSRED
        '
        Me.TryDataBinding(Me.ntxtCompraCuotaSoportadaSRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraCuotaSoportadaSRED", True))
        Me.ntxtCompraCuotaSoportadaSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompraCuotaSoportadaSRED.Location = New System.Drawing.Point(509, 6)
        Me.ntxtCompraCuotaSoportadaSRED.Name = "ntxtCompraCuotaSoportadaSRED"
        Me.ntxtCompraCuotaSoportadaSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompraCuotaSoportadaSRED.TabIndex = 1
        Me.ntxtCompraCuotaSoportadaSRED.Tag = "BizkaiaBCCuotaSopor"
        '
        'NTxtTotalBIBC
        '
        Me.TryDataBinding(Me.NTxtTotalBIBC, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleCompraBI", True))
        Me.NTxtTotalBIBC.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtTotalBIBC.Enabled = False
        Me.NTxtTotalBIBC.Location = New System.Drawing.Point(237, 109)
        Me.NTxtTotalBIBC.Name = "NTxtTotalBIBC"
        Me.NTxtTotalBIBC.Size = New System.Drawing.Size(100, 21)
        Me.NTxtTotalBIBC.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(407, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "10%"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(410, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "4%"
        '
        'ntxtCompBIOtros
        '
        Me.TryDataBinding(Me.ntxtCompBIOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraBIOtros", True))
        Me.ntxtCompBIOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompBIOtros.Location = New System.Drawing.Point(237, 84)
        Me.ntxtCompBIOtros.Name = "ntxtCompBIOtros"
        Me.ntxtCompBIOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompBIOtros.TabIndex = 9
        Me.ntxtCompBIOtros.Tag = "BizkaiaBCBI"
        '
        'ntxtCompBINOR
        '
        Me.TryDataBinding(Me.ntxtCompBINOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraBINOR", True))
        Me.ntxtCompBINOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompBINOR.Location = New System.Drawing.Point(237, 58)
        Me.ntxtCompBINOR.Name = "ntxtCompBINOR"
        Me.ntxtCompBINOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompBINOR.TabIndex = 6
        Me.ntxtCompBINOR.Tag = "BizkaiaBCBI"
        '
        'ntxtCompBIRED
        '
        Me.TryDataBinding(Me.ntxtCompBIRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraBIRED", True))
        Me.ntxtCompBIRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompBIRED.Location = New System.Drawing.Point(237, 32)
        Me.ntxtCompBIRED.Name = "ntxtCompBIRED"
        Me.ntxtCompBIRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompBIRED.TabIndex = 3
        Me.ntxtCompBIRED.Tag = "BizkaiaBCBI"
        '
        'ntxtCompBISRED
        '
        Me.TryDataBinding(Me.ntxtCompBISRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraBISRED", True))
        Me.ntxtCompBISRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompBISRED.Location = New System.Drawing.Point(237, 6)
        Me.ntxtCompBISRED.Name = "ntxtCompBISRED"
        Me.ntxtCompBISRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompBISRED.TabIndex = 0
        Me.ntxtCompBISRED.Tag = "BizkaiaBCBI"
        '
        'lblCompBienCorr
        '
        Me.lblCompBienCorr.Location = New System.Drawing.Point(3, 62)
        Me.lblCompBienCorr.Name = "lblCompBienCorr"
        Me.lblCompBienCorr.Size = New System.Drawing.Size(183, 13)
        Me.lblCompBienCorr.TabIndex = 0
        Me.lblCompBienCorr.Text = "Compras de Bienes Corrientes"
        '
        'PnlBizGasto
        '
        Me.PnlBizGasto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBizGasto.Controls.Add(Me.Label8)
        Me.PnlBizGasto.Controls.Add(Me.Label9)
        Me.PnlBizGasto.Controls.Add(Me.ntxtTotalDeducibleGastoCuotaDeducible)
        Me.PnlBizGasto.Controls.Add(Me.ntxtGastoCuotaDeducibleOtros)
        Me.PnlBizGasto.Controls.Add(Me.ntxtGastoCuotaDeducibleNOR)
        Me.PnlBizGasto.Controls.Add(Me.ntxtGastoCuotaDeducibleRED)
        Me.PnlBizGasto.Controls.Add(Me.ntxtTotalDeducibleGastoCuotaSoportada)
        Me.PnlBizGasto.Controls.Add(Me.ntxtGastoCuotaSoportadaOtros)
        Me.PnlBizGasto.Controls.Add(Me.ntxtGastoCuotaSoportadaNOR)
        Me.PnlBizGasto.Controls.Add(Me.ntxtGastoCuotaSoportadaRED)
        Me.PnlBizGasto.Controls.Add(Me.ntxtGastoCuotaDeducibleSRED)
        Me.PnlBizGasto.Controls.Add(Me.ntxtGastoCuotaSoportadaSRED)
        Me.PnlBizGasto.Controls.Add(Me.ntxtTotalDeducibleGastoBI)
        Me.PnlBizGasto.Controls.Add(Me.Label10)
        Me.PnlBizGasto.Controls.Add(Me.Label11)
        Me.PnlBizGasto.Controls.Add(Me.ntxtGastoBIOtros)
        Me.PnlBizGasto.Controls.Add(Me.ntxtGastoBINOR)
        Me.PnlBizGasto.Controls.Add(Me.ntxtGastoBIRED2)
        Me.PnlBizGasto.Controls.Add(Me.ntxtGastoBIRED)
        Me.PnlBizGasto.Controls.Add(Me.lblGastos)
        Me.PnlBizGasto.Location = New System.Drawing.Point(3, 179)
        Me.PnlBizGasto.Name = "PnlBizGasto"
        Me.PnlBizGasto.Size = New System.Drawing.Size(804, 136)
        Me.PnlBizGasto.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(403, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Otros"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(407, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "21%"
        '
        'ntxtTotalDeducibleGastoCuotaDeducible
        '
        Me.TryDataBinding(Me.ntxtTotalDeducibleGastoCuotaDeducible, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleGastoCuotaDeducible", True))
        Me.ntxtTotalDeducibleGastoCuotaDeducible.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleGastoCuotaDeducible.Enabled = False
        Me.ntxtTotalDeducibleGastoCuotaDeducible.Location = New System.Drawing.Point(682, 109)
        Me.ntxtTotalDeducibleGastoCuotaDeducible.Name = "ntxtTotalDeducibleGastoCuotaDeducible"
        Me.ntxtTotalDeducibleGastoCuotaDeducible.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleGastoCuotaDeducible.TabIndex = 14
        '
        'ntxtGastoCuotaDeducibleOtros
        '
        Me.TryDataBinding(Me.ntxtGastoCuotaDeducibleOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoCuotaDeducibleOtros", True))
        Me.ntxtGastoCuotaDeducibleOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoCuotaDeducibleOtros.Location = New System.Drawing.Point(682, 84)
        Me.ntxtGastoCuotaDeducibleOtros.Name = "ntxtGastoCuotaDeducibleOtros"
        Me.ntxtGastoCuotaDeducibleOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoCuotaDeducibleOtros.TabIndex = 11
        Me.ntxtGastoCuotaDeducibleOtros.Tag = "BizkaiaGastoCuotaDeduc"
        '
        'ntxtGastoCuotaDeducibleNOR
        '
        Me.TryDataBinding(Me.ntxtGastoCuotaDeducibleNOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoCuotaDeducibleNOR", True))
        Me.ntxtGastoCuotaDeducibleNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoCuotaDeducibleNOR.Location = New System.Drawing.Point(682, 58)
        Me.ntxtGastoCuotaDeducibleNOR.Name = "ntxtGastoCuotaDeducibleNOR"
        Me.ntxtGastoCuotaDeducibleNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoCuotaDeducibleNOR.TabIndex = 8
        Me.ntxtGastoCuotaDeducibleNOR.Tag = "BizkaiaGastoCuotaDeduc"
        '
        'ntxtGastoCuotaDeducibleRED
        '
        Me.TryDataBinding(Me.ntxtGastoCuotaDeducibleRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoCuotaDeducibleRED", True))
        Me.ntxtGastoCuotaDeducibleRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoCuotaDeducibleRED.Location = New System.Drawing.Point(682, 32)
        Me.ntxtGastoCuotaDeducibleRED.Name = "ntxtGastoCuotaDeducibleRED"
        Me.ntxtGastoCuotaDeducibleRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoCuotaDeducibleRED.TabIndex = 5
        Me.ntxtGastoCuotaDeducibleRED.Tag = "BizkaiaGastoCuotaDeduc"
        '
        'ntxtTotalDeducibleGastoCuotaSoportada
        '
        Me.TryDataBinding(Me.ntxtTotalDeducibleGastoCuotaSoportada, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleGastoCuotaSoportada", True))
        Me.ntxtTotalDeducibleGastoCuotaSoportada.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleGastoCuotaSoportada.Enabled = False
        Me.ntxtTotalDeducibleGastoCuotaSoportada.Location = New System.Drawing.Point(509, 109)
        Me.ntxtTotalDeducibleGastoCuotaSoportada.Name = "ntxtTotalDeducibleGastoCuotaSoportada"
        Me.ntxtTotalDeducibleGastoCuotaSoportada.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleGastoCuotaSoportada.TabIndex = 13
        '
        'ntxtGastoCuotaSoportadaOtros
        '
        Me.TryDataBinding(Me.ntxtGastoCuotaSoportadaOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoCuotaSoportadaOtros", True))
        Me.ntxtGastoCuotaSoportadaOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoCuotaSoportadaOtros.Location = New System.Drawing.Point(509, 84)
        Me.ntxtGastoCuotaSoportadaOtros.Name = "ntxtGastoCuotaSoportadaOtros"
        Me.ntxtGastoCuotaSoportadaOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoCuotaSoportadaOtros.TabIndex = 10
        Me.ntxtGastoCuotaSoportadaOtros.Tag = "BizkaiaGastoCuotaSopor"
        '
        'ntxtGastoCuotaSoportadaNOR
        '
        Me.TryDataBinding(Me.ntxtGastoCuotaSoportadaNOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoCuotaSoportadaNOR", True))
        Me.ntxtGastoCuotaSoportadaNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoCuotaSoportadaNOR.Location = New System.Drawing.Point(509, 58)
        Me.ntxtGastoCuotaSoportadaNOR.Name = "ntxtGastoCuotaSoportadaNOR"
        Me.ntxtGastoCuotaSoportadaNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoCuotaSoportadaNOR.TabIndex = 7
        Me.ntxtGastoCuotaSoportadaNOR.Tag = "BizkaiaGastoCuotaSopor"
        '
        'ntxtGastoCuotaSoportadaRED
        '
        Me.TryDataBinding(Me.ntxtGastoCuotaSoportadaRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoCuotaSoportadaRED", True))
        Me.ntxtGastoCuotaSoportadaRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoCuotaSoportadaRED.Location = New System.Drawing.Point(509, 32)
        Me.ntxtGastoCuotaSoportadaRED.Name = "ntxtGastoCuotaSoportadaRED"
    End Sub

End Class
