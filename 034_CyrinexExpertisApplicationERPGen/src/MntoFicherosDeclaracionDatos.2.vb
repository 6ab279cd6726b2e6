Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Ficheros
Partial Public Class MntoFicherosDeclaracionDatos
    Inherits Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        'Panel21
        '
        Me.Panel21.TabIndex = 3
        '
        'NumericTextBox24
        '
        Me.TryDataBinding(Me.NumericTextBox24, New System.Windows.Forms.Binding("Text", Me, "Deducible_ModifAICuota", True))
        Me.NumericTextBox24.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox24.Location = New System.Drawing.Point(685, 105)
        Me.NumericTextBox24.Name = "NumericTextBox24"
        Me.NumericTextBox24.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox24.TabIndex = 9
        Me.NumericTextBox24.Tag = "CuotaDeducible"
        Me.NumericTextBox24.Visible = False
        '
        'NumericTextBox25
        '
        Me.TryDataBinding(Me.NumericTextBox25, New System.Windows.Forms.Binding("Text", Me, "Deducible_ModifAIBI", True))
        Me.NumericTextBox25.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox25.Location = New System.Drawing.Point(534, 105)
        Me.NumericTextBox25.Name = "NumericTextBox25"
        Me.NumericTextBox25.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox25.TabIndex = 8
        Me.NumericTextBox25.Visible = False
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(4, 109)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(413, 13)
        Me.Label30.TabIndex = 43
        Me.Label30.Text = "En adquisiciones intracomunitarias (corrientes + inversión) (negativas)"
        Me.Label30.Visible = False
        '
        'NTxtDeducAICuota
        '
        Me.TryDataBinding(Me.NTxtDeducAICuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_AICuota", True))
        Me.NTxtDeducAICuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtDeducAICuota.Location = New System.Drawing.Point(685, 80)
        Me.NTxtDeducAICuota.Name = "NTxtDeducAICuota"
        Me.NTxtDeducAICuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtDeducAICuota.TabIndex = 7
        Me.NTxtDeducAICuota.Tag = "CuotaDeducible,320G,322G"
        Me.NTxtDeducAICuota.Visible = False
        '
        'NumericTextBox23
        '
        Me.TryDataBinding(Me.NumericTextBox23, New System.Windows.Forms.Binding("Text", Me, "Deducible_AIBI", True))
        Me.NumericTextBox23.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox23.Location = New System.Drawing.Point(534, 80)
        Me.NumericTextBox23.Name = "NumericTextBox23"
        Me.NumericTextBox23.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox23.TabIndex = 6
        Me.NumericTextBox23.Tag = "320G,322G"
        Me.NumericTextBox23.Visible = False
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(4, 84)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(408, 13)
        Me.Label29.TabIndex = 40
        Me.Label29.Tag = "320G,322G"
        Me.Label29.Text = "En adquisiciones intracomunitarias (corrientes + inversión) (positivas)"
        Me.Label29.Visible = False
        '
        'ntxtDAICuota
        '
        Me.TryDataBinding(Me.ntxtDAICuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_AINetoCuota", True))
        Me.ntxtDAICuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDAICuota.Location = New System.Drawing.Point(684, 55)
        Me.ntxtDAICuota.Name = "ntxtDAICuota"
        Me.ntxtDAICuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtDAICuota.TabIndex = 5
        Me.ntxtDAICuota.Tag = "CuotaDeducible,303B,322B"
        Me.ntxtDAICuota.Visible = False
        '
        'ntxtAIInvCuota
        '
        Me.TryDataBinding(Me.ntxtAIInvCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_AIInvCuota", True))
        Me.ntxtAIInvCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAIInvCuota.Location = New System.Drawing.Point(684, 30)
        Me.ntxtAIInvCuota.Name = "ntxtAIInvCuota"
        Me.ntxtAIInvCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAIInvCuota.TabIndex = 3
        Me.ntxtAIInvCuota.Tag = "CuotaDeducible,303,303A,322"
        Me.ntxtAIInvCuota.Visible = False
        '
        'ntxtDAIBI
        '
        Me.TryDataBinding(Me.ntxtDAIBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_AINetoBI", True))
        Me.ntxtDAIBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDAIBI.Location = New System.Drawing.Point(533, 55)
        Me.ntxtDAIBI.Name = "ntxtDAIBI"
        Me.ntxtDAIBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtDAIBI.TabIndex = 4
        Me.ntxtDAIBI.Visible = False
        '
        'ntxtAICCuota
        '
        Me.TryDataBinding(Me.ntxtAICCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_AICCuota", True))
        Me.ntxtAICCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAICCuota.Location = New System.Drawing.Point(684, 5)
        Me.ntxtAICCuota.Name = "ntxtAICCuota"
        Me.ntxtAICCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAICCuota.TabIndex = 1
        Me.ntxtAICCuota.Tag = "CuotaDeducible,303,303A,322"
        Me.ntxtAICCuota.Visible = False
        '
        'lblAI
        '
        Me.lblAI.Location = New System.Drawing.Point(3, 59)
        Me.lblAI.Name = "lblAI"
        Me.lblAI.Size = New System.Drawing.Size(259, 13)
        Me.lblAI.TabIndex = 10
        Me.lblAI.Tag = "303B,322B"
        Me.lblAI.Text = "En adquisiciones intracomunitarias (Bizkaia)"
        Me.lblAI.Visible = False
        '
        'ntxtAIInvBI
        '
        Me.TryDataBinding(Me.ntxtAIInvBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_AIInvBI", True))
        Me.ntxtAIInvBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAIInvBI.Location = New System.Drawing.Point(533, 30)
        Me.ntxtAIInvBI.Name = "ntxtAIInvBI"
        Me.ntxtAIInvBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAIInvBI.TabIndex = 2
        Me.ntxtAIInvBI.Tag = "303,322"
        Me.ntxtAIInvBI.Visible = False
        '
        'ntxtAICBI
        '
        Me.TryDataBinding(Me.ntxtAICBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_AICBI", True))
        Me.ntxtAICBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAICBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtAICBI.Name = "ntxtAICBI"
        Me.ntxtAICBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAICBI.TabIndex = 0
        Me.ntxtAICBI.Tag = "303,322"
        Me.ntxtAICBI.Visible = False
        '
        'lblAII
        '
        Me.lblAII.Location = New System.Drawing.Point(3, 34)
        Me.lblAII.Name = "lblAII"
        Me.lblAII.Size = New System.Drawing.Size(401, 13)
        Me.lblAII.TabIndex = 9
        Me.lblAII.Tag = "303,322,303A"
        Me.lblAII.Text = "En adquisiciones intracomunitarias de bienes de inversión (positivas)"
        Me.lblAII.Visible = False
        '
        'lblAIC
        '
        Me.lblAIC.Location = New System.Drawing.Point(3, 9)
        Me.lblAIC.Name = "lblAIC"
        Me.lblAIC.Size = New System.Drawing.Size(444, 13)
        Me.lblAIC.TabIndex = 8
        Me.lblAIC.Tag = "303,322,303A"
        Me.lblAIC.Text = "En adquisiones intracomunitarias de bienes y servicios corrientes (positivas)"
        Me.lblAIC.Visible = False
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.ntxtRDCuota)
        Me.Panel24.Controls.Add(Me.ntxtRDBI)
        Me.Panel24.Controls.Add(Me.lblRD)
        Me.Panel24.Location = New System.Drawing.Point(3, 596)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(804, 31)
        Me.Panel24.TabIndex = 4
        '
        'ntxtRDCuota
        '
        Me.TryDataBinding(Me.ntxtRDCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_RDCuota", True))
        Me.ntxtRDCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRDCuota.Location = New System.Drawing.Point(684, 5)
        Me.ntxtRDCuota.Name = "ntxtRDCuota"
        Me.ntxtRDCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRDCuota.TabIndex = 1
        Me.ntxtRDCuota.Tag = "CuotaDeducible,303,303A,320G,322G,322"
        Me.ntxtRDCuota.Visible = False
        '
        'ntxtRDBI
        '
        Me.TryDataBinding(Me.ntxtRDBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_RDBI", True))
        Me.ntxtRDBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRDBI.Location = New System.Drawing.Point(533, 5)
        Me.ntxtRDBI.Name = "ntxtRDBI"
        Me.ntxtRDBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRDBI.TabIndex = 0
        Me.ntxtRDBI.Tag = "303,320G,322"
        Me.ntxtRDBI.Visible = False
        '
        'lblRD
        '
        Me.lblRD.Location = New System.Drawing.Point(3, 9)
        Me.lblRD.Name = "lblRD"
        Me.lblRD.Size = New System.Drawing.Size(261, 13)
        Me.lblRD.TabIndex = 11
        Me.lblRD.Tag = "303,320G,322,303A,322G"
        Me.lblRD.Text = "Rectificación de deducciones (no intragrupo)"
        Me.lblRD.Visible = False
        '
        'Panel25
        '
        Me.Panel25.Controls.Add(Me.ntxtAGP)
        Me.Panel25.Controls.Add(Me.lblAGP)
        Me.Panel25.Location = New System.Drawing.Point(3, 633)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(804, 31)
        Me.Panel25.TabIndex = 5
        Me.Panel25.Tag = "303,303A,303B,320G,322,322B"
        '
        'ntxtAGP
        '
        Me.TryDataBinding(Me.ntxtAGP, New System.Windows.Forms.Binding("Text", Me, "Deducible_AGP", True))
        Me.ntxtAGP.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAGP.Location = New System.Drawing.Point(684, 5)
        Me.ntxtAGP.Name = "ntxtAGP"
        Me.ntxtAGP.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAGP.TabIndex = 0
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
        'Panel26
        '
        Me.Panel26.Controls.Add(Me.ntxtRI)
        Me.Panel26.Controls.Add(Me.lblRI)
        Me.Panel26.Location = New System.Drawing.Point(3, 670)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(804, 31)
        Me.Panel26.TabIndex = 6
        Me.Panel26.Tag = "303,303A,303B,320G,322,322B"
        '
        'ntxtRI
        '
        Me.TryDataBinding(Me.ntxtRI, New System.Windows.Forms.Binding("Text", Me, "Deducible_RI", True))
        Me.ntxtRI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRI.Location = New System.Drawing.Point(684, 5)
        Me.ntxtRI.Name = "ntxtRI"
        Me.ntxtRI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRI.TabIndex = 0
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
        'Panel27
        '
        Me.Panel27.Controls.Add(Me.lblRegApl)
        Me.Panel27.Location = New System.Drawing.Point(3, 707)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(804, 31)
        Me.Panel27.TabIndex = 7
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
        'Panel28
        '
        Me.Panel28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel28.Controls.Add(Me.ntxtDTotal)
        Me.Panel28.Controls.Add(Me.lblDedTotal)
        Me.Panel28.Location = New System.Drawing.Point(3, 744)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(804, 31)
        Me.Panel28.TabIndex = 8
        '
        'ntxtDTotal
        '
        Me.TryDataBinding(Me.ntxtDTotal, New System.Windows.Forms.Binding("Text", Me, "Deducible_Total", True))
        Me.ntxtDTotal.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDTotal.Enabled = False
        Me.ntxtDTotal.Location = New System.Drawing.Point(684, 5)
        Me.ntxtDTotal.Name = "ntxtDTotal"
        Me.ntxtDTotal.Size = New System.Drawing.Size(100, 21)
        Me.ntxtDTotal.TabIndex = 1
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
        'PnlAdministracion390B
        '
        Me.PnlAdministracion390B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAdministracion390B.Controls.Add(Me.LblDevolDFB)
        Me.PnlAdministracion390B.Controls.Add(Me.LblIngresosDFB)
        Me.PnlAdministracion390B.Controls.Add(Me.LblDiferencia)
        Me.PnlAdministracion390B.Controls.Add(Me.LblCuotasCompAnt)
        Me.PnlAdministracion390B.Controls.Add(Me.LblCuotaAtribBizkaia)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox29)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox35)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox36)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox37)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox38)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox39)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox40)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox9)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox12)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox13)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox14)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox22)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox28)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox8)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox7)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox6)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox5)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox4)
        Me.PnlAdministracion390B.Controls.Add(Me.NumericTextBox3)
        Me.PnlAdministracion390B.Controls.Add(Me.NtbTerritComun)
        Me.PnlAdministracion390B.Controls.Add(Me.LblRegCuotas)
        Me.PnlAdministracion390B.Controls.Add(Me.LblDiferencia390B)
        Me.PnlAdministracion390B.Controls.Add(Me.LblPorcentaje)
        Me.PnlAdministracion390B.Controls.Add(Me.LblVolumenOperaciones)
        Me.PnlAdministracion390B.Controls.Add(Me.LblResultado)
        Me.PnlAdministracion390B.Controls.Add(Me.LblTotal)
        Me.PnlAdministracion390B.Controls.Add(Me.LblNavarra)
        Me.PnlAdministracion390B.Controls.Add(Me.LblBizkaia)
        Me.PnlAdministracion390B.Controls.Add(Me.LblGipuzkoa)
        Me.PnlAdministracion390B.Controls.Add(Me.LblAlava)
        Me.PnlAdministracion390B.Controls.Add(Me.LblTerritComun)
        Me.PnlAdministracion390B.Controls.Add(Me.LblAdministracion)
        Me.PnlAdministracion390B.Location = New System.Drawing.Point(3, 781)
        Me.PnlAdministracion390B.Name = "PnlAdministracion390B"
        Me.PnlAdministracion390B.Size = New System.Drawing.Size(804, 217)
        Me.PnlAdministracion390B.TabIndex = 9
        '
        'LblDevolDFB
        '
        Me.LblDevolDFB.Location = New System.Drawing.Point(475, 168)
        Me.LblDevolDFB.Name = "LblDevolDFB"
        Me.LblDevolDFB.Size = New System.Drawing.Size(209, 13)
        Me.LblDevolDFB.TabIndex = 42
        Me.LblDevolDFB.Text = "Devolciones practicadas por la DFB"
        '
        'LblIngresosDFB
        '
        Me.LblIngresosDFB.Location = New System.Drawing.Point(475, 141)
        Me.LblIngresosDFB.Name = "LblIngresosDFB"
        Me.LblIngresosDFB.Size = New System.Drawing.Size(182, 13)
        Me.LblIngresosDFB.TabIndex = 41
        Me.LblIngresosDFB.Text = "Ingresos efectuados en la DFB"
        '
        'LblDiferencia
        '
        Me.LblDiferencia.Location = New System.Drawing.Point(475, 114)
        Me.LblDiferencia.Name = "LblDiferencia"
        Me.LblDiferencia.Size = New System.Drawing.Size(65, 13)
        Me.LblDiferencia.TabIndex = 40
        Me.LblDiferencia.Text = "Diferencia"
        '
        'LblCuotasCompAnt
        '
        Me.LblCuotasCompAnt.Location = New System.Drawing.Point(475, 88)
        Me.LblCuotasCompAnt.Name = "LblCuotasCompAnt"
        Me.LblCuotasCompAnt.Size = New System.Drawing.Size(203, 13)
        Me.LblCuotasCompAnt.TabIndex = 39
        Me.LblCuotasCompAnt.Text = "Cuotas a Comp. de Ejercicios Ant."
        '
        'LblCuotaAtribBizkaia
        '
        Me.LblCuotaAtribBizkaia.Location = New System.Drawing.Point(475, 62)
        Me.LblCuotaAtribBizkaia.Name = "LblCuotaAtribBizkaia"
        Me.LblCuotaAtribBizkaia.Size = New System.Drawing.Size(155, 13)
        Me.LblCuotaAtribBizkaia.TabIndex = 38
        Me.LblCuotaAtribBizkaia.Text = "Cuota Atribuible a Bizkaia"
        '
        'NumericTextBox29
        '
        Me.NumericTextBox29.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox29.Location = New System.Drawing.Point(684, 5)
        Me.NumericTextBox29.Name = "NumericTextBox29"
        Me.NumericTextBox29.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox29.TabIndex = 12
        '
        'NumericTextBox35
        '
        Me.NumericTextBox35.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox35.Location = New System.Drawing.Point(684, 164)
        Me.NumericTextBox35.Name = "NumericTextBox35"
        Me.NumericTextBox35.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox35.TabIndex = 18
        '
        'NumericTextBox36
        '
        Me.NumericTextBox36.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox36.Location = New System.Drawing.Point(684, 137)
        Me.NumericTextBox36.Name = "NumericTextBox36"
        Me.NumericTextBox36.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox36.TabIndex = 17
        '
        'NumericTextBox37
        '
        Me.NumericTextBox37.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox37.Location = New System.Drawing.Point(684, 110)
        Me.NumericTextBox37.Name = "NumericTextBox37"
        Me.NumericTextBox37.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox37.TabIndex = 16
        '
        'NumericTextBox38
        '
        Me.NumericTextBox38.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox38.Location = New System.Drawing.Point(684, 84)
        Me.NumericTextBox38.Name = "NumericTextBox38"
        Me.NumericTextBox38.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox38.TabIndex = 15
        '
        'NumericTextBox39
        '
        Me.NumericTextBox39.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox39.Location = New System.Drawing.Point(684, 58)
        Me.NumericTextBox39.Name = "NumericTextBox39"
        Me.NumericTextBox39.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox39.TabIndex = 14
        '
        'NumericTextBox40
        '
        Me.NumericTextBox40.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox40.Location = New System.Drawing.Point(684, 31)
        Me.NumericTextBox40.Name = "NumericTextBox40"
        Me.NumericTextBox40.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox40.TabIndex = 13
        '
        'NumericTextBox9
        '
        Me.NumericTextBox9.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox9.Location = New System.Drawing.Point(341, 164)
        Me.NumericTextBox9.Name = "NumericTextBox9"
        Me.NumericTextBox9.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox9.TabIndex = 11
        '
        'NumericTextBox12
        '
        Me.NumericTextBox12.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox12.Location = New System.Drawing.Point(341, 137)
        Me.NumericTextBox12.Name = "NumericTextBox12"
        Me.NumericTextBox12.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox12.TabIndex = 10
        '
        'NumericTextBox13
        '
        Me.NumericTextBox13.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox13.Location = New System.Drawing.Point(341, 110)
        Me.NumericTextBox13.Name = "NumericTextBox13"
        Me.NumericTextBox13.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox13.TabIndex = 9
        '
        'NumericTextBox14
        '
        Me.NumericTextBox14.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox14.Location = New System.Drawing.Point(341, 84)
        Me.NumericTextBox14.Name = "NumericTextBox14"
        Me.NumericTextBox14.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox14.TabIndex = 8
        '
        'NumericTextBox22
        '
        Me.NumericTextBox22.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox22.Location = New System.Drawing.Point(341, 58)
        Me.NumericTextBox22.Name = "NumericTextBox22"
        Me.NumericTextBox22.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox22.TabIndex = 7
        '
        'NumericTextBox28
        '
        Me.NumericTextBox28.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox28.Location = New System.Drawing.Point(341, 31)
        Me.NumericTextBox28.Name = "NumericTextBox28"
        Me.NumericTextBox28.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox28.TabIndex = 6
        '
        'NumericTextBox8
        '
        Me.NumericTextBox8.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox8.Location = New System.Drawing.Point(684, 189)
        Me.NumericTextBox8.Name = "NumericTextBox8"
        Me.NumericTextBox8.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox8.TabIndex = 19
        '
        'NumericTextBox7
        '
        Me.NumericTextBox7.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox7.Location = New System.Drawing.Point(134, 164)
        Me.NumericTextBox7.Name = "NumericTextBox7"
        Me.NumericTextBox7.Size = New System.Drawing.Size(129, 21)
        Me.NumericTextBox7.TabIndex = 5
        '
        'NumericTextBox6
        '
        Me.NumericTextBox6.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox6.Location = New System.Drawing.Point(134, 137)
        Me.NumericTextBox6.Name = "NumericTextBox6"
        Me.NumericTextBox6.Size = New System.Drawing.Size(129, 21)
        Me.NumericTextBox6.TabIndex = 4
        '
        'NumericTextBox5
        '
        Me.NumericTextBox5.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox5.Location = New System.Drawing.Point(134, 110)
        Me.NumericTextBox5.Name = "NumericTextBox5"
        Me.NumericTextBox5.Size = New System.Drawing.Size(129, 21)
        Me.NumericTextBox5.TabIndex = 3
        '
        'NumericTextBox4
        '
        Me.NumericTextBox4.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox4.Location = New System.Drawing.Point(134, 84)
        Me.NumericTextBox4.Name = "NumericTextBox4"
        Me.NumericTextBox4.Size = New System.Drawing.Size(129, 21)
        Me.NumericTextBox4.TabIndex = 2
        '
        'NumericTextBox3
        '
        Me.NumericTextBox3.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox3.Location = New System.Drawing.Point(134, 58)
        Me.NumericTextBox3.Name = "NumericTextBox3"
        Me.NumericTextBox3.Size = New System.Drawing.Size(129, 21)
        Me.NumericTextBox3.TabIndex = 1
        '
        'NtbTerritComun
        '
        Me.NtbTerritComun.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTerritComun.Location = New System.Drawing.Point(134, 31)
        Me.NtbTerritComun.Name = "NtbTerritComun"
        Me.NtbTerritComun.Size = New System.Drawing.Size(129, 21)
        Me.NtbTerritComun.TabIndex = 0
        '
        'LblRegCuotas
        '
        Me.LblRegCuotas.Location = New System.Drawing.Point(475, 35)
        Me.LblRegCuotas.Name = "LblRegCuotas"
        Me.LblRegCuotas.Size = New System.Drawing.Size(149, 13)
        Me.LblRegCuotas.TabIndex = 11
        Me.LblRegCuotas.Text = "Regularización de cuotas"
        '
        'LblDiferencia390B
        '
        Me.LblDiferencia390B.Location = New System.Drawing.Point(475, 9)
        Me.LblDiferencia390B.Name = "LblDiferencia390B"
        Me.LblDiferencia390B.Size = New System.Drawing.Size(65, 13)
        Me.LblDiferencia390B.TabIndex = 10
        Me.LblDiferencia390B.Text = "Diferencia"
        '
        'LblPorcentaje
        '
        Me.LblPorcentaje.Location = New System.Drawing.Point(338, 9)
        Me.LblPorcentaje.Name = "LblPorcentaje"
        Me.LblPorcentaje.Size = New System.Drawing.Size(68, 13)
        Me.LblPorcentaje.TabIndex = 9
        Me.LblPorcentaje.Text = "Porcentaje"
        '
        'LblVolumenOperaciones
        '
        Me.LblVolumenOperaciones.Location = New System.Drawing.Point(131, 9)
        Me.LblVolumenOperaciones.Name = "LblVolumenOperaciones"
        Me.LblVolumenOperaciones.Size = New System.Drawing.Size(131, 13)
        Me.LblVolumenOperaciones.TabIndex = 8
        Me.LblVolumenOperaciones.Text = "Volumen Operaciones"
        '
        'LblResultado
        '
        Me.LblResultado.Location = New System.Drawing.Point(4, 193)
        Me.LblResultado.Name = "LblResultado"
        Me.LblResultado.Size = New System.Drawing.Size(63, 13)
        Me.LblResultado.TabIndex = 7
        Me.LblResultado.Text = "Resultado"
        '
        'LblTotal
        '
        Me.LblTotal.Location = New System.Drawing.Point(4, 168)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(34, 13)
        Me.LblTotal.TabIndex = 6
        Me.LblTotal.Text = "Total"
        '
        'LblNavarra
        '
        Me.LblNavarra.Location = New System.Drawing.Point(3, 141)
        Me.LblNavarra.Name = "LblNavarra"
        Me.LblNavarra.Size = New System.Drawing.Size(53, 13)
        Me.LblNavarra.TabIndex = 5
        Me.LblNavarra.Text = "Navarra"
        '
        'LblBizkaia
        '
        Me.LblBizkaia.Location = New System.Drawing.Point(4, 114)
        Me.LblBizkaia.Name = "LblBizkaia"
        Me.LblBizkaia.Size = New System.Drawing.Size(48, 13)
        Me.LblBizkaia.TabIndex = 4
        Me.LblBizkaia.Text = "Bizkaia"
        '
        'LblGipuzkoa
        '
        Me.LblGipuzkoa.Location = New System.Drawing.Point(4, 88)
        Me.LblGipuzkoa.Name = "LblGipuzkoa"
        Me.LblGipuzkoa.Size = New System.Drawing.Size(60, 13)
        Me.LblGipuzkoa.TabIndex = 3
        Me.LblGipuzkoa.Text = "Gipuzkoa"
        '
        'LblAlava
        '
        Me.LblAlava.Location = New System.Drawing.Point(6, 62)
        Me.LblAlava.Name = "LblAlava"
        Me.LblAlava.Size = New System.Drawing.Size(39, 13)
        Me.LblAlava.TabIndex = 2
        Me.LblAlava.Text = "Álava"
        '
        'LblTerritComun
        '
        Me.LblTerritComun.Location = New System.Drawing.Point(3, 35)
        Me.LblTerritComun.Name = "LblTerritComun"
        Me.LblTerritComun.Size = New System.Drawing.Size(86, 13)
        Me.LblTerritComun.TabIndex = 1
        Me.LblTerritComun.Text = "Territ. Común"
        '
        'LblAdministracion
        '
        Me.LblAdministracion.Location = New System.Drawing.Point(4, 9)
        Me.LblAdministracion.Name = "LblAdministracion"
        Me.LblAdministracion.Size = New System.Drawing.Size(91, 13)
        Me.LblAdministracion.TabIndex = 0
        Me.LblAdministracion.Text = "Administración"
        '
        'Panel29
        '
        Me.Panel29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel29.Controls.Add(Me.ntxtDDiferencia)
        Me.Panel29.Controls.Add(Me.lblDifDed)
        Me.Panel29.Location = New System.Drawing.Point(3, 1004)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(804, 31)
        Me.Panel29.TabIndex = 9
        '
        'ntxtDDiferencia
        '
        Me.TryDataBinding(Me.ntxtDDiferencia, New System.Windows.Forms.Binding("Text", Me, "Diferencia", True))
        Me.ntxtDDiferencia.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDDiferencia.Enabled = False
        Me.ntxtDDiferencia.Location = New System.Drawing.Point(684, 5)
        Me.ntxtDDiferencia.Name = "ntxtDDiferencia"
        Me.ntxtDDiferencia.Size = New System.Drawing.Size(100, 21)
        Me.ntxtDDiferencia.TabIndex = 0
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
        'UiInfAdicional
        '
        Me.UiInfAdicional.Controls.Add(Me.FlowPanelInfoAdic)
        Me.UiInfAdicional.Key = "UITbInfAdicional"
        Me.UiInfAdicional.Location = New System.Drawing.Point(1, 21)
        Me.UiInfAdicional.Name = "UiInfAdicional"
        Me.UiInfAdicional.Size = New System.Drawing.Size(823, 840)
        Me.UiInfAdicional.TabStop = True
        Me.UiInfAdicional.Tag = "303,303B,303A,320G,322,322B,322G"
        Me.UiInfAdicional.Text = "Información adicional"
        '
        'FlowPanelInfoAdic
        '
        Me.FlowPanelInfoAdic.Controls.Add(Me.Panel5)
        Me.FlowPanelInfoAdic.Controls.Add(Me.Panel31)
        Me.FlowPanelInfoAdic.Controls.Add(Me.Frame1)
        Me.FlowPanelInfoAdic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowPanelInfoAdic.Location = New System.Drawing.Point(0, 0)
        Me.FlowPanelInfoAdic.Name = "FlowPanelInfoAdic"
        Me.FlowPanelInfoAdic.Size = New System.Drawing.Size(823, 840)
        Me.FlowPanelInfoAdic.TabIndex = 8
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lblICuota)
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(804, 28)
        Me.Panel5.TabIndex = 7
        '
        'lblICuota
        '
        Me.lblICuota.Location = New System.Drawing.Point(743, 9)
        Me.lblICuota.Name = "lblICuota"
        Me.lblICuota.Size = New System.Drawing.Size(41, 13)
        Me.lblICuota.TabIndex = 6
        Me.lblICuota.Text = "Cuota"
        '
        'Panel31
        '
        Me.Panel31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel31.Controls.Add(Me.NtbEntregasIntraBienesServicios)
        Me.Panel31.Controls.Add(Me.Label42)
        Me.Panel31.Controls.Add(Me.NtbEntregasIntraBienes)
        Me.Panel31.Controls.Add(Me.Label41)
        Me.Panel31.Controls.Add(Me.ntxtOpeInvPas2)
        Me.Panel31.Controls.Add(Me.ntxtTotalEntregasExentas)
        Me.Panel31.Controls.Add(Me.lblOpeInvPas2)
        Me.Panel31.Controls.Add(Me.ntxtOpeInvPas)
        Me.Panel31.Controls.Add(Me.lblTotalEntregasExt)
        Me.Panel31.Controls.Add(Me.ntxtExportaciones)
        Me.Panel31.Controls.Add(Me.lblOpeInvPas)
        Me.Panel31.Controls.Add(Me.ntxtEntregasIntra)
        Me.Panel31.Controls.Add(Me.lblEntregasIntra)
        Me.Panel31.Controls.Add(Me.lblExportaciones)
        Me.Panel31.Location = New System.Drawing.Point(3, 37)
        Me.Panel31.Name = "Panel31"
    End Sub
End Class
