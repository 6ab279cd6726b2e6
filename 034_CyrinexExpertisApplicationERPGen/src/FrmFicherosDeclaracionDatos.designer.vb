Partial Class FrmFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()

        '
        'NTxtOIGNetoCuota
        '
        TryDataBinding(Me.NTxtOIGNetoCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIGNetoCuota", True))
        Me.NTxtOIGNetoCuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtOIGNetoCuota.Location = New System.Drawing.Point(684, 5)
        Me.NTxtOIGNetoCuota.Name = "NTxtOIGNetoCuota"
        Me.NTxtOIGNetoCuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtOIGNetoCuota.TabIndex = 19
        Me.NTxtOIGNetoCuota.Tag = "CuotaDeducible"
        '
        'NTxtOIGNetoBI
        '
        TryDataBinding(Me.NTxtOIGNetoBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIGNetoBI", True))
        Me.NTxtOIGNetoBI.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtOIGNetoBI.Location = New System.Drawing.Point(533, 5)
        Me.NTxtOIGNetoBI.Name = "NTxtOIGNetoBI"
        Me.NTxtOIGNetoBI.Size = New System.Drawing.Size(100, 21)
        Me.NTxtOIGNetoBI.TabIndex = 18
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(3, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(343, 13)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Por cuotas soportadas en operaciones intragrupo (Bizkaia)"
        '
        'lblDCuota
        '
        Me.lblDCuota.Location = New System.Drawing.Point(729, 7)
        Me.lblDCuota.Name = "lblDCuota"
        Me.lblDCuota.Size = New System.Drawing.Size(41, 13)
        Me.lblDCuota.TabIndex = 50
        Me.lblDCuota.Text = "Cuota"
        '
        'Panel29
        '
        Me.Panel29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel29.Controls.Add(Me.ntxtDDiferencia)
        Me.Panel29.Controls.Add(Me.lblDifDed)
        Me.Panel29.Location = New System.Drawing.Point(13, 640)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(804, 31)
        Me.Panel29.TabIndex = 49
        '
        'ntxtDDiferencia
        '
        TryDataBinding(Me.ntxtDDiferencia, New System.Windows.Forms.Binding("Text", Me, "Diferencia", True))
        Me.ntxtDDiferencia.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDDiferencia.Enabled = False
        Me.ntxtDDiferencia.Location = New System.Drawing.Point(684, 5)
        Me.ntxtDDiferencia.Name = "ntxtDDiferencia"
        Me.ntxtDDiferencia.Size = New System.Drawing.Size(100, 21)
        Me.ntxtDDiferencia.TabIndex = 17
        Me.ntxtDDiferencia.Tag = "TotalResultado"
        '
        'lblDifDed
        '
        Me.lblDifDed.Location = New System.Drawing.Point(6, 9)
        Me.lblDifDed.Name = "lblDifDed"
        Me.lblDifDed.Size = New System.Drawing.Size(166, 13)
        Me.lblDifDed.TabIndex = 16
        Me.lblDifDed.Text = "Resultado Régimen General"
        '
        'Panel28
        '
        Me.Panel28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel28.Controls.Add(Me.ntxtDTotal)
        Me.Panel28.Controls.Add(Me.lblDedTotal)
        Me.Panel28.Location = New System.Drawing.Point(13, 607)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(804, 31)
        Me.Panel28.TabIndex = 48
        '
        'ntxtDTotal
        '
        TryDataBinding(Me.ntxtDTotal, New System.Windows.Forms.Binding("Text", Me, "Deducible_Total", True))
        Me.ntxtDTotal.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDTotal.Enabled = False
        Me.ntxtDTotal.Location = New System.Drawing.Point(684, 5)
        Me.ntxtDTotal.Name = "ntxtDTotal"
        Me.ntxtDTotal.Size = New System.Drawing.Size(100, 21)
        Me.ntxtDTotal.TabIndex = 16
        Me.ntxtDTotal.Tag = "TotalDeducible"
        '
        'lblDedTotal
        '
        Me.lblDedTotal.Location = New System.Drawing.Point(3, 9)
        Me.lblDedTotal.Name = "lblDedTotal"
        Me.lblDedTotal.Size = New System.Drawing.Size(91, 13)
        Me.lblDedTotal.TabIndex = 15
        Me.lblDedTotal.Text = "Total a deducir"
        '
        'Panel27
        '
        Me.Panel27.Controls.Add(Me.NumericTextBox3)
        Me.Panel27.Controls.Add(Me.lblRegApl)
        Me.Panel27.Location = New System.Drawing.Point(13, 574)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(804, 31)
        Me.Panel27.TabIndex = 47
        '
        'NumericTextBox3
        '
        Me.NumericTextBox3.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox3.Enabled = False
        Me.NumericTextBox3.Location = New System.Drawing.Point(684, 5)
        Me.NumericTextBox3.Name = "NumericTextBox3"
        Me.NumericTextBox3.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox3.TabIndex = 15
        Me.NumericTextBox3.Tag = "CuotaDeducible"
        '
        'lblRegApl
        '
        Me.lblRegApl.Location = New System.Drawing.Point(3, 9)
        Me.lblRegApl.Name = "lblRegApl"
        Me.lblRegApl.Size = New System.Drawing.Size(499, 13)
        Me.lblRegApl.TabIndex = 14
        Me.lblRegApl.Text = "Regularización por aplicación del porcentaje definitivo de prorrata (solo en el m" & _
            "es 12)"
        '
        'Panel26
        '
        Me.Panel26.Controls.Add(Me.ntxtRI)
        Me.Panel26.Controls.Add(Me.lblRI)
        Me.Panel26.Location = New System.Drawing.Point(13, 541)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(804, 31)
        Me.Panel26.TabIndex = 45
        '
        'ntxtRI
        '
        TryDataBinding(Me.ntxtRI, New System.Windows.Forms.Binding("Text", Me, "Deducible_RI", True))
        Me.ntxtRI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRI.Location = New System.Drawing.Point(684, 5)
        Me.ntxtRI.Name = "ntxtRI"
        Me.ntxtRI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRI.TabIndex = 45
        Me.ntxtRI.Tag = "CuotaDeducible"
        '
        'lblRI
        '
        Me.lblRI.Location = New System.Drawing.Point(3, 9)
        Me.lblRI.Name = "lblRI"
        Me.lblRI.Size = New System.Drawing.Size(391, 13)
        Me.lblRI.TabIndex = 13
        Me.lblRI.Text = "Regularización bienes de inversión (Regularización de Inversiones)"
        '
        'Panel25
        '
        Me.Panel25.Controls.Add(Me.ntxtAGP)
        Me.Panel25.Controls.Add(Me.lblAGP)
        Me.Panel25.Location = New System.Drawing.Point(13, 508)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(804, 31)
        Me.Panel25.TabIndex = 43
        '
        'ntxtAGP
        '
        TryDataBinding(Me.ntxtAGP, New System.Windows.Forms.Binding("Text", Me, "Deducible_AGP", True))
        Me.ntxtAGP.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAGP.Location = New System.Drawing.Point(684, 5)
        Me.ntxtAGP.Name = "ntxtAGP"
        Me.ntxtAGP.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAGP.TabIndex = 43
        Me.ntxtAGP.Tag = "CuotaDeducible"
        '
        'lblAGP
        '
        Me.lblAGP.Location = New System.Drawing.Point(3, 9)
        Me.lblAGP.Name = "lblAGP"
        Me.lblAGP.Size = New System.Drawing.Size(261, 13)
        Me.lblAGP.TabIndex = 12
        Me.lblAGP.Text = "Compensaciones Régimen especial A.G. y P."
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.ntxtRDCuota)
        Me.Panel24.Controls.Add(Me.ntxtRDBI)
        Me.Panel24.Controls.Add(Me.lblRD)
        Me.Panel24.Location = New System.Drawing.Point(13, 475)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(804, 31)
        Me.Panel24.TabIndex = 41
        '
        'ntxtRDCuota
        '
        TryDataBinding(Me.ntxtRDCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_RDCuota", True))
        Me.ntxtRDCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRDCuota.Location = New System.Drawing.Point(684, 5)
        Me.ntxtRDCuota.Name = "ntxtRDCuota"
        Me.ntxtRDCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRDCuota.TabIndex = 41
        Me.ntxtRDCuota.Tag = "CuotaDeducible"
        '
        'ntxtRDBI
        '
        TryDataBinding(Me.ntxtRDBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_RDBI", True))
        Me.ntxtRDBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRDBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtRDBI.Name = "ntxtRDBI"
        Me.ntxtRDBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRDBI.TabIndex = 40
        '
        'lblRD
        '
        Me.lblRD.Location = New System.Drawing.Point(3, 9)
        Me.lblRD.Name = "lblRD"
        Me.lblRD.Size = New System.Drawing.Size(261, 13)
        Me.lblRD.TabIndex = 11
        Me.lblRD.Text = "Rectificación de deducciones (no intragrupo)"
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.ntxtDAICuota)
        Me.Panel23.Controls.Add(Me.ntxtDAIBI)
        Me.Panel23.Controls.Add(Me.lblAI)
        Me.Panel23.Location = New System.Drawing.Point(13, 401)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(804, 31)
        Me.Panel23.TabIndex = 39
        '
        'ntxtDAICuota
        '
        TryDataBinding(Me.ntxtDAICuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_AINetoCuota", True))
        Me.ntxtDAICuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDAICuota.Location = New System.Drawing.Point(684, 5)
        Me.ntxtDAICuota.Name = "ntxtDAICuota"
        Me.ntxtDAICuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtDAICuota.TabIndex = 39
        Me.ntxtDAICuota.Tag = "CuotaDeducible"
        '
        'ntxtDAIBI
        '
        TryDataBinding(Me.ntxtDAIBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_AINetoBI", True))
        Me.ntxtDAIBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDAIBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtDAIBI.Name = "ntxtDAIBI"
        Me.ntxtDAIBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtDAIBI.TabIndex = 38
        '
        'lblAI
        '
        Me.lblAI.Location = New System.Drawing.Point(3, 9)
        Me.lblAI.Name = "lblAI"
        Me.lblAI.Size = New System.Drawing.Size(259, 13)
        Me.lblAI.TabIndex = 10
        Me.lblAI.Text = "En adquisiciones intracomunitarias (Bizkaia)"
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.ntxtAIInvCuota)
        Me.Panel22.Controls.Add(Me.ntxtAIInvBI)
        Me.Panel22.Controls.Add(Me.lblAII)
        Me.Panel22.Location = New System.Drawing.Point(13, 368)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(804, 31)
        Me.Panel22.TabIndex = 37
        '
        'ntxtAIInvCuota
        '
        TryDataBinding(Me.ntxtAIInvCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_AIInvCuota", True))
        Me.ntxtAIInvCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAIInvCuota.Location = New System.Drawing.Point(684, 5)
        Me.ntxtAIInvCuota.Name = "ntxtAIInvCuota"
        Me.ntxtAIInvCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAIInvCuota.TabIndex = 37
        Me.ntxtAIInvCuota.Tag = "CuotaDeducible"
        '
        'ntxtAIInvBI
        '
        TryDataBinding(Me.ntxtAIInvBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_AIInvBI", True))
        Me.ntxtAIInvBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAIInvBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtAIInvBI.Name = "ntxtAIInvBI"
        Me.ntxtAIInvBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAIInvBI.TabIndex = 36
        '
        'lblAII
        '
        Me.lblAII.Location = New System.Drawing.Point(3, 9)
        Me.lblAII.Name = "lblAII"
        Me.lblAII.Size = New System.Drawing.Size(401, 13)
        Me.lblAII.TabIndex = 9
        Me.lblAII.Text = "En adquisiciones intracomunitarias de bienes de inversión (positivas)"
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.ntxtAICCuota)
        Me.Panel21.Controls.Add(Me.ntxtAICBI)
        Me.Panel21.Controls.Add(Me.lblAIC)
        Me.Panel21.Location = New System.Drawing.Point(13, 335)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(804, 31)
        Me.Panel21.TabIndex = 35
        '
        'ntxtAICCuota
        '
        TryDataBinding(Me.ntxtAICCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_AICCuota", True))
        Me.ntxtAICCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAICCuota.Location = New System.Drawing.Point(684, 5)
        Me.ntxtAICCuota.Name = "ntxtAICCuota"
        Me.ntxtAICCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAICCuota.TabIndex = 35
        Me.ntxtAICCuota.Tag = "CuotaDeducible"
        '
        'ntxtAICBI
        '
        TryDataBinding(Me.ntxtAICBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_AICBI", True))
        Me.ntxtAICBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAICBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtAICBI.Name = "ntxtAICBI"
        Me.ntxtAICBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAICBI.TabIndex = 34
        '
        'lblAIC
        '
        Me.lblAIC.Location = New System.Drawing.Point(3, 9)
        Me.lblAIC.Name = "lblAIC"
        Me.lblAIC.Size = New System.Drawing.Size(444, 13)
        Me.lblAIC.TabIndex = 8
        Me.lblAIC.Text = "En adquisiones intracomunitarias de bienes y servicios corrientes (positivas)"
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.ntxtIMCuota)
        Me.Panel20.Controls.Add(Me.ntxtIMBI)
        Me.Panel20.Controls.Add(Me.lblIM)
        Me.Panel20.Location = New System.Drawing.Point(13, 302)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(804, 31)
        Me.Panel20.TabIndex = 33
        '
        'ntxtIMCuota
        '
        TryDataBinding(Me.ntxtIMCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_IMNetoCuota", True))
        Me.ntxtIMCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIMCuota.Location = New System.Drawing.Point(684, 5)
        Me.ntxtIMCuota.Name = "ntxtIMCuota"
        Me.ntxtIMCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIMCuota.TabIndex = 33
        Me.ntxtIMCuota.Tag = "CuotaDeducible"
        '
        'ntxtIMBI
        '
        TryDataBinding(Me.ntxtIMBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_IMNetoBI", True))
        Me.ntxtIMBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIMBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtIMBI.Name = "ntxtIMBI"
        Me.ntxtIMBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIMBI.TabIndex = 32
        '
        'lblIM
        '
        Me.lblIM.Location = New System.Drawing.Point(3, 9)
        Me.lblIM.Name = "lblIM"
        Me.lblIM.Size = New System.Drawing.Size(311, 13)
        Me.lblIM.TabIndex = 7
        Me.lblIM.Text = "Por cuotas soportadas en las importaciones (Bizkaia)"
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.ntxtIMInvCuota)
        Me.Panel19.Controls.Add(Me.ntxtIMInvBI)
        Me.Panel19.Controls.Add(Me.lblIMI)
        Me.Panel19.Location = New System.Drawing.Point(13, 269)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(804, 31)
        Me.Panel19.TabIndex = 31
        '
        'ntxtIMInvCuota
        '
        TryDataBinding(Me.ntxtIMInvCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_IMInvCuota", True))
        Me.ntxtIMInvCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIMInvCuota.Location = New System.Drawing.Point(684, 4)
        Me.ntxtIMInvCuota.Name = "ntxtIMInvCuota"
        Me.ntxtIMInvCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIMInvCuota.TabIndex = 31
        Me.ntxtIMInvCuota.Tag = "CuotaDeducible"
        '
        'ntxtIMInvBI
        '
        TryDataBinding(Me.ntxtIMInvBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_IMInvBI", True))
        Me.ntxtIMInvBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIMInvBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtIMInvBI.Name = "ntxtIMInvBI"
        Me.ntxtIMInvBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIMInvBI.TabIndex = 30
        '
        'lblIMI
        '
        Me.lblIMI.Location = New System.Drawing.Point(3, 9)
        Me.lblIMI.Name = "lblIMI"
        Me.lblIMI.Size = New System.Drawing.Size(453, 13)
        Me.lblIMI.TabIndex = 6
        Me.lblIMI.Text = "Por cuotas soportadas en las importaciones de bienes de inversión (positivas)"
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.ntxtIMCCuota)
        Me.Panel18.Controls.Add(Me.ntxtIMCBI)
        Me.Panel18.Controls.Add(Me.lblIMC)
        Me.Panel18.Location = New System.Drawing.Point(13, 236)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(804, 31)
        Me.Panel18.TabIndex = 29
        '
        'ntxtIMCCuota
        '
        TryDataBinding(Me.ntxtIMCCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_IMCCuota", True))
        Me.ntxtIMCCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIMCCuota.Location = New System.Drawing.Point(684, 5)
        Me.ntxtIMCCuota.Name = "ntxtIMCCuota"
        Me.ntxtIMCCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIMCCuota.TabIndex = 29
        Me.ntxtIMCCuota.Tag = "CuotaDeducible"
        '
        'ntxtIMCBI
        '
        TryDataBinding(Me.ntxtIMCBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_IMCBI", True))
        Me.ntxtIMCBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIMCBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtIMCBI.Name = "ntxtIMCBI"
        Me.ntxtIMCBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIMCBI.TabIndex = 28
        '
        'lblIMC
        '
        Me.lblIMC.Location = New System.Drawing.Point(3, 9)
        Me.lblIMC.Name = "lblIMC"
        Me.lblIMC.Size = New System.Drawing.Size(440, 13)
        Me.lblIMC.TabIndex = 5
        Me.lblIMC.Text = "Por cuotas soportadas en las importaciones de bienes corrientes (positivas)"
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.ntxtOIInvCuota)
        Me.Panel17.Controls.Add(Me.ntxtOIInvBI)
        Me.Panel17.Controls.Add(Me.lblOII)
        Me.Panel17.Location = New System.Drawing.Point(13, 161)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(804, 31)
        Me.Panel17.TabIndex = 27
        '
        'ntxtOIInvCuota
        '
        TryDataBinding(Me.ntxtOIInvCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIInvCuota", True))
        Me.ntxtOIInvCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOIInvCuota.Location = New System.Drawing.Point(684, 5)
        Me.ntxtOIInvCuota.Name = "ntxtOIInvCuota"
        Me.ntxtOIInvCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOIInvCuota.TabIndex = 27
        Me.ntxtOIInvCuota.Tag = "CuotaDeducible"
        '
        'ntxtOIInvBI
        '
        TryDataBinding(Me.ntxtOIInvBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIInvBI", True))
        Me.ntxtOIInvBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOIInvBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtOIInvBI.Name = "ntxtOIInvBI"
        Me.ntxtOIInvBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOIInvBI.TabIndex = 26
        '
        'lblOII
        '
        Me.lblOII.Location = New System.Drawing.Point(3, 9)
        Me.lblOII.Name = "lblOII"
        Me.lblOII.Size = New System.Drawing.Size(486, 13)
        Me.lblOII.TabIndex = 4
        Me.lblOII.Text = "Por cuotas soportadas en operaciones interiores con bienes de inversión (positivas" & _
            ")"
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.ntxtOICCuota)
        Me.Panel16.Controls.Add(Me.ntxtOICBI)
        Me.Panel16.Controls.Add(Me.lblOIC)
        Me.Panel16.Location = New System.Drawing.Point(13, 128)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(804, 31)
        Me.Panel16.TabIndex = 25
        '
        'ntxtOICCuota
        '
        TryDataBinding(Me.ntxtOICCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_OICCuota", True))
        Me.ntxtOICCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOICCuota.Location = New System.Drawing.Point(684, 5)
        Me.ntxtOICCuota.Name = "ntxtOICCuota"
        Me.ntxtOICCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOICCuota.TabIndex = 25
        Me.ntxtOICCuota.Tag = "CuotaDeducible"
        '
        'ntxtOICBI
        '
        TryDataBinding(Me.ntxtOICBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_OICBI", True))
        Me.ntxtOICBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOICBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtOICBI.Name = "ntxtOICBI"
        Me.ntxtOICBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOICBI.TabIndex = 24
        '
        'lblOIC
        '
        Me.lblOIC.Location = New System.Drawing.Point(3, 9)
        Me.lblOIC.Name = "lblOIC"
        Me.lblOIC.Size = New System.Drawing.Size(408, 13)
        Me.lblOIC.TabIndex = 3
        Me.lblOIC.Text = "Por cuotas soportadas en operaciones interiores corrientes (positivas)"
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.ntxtRDIGCuota)
        Me.Panel15.Controls.Add(Me.ntxtRDIGBI)
        Me.Panel15.Controls.Add(Me.lblRDIG)
        Me.Panel15.Location = New System.Drawing.Point(13, 438)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(804, 31)
        Me.Panel15.TabIndex = 23
        '
        'ntxtRDIGCuota
        '
        TryDataBinding(Me.ntxtRDIGCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_RDIGCuota", True))
        Me.ntxtRDIGCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRDIGCuota.Location = New System.Drawing.Point(684, 5)
        Me.ntxtRDIGCuota.Name = "ntxtRDIGCuota"
        Me.ntxtRDIGCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRDIGCuota.TabIndex = 23
        Me.ntxtRDIGCuota.Tag = "CuotaDeducible"
        '
        'ntxtRDIGBI
        '
        TryDataBinding(Me.ntxtRDIGBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_RDIGBI", True))
        Me.ntxtRDIGBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRDIGBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtRDIGBI.Name = "ntxtRDIGBI"
        Me.ntxtRDIGBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRDIGBI.TabIndex = 22
        '
        'lblRDIG
        '
        Me.lblRDIG.Location = New System.Drawing.Point(3, 9)
        Me.lblRDIG.Name = "lblRDIG"
        Me.lblRDIG.Size = New System.Drawing.Size(329, 13)
        Me.lblRDIG.TabIndex = 2
        Me.lblRDIG.Text = "Rectificación de deducciones por operaciones intragrupo"
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.ntxtOIGInvCuota)
        Me.Panel14.Controls.Add(Me.ntxtOIGInvBI)
        Me.Panel14.Controls.Add(Me.lblOIGInv)
        Me.Panel14.Location = New System.Drawing.Point(13, 56)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(804, 31)
        Me.Panel14.TabIndex = 21
        '
        'ntxtOIGInvCuota
        '
        TryDataBinding(Me.ntxtOIGInvCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIGInvCuota", True))
        Me.ntxtOIGInvCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOIGInvCuota.Location = New System.Drawing.Point(684, 5)
        Me.ntxtOIGInvCuota.Name = "ntxtOIGInvCuota"
        Me.ntxtOIGInvCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOIGInvCuota.TabIndex = 19
        Me.ntxtOIGInvCuota.Tag = "CuotaDeducible"
        '
        'ntxtOIGInvBI
        '
        TryDataBinding(Me.ntxtOIGInvBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIGInvBI", True))
        Me.ntxtOIGInvBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOIGInvBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtOIGInvBI.Name = "ntxtOIGInvBI"
        Me.ntxtOIGInvBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOIGInvBI.TabIndex = 18
        '
        'lblOIGInv
        '
        Me.lblOIGInv.Location = New System.Drawing.Point(3, 9)
        Me.lblOIGInv.Name = "lblOIGInv"
        Me.lblOIGInv.Size = New System.Drawing.Size(491, 13)
        Me.lblOIGInv.TabIndex = 1
        Me.lblOIGInv.Text = "Por cuotas soportadas en operaciones intragrupo con bienes de inversión (positivas" & _
            ")"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.ntxtOIGCuota)
        Me.Panel13.Controls.Add(Me.ntxtOIGCBI)
        Me.Panel13.Controls.Add(Me.lblOIGC)
        Me.Panel13.Location = New System.Drawing.Point(13, 23)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(804, 31)
        Me.Panel13.TabIndex = 20
        '
        'ntxtOIGCuota
        '
        TryDataBinding(Me.ntxtOIGCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIGCCuota", True))
        Me.ntxtOIGCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOIGCuota.Location = New System.Drawing.Point(684, 5)
        Me.ntxtOIGCuota.Name = "ntxtOIGCuota"
        Me.ntxtOIGCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOIGCuota.TabIndex = 18
        Me.ntxtOIGCuota.Tag = "CuotaDeducible"
        '
        'ntxtOIGCBI
        '
        TryDataBinding(Me.ntxtOIGCBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_OIGCBI", True))
        Me.ntxtOIGCBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOIGCBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtOIGCBI.Name = "ntxtOIGCBI"
        Me.ntxtOIGCBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOIGCBI.TabIndex = 17
        '
        'lblOIGC
        '
        Me.lblOIGC.Location = New System.Drawing.Point(3, 9)
        Me.lblOIGC.Name = "lblOIGC"
        Me.lblOIGC.Size = New System.Drawing.Size(406, 13)
        Me.lblOIGC.TabIndex = 0
        Me.lblOIGC.Text = "Por cuotas soportadas en opraciones intragrupo corrientes (positivas)"
        '
        'lblBaseDed
        '
        Me.lblBaseDed.Location = New System.Drawing.Point(577, 7)
        Me.lblBaseDed.Name = "lblBaseDed"
        Me.lblBaseDed.Size = New System.Drawing.Size(35, 13)
        Me.lblBaseDed.TabIndex = 19
        Me.lblBaseDed.Text = "Base"
        '
        'UiInfAdicional
        '
        Me.UiInfAdicional.Controls.Add(Me.Panel35)
        Me.UiInfAdicional.Controls.Add(Me.Panel34)
        Me.UiInfAdicional.Controls.Add(Me.Panel33)
        Me.UiInfAdicional.Controls.Add(Me.Panel32)
        Me.UiInfAdicional.Controls.Add(Me.Panel31)
        Me.UiInfAdicional.Controls.Add(Me.lblICuota)
        Me.UiInfAdicional.Controls.Add(Me.Frame1)
        Me.UiInfAdicional.Key = "UITbInfAdicional"
        Me.UiInfAdicional.Location = New System.Drawing.Point(1, 21)
        Me.UiInfAdicional.Name = "UiInfAdicional"
        Me.UiInfAdicional.Size = New System.Drawing.Size(858, 819)
        Me.UiInfAdicional.TabStop = True
        Me.UiInfAdicional.Text = "Información adicional"
        '
        'Panel35
        '
        Me.Panel35.Controls.Add(Me.ntxtOpeInvPas2)
        Me.Panel35.Controls.Add(Me.lblOpeInvPas2)
        Me.Panel35.Location = New System.Drawing.Point(16, 210)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(804, 34)
        Me.Panel35.TabIndex = 11
        '
        'ntxtOpeInvPas2
        '
        TryDataBinding(Me.ntxtOpeInvPas2, New System.Windows.Forms.Binding("Text", Me, "OperacionesInvPasivo", True))
        Me.ntxtOpeInvPas2.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOpeInvPas2.Location = New System.Drawing.Point(684, 7)
        Me.ntxtOpeInvPas2.Name = "ntxtOpeInvPas2"
        Me.ntxtOpeInvPas2.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOpeInvPas2.TabIndex = 5
        '
        'lblOpeInvPas2
        '
        Me.lblOpeInvPas2.Location = New System.Drawing.Point(11, 11)
        Me.lblOpeInvPas2.Name = "lblOpeInvPas2"
        Me.lblOpeInvPas2.Size = New System.Drawing.Size(425, 13)
        Me.lblOpeInvPas2.TabIndex = 4
        Me.lblOpeInvPas2.Text = "Operaciones por inversión del sujeto pasivo no incluidas en la liquidación"
        '
        'Panel34
        '
        Me.Panel34.Controls.Add(Me.ntxtTotalEntregasExentas)
        Me.Panel34.Controls.Add(Me.lblTotalEntregasExt)
        Me.Panel34.Location = New System.Drawing.Point(16, 170)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(804, 34)
        Me.Panel34.TabIndex = 10
        '
        'ntxtTotalEntregasExentas
        '
        TryDataBinding(Me.ntxtTotalEntregasExentas, New System.Windows.Forms.Binding("Text", Me, "TotalEntregasExentas", True))
        Me.ntxtTotalEntregasExentas.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalEntregasExentas.Location = New System.Drawing.Point(684, 7)
        Me.ntxtTotalEntregasExentas.Name = "ntxtTotalEntregasExentas"
        Me.ntxtTotalEntregasExentas.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalEntregasExentas.TabIndex = 4
        '
        'lblTotalEntregasExt
        '
        Me.lblTotalEntregasExt.Location = New System.Drawing.Point(3, 11)
        Me.lblTotalEntregasExt.Name = "lblTotalEntregasExt"
        Me.lblTotalEntregasExt.Size = New System.Drawing.Size(380, 13)
        Me.lblTotalEntregasExt.TabIndex = 3
        Me.lblTotalEntregasExt.Text = "Otras operaciones no sujetas o exentas con derecho a deducción"
        '
        'Panel33
        '
        Me.Panel33.Controls.Add(Me.ntxtOpeInvPas)
        Me.Panel33.Controls.Add(Me.lblOpeInvPas)
        Me.Panel33.Location = New System.Drawing.Point(16, 130)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(804, 34)
        Me.Panel33.TabIndex = 9
        '
        'ntxtOpeInvPas
        '
        TryDataBinding(Me.ntxtOpeInvPas, New System.Windows.Forms.Binding("Text", Me, "OperacionesInvPasivo", True))
        Me.ntxtOpeInvPas.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOpeInvPas.Location = New System.Drawing.Point(684, 7)
        Me.ntxtOpeInvPas.Name = "ntxtOpeInvPas"
        Me.ntxtOpeInvPas.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOpeInvPas.TabIndex = 3
        '
        'lblOpeInvPas
        '
        Me.lblOpeInvPas.Location = New System.Drawing.Point(3, 11)
        Me.lblOpeInvPas.Name = "lblOpeInvPas"
        Me.lblOpeInvPas.Size = New System.Drawing.Size(541, 13)
        Me.lblOpeInvPas.TabIndex = 2
        Me.lblOpeInvPas.Text = "Operaciones no sujetas o con inversión de sujeto pasivo que originan el derecho a " & _
            "deducción"
        '
        'Panel32
        '
        Me.Panel32.Controls.Add(Me.ntxtExportaciones)
        Me.Panel32.Controls.Add(Me.lblExportaciones)
        Me.Panel32.Location = New System.Drawing.Point(16, 90)
        Me.Panel32.Name = "Panel32"
    End Sub

End Class
