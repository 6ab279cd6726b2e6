Partial Public Class MntoFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'ntxtModifRECuota
        '
        Me.ntxtModifRECuota.Location = New System.Drawing.Point(691, 7)
        Me.ntxtModifRECuota.Name = "ntxtModifRECuota"
        Me.ntxtModifRECuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtModifRECuota.TabIndex = 1
        Me.ntxtModifRECuota.Tag = "CuotaDevengada"
        '
        'lblModBasCuotRec
        '
        Me.lblModBasCuotRec.Location = New System.Drawing.Point(3, 11)
        Me.lblModBasCuotRec.Name = "lblModBasCuotRec"
        Me.lblModBasCuotRec.Size = New System.Drawing.Size(340, 13)
        Me.lblModBasCuotRec.TabIndex = 30
        Me.lblModBasCuotRec.Text = "Modificaciones bases y cuotas del recargo de equivalencia"
        '
        'ntxtModifREBI
        '
        Me.TryDataBinding(Me.ntxtModifREBI, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifREBI", True))
        Me.ntxtModifREBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtModifREBI.Location = New System.Drawing.Point(447, 7)
        Me.ntxtModifREBI.Name = "ntxtModifREBI"
        Me.ntxtModifREBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtModifREBI.TabIndex = 0
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.NTxtCACuota)
        Me.Panel11.Controls.Add(Me.ntxtMod80)
        Me.Panel11.Controls.Add(Me.lblMod80)
        Me.Panel11.Location = New System.Drawing.Point(3, 762)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(805, 34)
        Me.Panel11.TabIndex = 13
        Me.Panel11.Tag = "303B,322B"
        Me.Panel11.Visible = False
        '
        'NTxtCACuota
        '
        Me.TryDataBinding(Me.NTxtCACuota, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifCACuota", True))
        Me.NTxtCACuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtCACuota.Location = New System.Drawing.Point(691, 7)
        Me.NTxtCACuota.Name = "NTxtCACuota"
        Me.NTxtCACuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtCACuota.TabIndex = 1
        Me.NTxtCACuota.Tag = "CuotaDevengada"
        '
        'ntxtMod80
        '
        Me.TryDataBinding(Me.ntxtMod80, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifCABI", True))
        Me.ntxtMod80.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtMod80.Location = New System.Drawing.Point(447, 7)
        Me.ntxtMod80.Name = "ntxtMod80"
        Me.ntxtMod80.Size = New System.Drawing.Size(100, 21)
        Me.ntxtMod80.TabIndex = 0
        '
        'lblMod80
        '
        Me.lblMod80.Location = New System.Drawing.Point(3, 11)
        Me.lblMod80.Name = "lblMod80"
        Me.lblMod80.Size = New System.Drawing.Size(391, 13)
        Me.lblMod80.TabIndex = 35
        Me.lblMod80.Text = "Modificaciones bases y cuotas, artículo 80.3 y 80.4 NFIVA (Bizkaia)"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.ntxtTotal)
        Me.Panel12.Controls.Add(Me.lblTotalDev)
        Me.Panel12.Location = New System.Drawing.Point(3, 802)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(804, 34)
        Me.Panel12.TabIndex = 14
        '
        'ntxtTotal
        '
        Me.TryDataBinding(Me.ntxtTotal, New System.Windows.Forms.Binding("Text", Me, "Devengado_Total", True))
        Me.ntxtTotal.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotal.Enabled = False
        Me.ntxtTotal.Location = New System.Drawing.Point(691, 7)
        Me.ntxtTotal.Name = "ntxtTotal"
        Me.ntxtTotal.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotal.TabIndex = 0
        Me.ntxtTotal.Tag = "TotalDevengada"
        '
        'lblTotalDev
        '
        Me.lblTotalDev.Location = New System.Drawing.Point(3, 11)
        Me.lblTotalDev.Name = "lblTotalDev"
        Me.lblTotalDev.Size = New System.Drawing.Size(141, 13)
        Me.lblTotalDev.TabIndex = 38
        Me.lblTotalDev.Text = "Total Cuota Devengada"
        '
        'UiIVADed
        '
        Me.UiIVADed.Controls.Add(Me.FlowPanelDeducible)
        Me.UiIVADed.Key = "UITbIVADed"
        Me.UiIVADed.Location = New System.Drawing.Point(1, 21)
        Me.UiIVADed.Name = "UiIVADed"
        Me.UiIVADed.Size = New System.Drawing.Size(838, 840)
        Me.UiIVADed.TabStop = True
        Me.UiIVADed.Tag = "303,303B,303A,320G,322,322B,322G"
        Me.UiIVADed.Text = "IVA deducible"
        '
        'FlowPanelDeducible
        '
        Me.FlowPanelDeducible.AutoScroll = True
        Me.FlowPanelDeducible.Controls.Add(Me.Panel4)
        Me.FlowPanelDeducible.Controls.Add(Me.Panel13)
        Me.FlowPanelDeducible.Controls.Add(Me.Panel16)
        Me.FlowPanelDeducible.Controls.Add(Me.Panel18)
        Me.FlowPanelDeducible.Controls.Add(Me.Panel21)
        Me.FlowPanelDeducible.Controls.Add(Me.Panel24)
        Me.FlowPanelDeducible.Controls.Add(Me.Panel25)
        Me.FlowPanelDeducible.Controls.Add(Me.Panel26)
        Me.FlowPanelDeducible.Controls.Add(Me.Panel27)
        Me.FlowPanelDeducible.Controls.Add(Me.Panel28)
        Me.FlowPanelDeducible.Controls.Add(Me.PnlAdministracion390B)
        Me.FlowPanelDeducible.Controls.Add(Me.Panel29)
        Me.FlowPanelDeducible.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowPanelDeducible.Location = New System.Drawing.Point(0, 0)
        Me.FlowPanelDeducible.Name = "FlowPanelDeducible"
        Me.FlowPanelDeducible.Size = New System.Drawing.Size(838, 840)
        Me.FlowPanelDeducible.TabIndex = 51
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblBaseDed)
        Me.Panel4.Controls.Add(Me.lblDCuota)
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(804, 21)
        Me.Panel4.TabIndex = 52
        '
        'lblBaseDed
        '
        Me.lblBaseDed.Location = New System.Drawing.Point(598, 4)
        Me.lblBaseDed.Name = "lblBaseDed"
        Me.lblBaseDed.Size = New System.Drawing.Size(35, 13)
        Me.lblBaseDed.TabIndex = 19
        Me.lblBaseDed.Text = "Base"
        '
        'lblDCuota
        '
        Me.lblDCuota.Location = New System.Drawing.Point(743, 4)
        Me.lblDCuota.Name = "lblDCuota"
        Me.lblDCuota.Size = New System.Drawing.Size(41, 13)
        Me.lblDCuota.TabIndex = 50
        Me.lblDCuota.Text = "Cuota"
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.ntxtRDIGCuota)
        Me.Panel13.Controls.Add(Me.NTxtDeducOIGCuota)
        Me.Panel13.Controls.Add(Me.ntxtRDIGBI)
        Me.Panel13.Controls.Add(Me.NumericTextBox2)
        Me.Panel13.Controls.Add(Me.lblRDIG)
        Me.Panel13.Controls.Add(Me.Label24)
        Me.Panel13.Controls.Add(Me.NTxtOIGNetoCuota)
        Me.Panel13.Controls.Add(Me.ntxtOIGInvCuota)
        Me.Panel13.Controls.Add(Me.NTxtOIGNetoBI)
        Me.Panel13.Controls.Add(Me.ntxtOIGCuota)
        Me.Panel13.Controls.Add(Me.Label20)
        Me.Panel13.Controls.Add(Me.ntxtOIGInvBI)
        Me.Panel13.Controls.Add(Me.ntxtOIGCBI)
        Me.Panel13.Controls.Add(Me.lblOIGInv)
        Me.Panel13.Controls.Add(Me.lblOIGC)
        Me.Panel13.Location = New System.Drawing.Point(3, 30)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(804, 138)
        Me.Panel13.TabIndex = 0
        '
        'ntxtRDIGCuota
        '
        Me.TryDataBinding(Me.ntxtRDIGCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_RDIGuota", True))
        Me.ntxtRDIGCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRDIGCuota.Location = New System.Drawing.Point(684, 107)
        Me.ntxtRDIGCuota.Name = "ntxtRDIGCuota"
        Me.ntxtRDIGCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRDIGCuota.TabIndex = 9
        Me.ntxtRDIGCuota.Tag = "CuotaDeducible,322"
        Me.ntxtRDIGCuota.Visible = False
        '
        'NTxtDeducOIGCuota
        '
        Me.TryDataBinding(Me.NTxtDeducOIGCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIGCuota", True))
        Me.NTxtDeducOIGCuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtDeducOIGCuota.Location = New System.Drawing.Point(684, 82)
        Me.NTxtDeducOIGCuota.Name = "NTxtDeducOIGCuota"
        Me.NTxtDeducOIGCuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtDeducOIGCuota.TabIndex = 7
        Me.NTxtDeducOIGCuota.Tag = "CuotaDeducible,322G"
        Me.NTxtDeducOIGCuota.Visible = False
        '
        'ntxtRDIGBI
        '
        Me.TryDataBinding(Me.ntxtRDIGBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_RDIGBI", True))
        Me.ntxtRDIGBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRDIGBI.Location = New System.Drawing.Point(533, 107)
        Me.ntxtRDIGBI.Name = "ntxtRDIGBI"
        Me.ntxtRDIGBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRDIGBI.TabIndex = 8
        Me.ntxtRDIGBI.Tag = "322"
        Me.ntxtRDIGBI.Visible = False
        '
        'NumericTextBox2
        '
        Me.TryDataBinding(Me.NumericTextBox2, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIGBI", True))
        Me.NumericTextBox2.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox2.Location = New System.Drawing.Point(533, 82)
        Me.NumericTextBox2.Name = "NumericTextBox2"
        Me.NumericTextBox2.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox2.TabIndex = 6
        Me.NumericTextBox2.Tag = "322G"
        Me.NumericTextBox2.Visible = False
        '
        'lblRDIG
        '
        Me.lblRDIG.Location = New System.Drawing.Point(3, 111)
        Me.lblRDIG.Name = "lblRDIG"
        Me.lblRDIG.Size = New System.Drawing.Size(233, 13)
        Me.lblRDIG.TabIndex = 2
        Me.lblRDIG.Tag = "322"
        Me.lblRDIG.Text = "Rectificación de deducciones intragrupo"
        Me.lblRDIG.Visible = False
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(3, 86)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(492, 13)
        Me.Label24.TabIndex = 20
        Me.Label24.Tag = "322G"
        Me.Label24.Text = "Por cuotas soportadas en operaciones intragrupo (corrientes + inversión) (positiv" & _
            "as)"
        Me.Label24.Visible = False
        '
        'NTxtOIGNetoCuota
        '
        Me.TryDataBinding(Me.NTxtOIGNetoCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIGNetoCuota", True))
        Me.NTxtOIGNetoCuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtOIGNetoCuota.Location = New System.Drawing.Point(684, 57)
        Me.NTxtOIGNetoCuota.Name = "NTxtOIGNetoCuota"
        Me.NTxtOIGNetoCuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtOIGNetoCuota.TabIndex = 5
        Me.NTxtOIGNetoCuota.Tag = "CuotaDeducible,322B"
        Me.NTxtOIGNetoCuota.Visible = False
        '
        'ntxtOIGInvCuota
        '
        Me.TryDataBinding(Me.ntxtOIGInvCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIGInvCuota", True))
        Me.ntxtOIGInvCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOIGInvCuota.Location = New System.Drawing.Point(684, 30)
        Me.ntxtOIGInvCuota.Name = "ntxtOIGInvCuota"
        Me.ntxtOIGInvCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOIGInvCuota.TabIndex = 3
        Me.ntxtOIGInvCuota.Tag = "CuotaDeducible,322"
        Me.ntxtOIGInvCuota.Visible = False
        '
        'NTxtOIGNetoBI
        '
        Me.TryDataBinding(Me.NTxtOIGNetoBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIGNetoBI", True))
        Me.NTxtOIGNetoBI.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtOIGNetoBI.Location = New System.Drawing.Point(533, 57)
        Me.NTxtOIGNetoBI.Name = "NTxtOIGNetoBI"
        Me.NTxtOIGNetoBI.Size = New System.Drawing.Size(100, 21)
        Me.NTxtOIGNetoBI.TabIndex = 4
        Me.NTxtOIGNetoBI.Tag = "322B"
        Me.NTxtOIGNetoBI.Visible = False
        '
        'ntxtOIGCuota
        '
        Me.TryDataBinding(Me.ntxtOIGCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIGCCuota", True))
        Me.ntxtOIGCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOIGCuota.Location = New System.Drawing.Point(684, 5)
        Me.ntxtOIGCuota.Name = "ntxtOIGCuota"
        Me.ntxtOIGCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOIGCuota.TabIndex = 1
        Me.ntxtOIGCuota.Tag = "CuotaDeducible,322"
        Me.ntxtOIGCuota.Visible = False
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(3, 61)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(343, 13)
        Me.Label20.TabIndex = 1
        Me.Label20.Tag = "322B"
        Me.Label20.Text = "Por cuotas soportadas en operaciones intragrupo (Bizkaia)"
        Me.Label20.Visible = False
        '
        'ntxtOIGInvBI
        '
        Me.TryDataBinding(Me.ntxtOIGInvBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIGInvBI", True))
        Me.ntxtOIGInvBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOIGInvBI.Location = New System.Drawing.Point(533, 30)
        Me.ntxtOIGInvBI.Name = "ntxtOIGInvBI"
        Me.ntxtOIGInvBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOIGInvBI.TabIndex = 2
        Me.ntxtOIGInvBI.Tag = "322"
        Me.ntxtOIGInvBI.Visible = False
        '
        'ntxtOIGCBI
        '
        Me.TryDataBinding(Me.ntxtOIGCBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIGCBI", True))
        Me.ntxtOIGCBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOIGCBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtOIGCBI.Name = "ntxtOIGCBI"
        Me.ntxtOIGCBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOIGCBI.TabIndex = 0
        Me.ntxtOIGCBI.Tag = "322"
        Me.ntxtOIGCBI.Visible = False
        '
        'lblOIGInv
        '
        Me.lblOIGInv.Location = New System.Drawing.Point(3, 35)
        Me.lblOIGInv.Name = "lblOIGInv"
        Me.lblOIGInv.Size = New System.Drawing.Size(491, 13)
        Me.lblOIGInv.TabIndex = 1
        Me.lblOIGInv.Tag = "322"
        Me.lblOIGInv.Text = "Por cuotas soportadas en operaciones intragrupo con bienes de inversión (positiva" & _
            "s)"
        Me.lblOIGInv.Visible = False
        '
        'lblOIGC
        '
        Me.lblOIGC.Location = New System.Drawing.Point(3, 9)
        Me.lblOIGC.Name = "lblOIGC"
        Me.lblOIGC.Size = New System.Drawing.Size(413, 13)
        Me.lblOIGC.TabIndex = 10
        Me.lblOIGC.Tag = "322"
        Me.lblOIGC.Text = "Por cuotas soportadas en operaciones intragrupo corrientes (positivas)"
        Me.lblOIGC.Visible = False
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.NumericTextBox16)
        Me.Panel16.Controls.Add(Me.NumericTextBox17)
        Me.Panel16.Controls.Add(Me.Label26)
        Me.Panel16.Controls.Add(Me.NTxtDeducOICuota)
        Me.Panel16.Controls.Add(Me.NumericTextBox15)
        Me.Panel16.Controls.Add(Me.Label25)
        Me.Panel16.Controls.Add(Me.NTxtOINetoCuota)
        Me.Panel16.Controls.Add(Me.ntxtOIInvCuota)
        Me.Panel16.Controls.Add(Me.NTxtOINetoBI)
        Me.Panel16.Controls.Add(Me.ntxtOICCuota)
        Me.Panel16.Controls.Add(Me.Label21)
        Me.Panel16.Controls.Add(Me.ntxtOIInvBI)
        Me.Panel16.Controls.Add(Me.ntxtOICBI)
        Me.Panel16.Controls.Add(Me.lblOII)
        Me.Panel16.Controls.Add(Me.lblOIC)
        Me.Panel16.Location = New System.Drawing.Point(3, 174)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(804, 136)
        Me.Panel16.TabIndex = 1
        '
        'NumericTextBox16
        '
        Me.TryDataBinding(Me.NumericTextBox16, New System.Windows.Forms.Binding("Text", Me, "Deducible_ModifOICuota", True))
        Me.NumericTextBox16.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox16.Location = New System.Drawing.Point(684, 107)
        Me.NumericTextBox16.Name = "NumericTextBox16"
        Me.NumericTextBox16.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox16.TabIndex = 9
        Me.NumericTextBox16.Tag = "CuotaDeducible"
        Me.NumericTextBox16.Visible = False
        '
        'NumericTextBox17
        '
        Me.TryDataBinding(Me.NumericTextBox17, New System.Windows.Forms.Binding("Text", Me, "Deducible_ModifOIBI", True))
        Me.NumericTextBox17.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox17.Location = New System.Drawing.Point(533, 107)
        Me.NumericTextBox17.Name = "NumericTextBox17"
        Me.NumericTextBox17.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox17.TabIndex = 8
        Me.NumericTextBox17.Visible = False
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(3, 111)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(494, 13)
        Me.Label26.TabIndex = 37
        Me.Label26.Text = "Por cuotas soportadas en operaciones Interiores (corrientes + inversión) (negativ" & _
            "as)"
        Me.Label26.Visible = False
        '
        'NTxtDeducOICuota
        '
        Me.TryDataBinding(Me.NTxtDeducOICuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_OICuota", True))
        Me.NTxtDeducOICuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtDeducOICuota.Location = New System.Drawing.Point(684, 81)
        Me.NTxtDeducOICuota.Name = "NTxtDeducOICuota"
        Me.NTxtDeducOICuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtDeducOICuota.TabIndex = 7
        Me.NTxtDeducOICuota.Tag = "CuotaDeducible,320G,322G"
        Me.NTxtDeducOICuota.Visible = False
        '
        'NumericTextBox15
        '
        Me.TryDataBinding(Me.NumericTextBox15, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIBI", True))
        Me.NumericTextBox15.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox15.Location = New System.Drawing.Point(533, 81)
        Me.NumericTextBox15.Name = "NumericTextBox15"
        Me.NumericTextBox15.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox15.TabIndex = 6
        Me.NumericTextBox15.Tag = "320G,322G"
        Me.NumericTextBox15.Visible = False
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(3, 85)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(489, 13)
        Me.Label25.TabIndex = 34
        Me.Label25.Tag = "320G,322G"
        Me.Label25.Text = "Por cuotas soportadas en operaciones Interiores (corrientes + inversión) (positiv" & _
            "as)"
        Me.Label25.Visible = False
        '
        'NTxtOINetoCuota
        '
        Me.TryDataBinding(Me.NTxtOINetoCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_OINetoCuota", True))
        Me.NTxtOINetoCuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtOINetoCuota.Location = New System.Drawing.Point(684, 56)
        Me.NTxtOINetoCuota.Name = "NTxtOINetoCuota"
        Me.NTxtOINetoCuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtOINetoCuota.TabIndex = 5
        Me.NTxtOINetoCuota.Tag = "CuotaDeducible,303B,322B"
        Me.NTxtOINetoCuota.Visible = False
        '
        'ntxtOIInvCuota
        '
        Me.TryDataBinding(Me.ntxtOIInvCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIInvCuota", True))
        Me.ntxtOIInvCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOIInvCuota.Location = New System.Drawing.Point(684, 30)
        Me.ntxtOIInvCuota.Name = "ntxtOIInvCuota"
        Me.ntxtOIInvCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOIInvCuota.TabIndex = 3
        Me.ntxtOIInvCuota.Tag = "CuotaDeducible,303,303A,322"
        Me.ntxtOIInvCuota.Visible = False
        '
        'NTxtOINetoBI
        '
        Me.TryDataBinding(Me.NTxtOINetoBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_OINetoBI", True))
        Me.NTxtOINetoBI.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtOINetoBI.Location = New System.Drawing.Point(533, 56)
        Me.NTxtOINetoBI.Name = "NTxtOINetoBI"
        Me.NTxtOINetoBI.Size = New System.Drawing.Size(100, 21)
        Me.NTxtOINetoBI.TabIndex = 4
        Me.NTxtOINetoBI.Tag = ""
        Me.NTxtOINetoBI.Visible = False
        '
        'ntxtOICCuota
        '
        Me.TryDataBinding(Me.ntxtOICCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_OICCuota", True))
        Me.ntxtOICCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOICCuota.Location = New System.Drawing.Point(684, 5)
        Me.ntxtOICCuota.Name = "ntxtOICCuota"
        Me.ntxtOICCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOICCuota.TabIndex = 1
        Me.ntxtOICCuota.Tag = "CuotaDeducible,303,303A,322"
        Me.ntxtOICCuota.Visible = False
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(3, 60)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(340, 13)
        Me.Label21.TabIndex = 7
        Me.Label21.Tag = "303B,322B"
        Me.Label21.Text = "Por cuotas soportadas en operaciones Interiores (Bizkaia)"
        Me.Label21.Visible = False
        '
        'ntxtOIInvBI
        '
        Me.TryDataBinding(Me.ntxtOIInvBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIInvBI", True))
        Me.ntxtOIInvBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOIInvBI.Location = New System.Drawing.Point(533, 30)
        Me.ntxtOIInvBI.Name = "ntxtOIInvBI"
        Me.ntxtOIInvBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOIInvBI.TabIndex = 2
        Me.ntxtOIInvBI.Tag = "303,322"
        Me.ntxtOIInvBI.Visible = False
        '
        'ntxtOICBI
        '
        Me.TryDataBinding(Me.ntxtOICBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_OICBI", True))
        Me.ntxtOICBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOICBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtOICBI.Name = "ntxtOICBI"
        Me.ntxtOICBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOICBI.TabIndex = 0
        Me.ntxtOICBI.Tag = "303,322"
        Me.ntxtOICBI.Visible = False
        '
        'lblOII
        '
        Me.lblOII.Location = New System.Drawing.Point(3, 34)
        Me.lblOII.Name = "lblOII"
        Me.lblOII.Size = New System.Drawing.Size(403, 13)
        Me.lblOII.TabIndex = 4
        Me.lblOII.Tag = "303,322,303A"
        Me.lblOII.Text = "Por cuotas soportadas en operaciones interiores inversión (positivas)"
        Me.lblOII.Visible = False
        '
        'lblOIC
        '
        Me.lblOIC.Location = New System.Drawing.Point(3, 9)
        Me.lblOIC.Name = "lblOIC"
        Me.lblOIC.Size = New System.Drawing.Size(408, 13)
        Me.lblOIC.TabIndex = 3
        Me.lblOIC.Tag = "303,322,303A"
        Me.lblOIC.Text = "Por cuotas soportadas en operaciones interiores corrientes (positivas)"
        Me.lblOIC.Visible = False
        '
        'Panel18
        '
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Controls.Add(Me.NumericTextBox20)
        Me.Panel18.Controls.Add(Me.NumericTextBox21)
        Me.Panel18.Controls.Add(Me.Label28)
        Me.Panel18.Controls.Add(Me.NumericTextBox18)
        Me.Panel18.Controls.Add(Me.NumericTextBox19)
        Me.Panel18.Controls.Add(Me.Label27)
        Me.Panel18.Controls.Add(Me.ntxtIMCuota)
        Me.Panel18.Controls.Add(Me.ntxtIMInvCuota)
        Me.Panel18.Controls.Add(Me.ntxtIMBI)
        Me.Panel18.Controls.Add(Me.ntxtIMCCuota)
        Me.Panel18.Controls.Add(Me.lblIM)
        Me.Panel18.Controls.Add(Me.ntxtIMInvBI)
        Me.Panel18.Controls.Add(Me.ntxtIMCBI)
        Me.Panel18.Controls.Add(Me.lblIMI)
        Me.Panel18.Controls.Add(Me.lblIMC)
        Me.Panel18.Location = New System.Drawing.Point(3, 316)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(804, 135)
        Me.Panel18.TabIndex = 2
        '
        'NumericTextBox20
        '
        Me.TryDataBinding(Me.NumericTextBox20, New System.Windows.Forms.Binding("Text", Me, "Deducible_ModifIMCuota", True))
        Me.NumericTextBox20.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox20.Location = New System.Drawing.Point(684, 107)
        Me.NumericTextBox20.Name = "NumericTextBox20"
        Me.NumericTextBox20.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox20.TabIndex = 10
        Me.NumericTextBox20.Tag = "CuotaDeducible"
        Me.NumericTextBox20.Visible = False
        '
        'NumericTextBox21
        '
        Me.TryDataBinding(Me.NumericTextBox21, New System.Windows.Forms.Binding("Text", Me, "Deducible_ModifIMBI", True))
        Me.NumericTextBox21.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox21.Location = New System.Drawing.Point(533, 107)
        Me.NumericTextBox21.Name = "NumericTextBox21"
        Me.NumericTextBox21.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox21.TabIndex = 9
        Me.NumericTextBox21.Visible = False
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(3, 111)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(465, 13)
        Me.Label28.TabIndex = 37
        Me.Label28.Text = "Por cuotas soportadas en las importaciones (corrientes + inversión) (negativas)"
        Me.Label28.Visible = False
        '
        'NumericTextBox18
        '
        Me.TryDataBinding(Me.NumericTextBox18, New System.Windows.Forms.Binding("Text", Me, "Deducible_IMCuota", True))
        Me.NumericTextBox18.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox18.Location = New System.Drawing.Point(684, 82)
        Me.NumericTextBox18.Name = "NumericTextBox18"
        Me.NumericTextBox18.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox18.TabIndex = 8
        Me.NumericTextBox18.Tag = "CuotaDeducible,320G,322G"
        Me.NumericTextBox18.Visible = False
        '
        'NumericTextBox19
        '
        Me.TryDataBinding(Me.NumericTextBox19, New System.Windows.Forms.Binding("Text", Me, "Deducible_IMBI", True))
        Me.NumericTextBox19.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox19.Location = New System.Drawing.Point(533, 82)
        Me.NumericTextBox19.Name = "NumericTextBox19"
        Me.NumericTextBox19.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox19.TabIndex = 7
        Me.NumericTextBox19.Tag = "320G,322G"
        Me.NumericTextBox19.Visible = False
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(3, 86)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(460, 13)
        Me.Label27.TabIndex = 34
        Me.Label27.Tag = "320G,322G"
        Me.Label27.Text = "Por cuotas soportadas en las importaciones (corrientes + inversión) (positivas)"
        Me.Label27.Visible = False
        '
        'ntxtIMCuota
        '
        Me.TryDataBinding(Me.ntxtIMCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_IMNetoCuota", True))
        Me.ntxtIMCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIMCuota.Location = New System.Drawing.Point(684, 57)
        Me.ntxtIMCuota.Name = "ntxtIMCuota"
        Me.ntxtIMCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIMCuota.TabIndex = 6
        Me.ntxtIMCuota.Tag = "CuotaDeducible,303B,322B"
        Me.ntxtIMCuota.Visible = False
        '
        'ntxtIMInvCuota
        '
        Me.TryDataBinding(Me.ntxtIMInvCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_IMInvCuota", True))
        Me.ntxtIMInvCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIMInvCuota.Location = New System.Drawing.Point(684, 30)
        Me.ntxtIMInvCuota.Name = "ntxtIMInvCuota"
        Me.ntxtIMInvCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIMInvCuota.TabIndex = 4
        Me.ntxtIMInvCuota.Tag = "CuotaDeducible,303,303A,322"
        Me.ntxtIMInvCuota.Visible = False
        '
        'ntxtIMBI
        '
        Me.TryDataBinding(Me.ntxtIMBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_IMNetoBI", True))
        Me.ntxtIMBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIMBI.Location = New System.Drawing.Point(533, 57)
        Me.ntxtIMBI.Name = "ntxtIMBI"
        Me.ntxtIMBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIMBI.TabIndex = 5
        Me.ntxtIMBI.Visible = False
        '
        'ntxtIMCCuota
        '
        Me.TryDataBinding(Me.ntxtIMCCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_IMCCuota", True))
        Me.ntxtIMCCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIMCCuota.Location = New System.Drawing.Point(684, 5)
        Me.ntxtIMCCuota.Name = "ntxtIMCCuota"
        Me.ntxtIMCCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIMCCuota.TabIndex = 2
        Me.ntxtIMCCuota.Tag = "CuotaDeducible,303,303A,322"
        Me.ntxtIMCCuota.Visible = False
        '
        'lblIM
        '
        Me.lblIM.Location = New System.Drawing.Point(3, 61)
        Me.lblIM.Name = "lblIM"
        Me.lblIM.Size = New System.Drawing.Size(311, 13)
        Me.lblIM.TabIndex = 7
        Me.lblIM.Tag = "303B,322B"
        Me.lblIM.Text = "Por cuotas soportadas en las importaciones (Bizkaia)"
        Me.lblIM.Visible = False
        '
        'ntxtIMInvBI
        '
        Me.TryDataBinding(Me.ntxtIMInvBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_IMInvBI", True))
        Me.ntxtIMInvBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIMInvBI.Location = New System.Drawing.Point(533, 31)
        Me.ntxtIMInvBI.Name = "ntxtIMInvBI"
        Me.ntxtIMInvBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIMInvBI.TabIndex = 3
        Me.ntxtIMInvBI.Tag = "303,322"
        Me.ntxtIMInvBI.Visible = False
        '
        'ntxtIMCBI
        '
        Me.TryDataBinding(Me.ntxtIMCBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_IMCBI", True))
        Me.ntxtIMCBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIMCBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtIMCBI.Name = "ntxtIMCBI"
        Me.ntxtIMCBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIMCBI.TabIndex = 1
        Me.ntxtIMCBI.Tag = "303,322"
        Me.ntxtIMCBI.Visible = False
        '
        'lblIMI
        '
        Me.lblIMI.Location = New System.Drawing.Point(3, 35)
        Me.lblIMI.Name = "lblIMI"
        Me.lblIMI.Size = New System.Drawing.Size(453, 13)
        Me.lblIMI.TabIndex = 6
        Me.lblIMI.Tag = "303,322,303A"
        Me.lblIMI.Text = "Por cuotas soportadas en las importaciones de bienes de inversión (positivas)"
        Me.lblIMI.Visible = False
        '
        'lblIMC
        '
        Me.lblIMC.Location = New System.Drawing.Point(3, 9)
        Me.lblIMC.Name = "lblIMC"
        Me.lblIMC.Size = New System.Drawing.Size(440, 13)
        Me.lblIMC.TabIndex = 0
        Me.lblIMC.Tag = "303,322,303A"
        Me.lblIMC.Text = "Por cuotas soportadas en las importaciones de bienes corrientes (positivas)"
        Me.lblIMC.Visible = False
        '
        'Panel21
        '
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.Controls.Add(Me.NumericTextBox24)
        Me.Panel21.Controls.Add(Me.NumericTextBox25)
        Me.Panel21.Controls.Add(Me.Label30)
        Me.Panel21.Controls.Add(Me.NTxtDeducAICuota)
        Me.Panel21.Controls.Add(Me.NumericTextBox23)
        Me.Panel21.Controls.Add(Me.Label29)
        Me.Panel21.Controls.Add(Me.ntxtDAICuota)
        Me.Panel21.Controls.Add(Me.ntxtAIInvCuota)
        Me.Panel21.Controls.Add(Me.ntxtDAIBI)
        Me.Panel21.Controls.Add(Me.ntxtAICCuota)
        Me.Panel21.Controls.Add(Me.lblAI)
        Me.Panel21.Controls.Add(Me.ntxtAIInvBI)
        Me.Panel21.Controls.Add(Me.ntxtAICBI)
        Me.Panel21.Controls.Add(Me.lblAII)
        Me.Panel21.Controls.Add(Me.lblAIC)
        Me.Panel21.Location = New System.Drawing.Point(3, 457)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(804, 133)
    End Sub

End Class
