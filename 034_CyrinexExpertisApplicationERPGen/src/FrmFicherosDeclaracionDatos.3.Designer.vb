Partial Public Class FrmFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'PnlResumenGuipuzkoa
        '
        Me.PnlResumenGuipuzkoa.Controls.Add(Me.ntxtImpDevGi)
        Me.PnlResumenGuipuzkoa.Controls.Add(Me.lblImpIngGui)
        Me.PnlResumenGuipuzkoa.Controls.Add(Me.ntxtImpCompGi)
        Me.PnlResumenGuipuzkoa.Controls.Add(Me.lblImpDevGui)
        Me.PnlResumenGuipuzkoa.Controls.Add(Me.lblImpComGui)
        Me.PnlResumenGuipuzkoa.Location = New System.Drawing.Point(13, 247)
        Me.PnlResumenGuipuzkoa.Name = "PnlResumenGuipuzkoa"
        Me.PnlResumenGuipuzkoa.Size = New System.Drawing.Size(804, 91)
        Me.PnlResumenGuipuzkoa.TabIndex = 14
        '
        'ntxtImpIngGi
        '
        TryDataBinding(Me.ntxtImpIngGi, New System.Windows.Forms.Binding("Text", Me, "ImpAIngresarGipuzkoa", True))
        Me.ntxtImpIngGi.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpIngGi.Location = New System.Drawing.Point(684, 59)
        Me.ntxtImpIngGi.Name = "ntxtImpIngGi"
        Me.ntxtImpIngGi.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpIngGi.TabIndex = 9
        '
        'ntxtImpDevGi
        '
        TryDataBinding(Me.ntxtImpDevGi, New System.Windows.Forms.Binding("Text", Me, "ImpADevolverGipuzkoa", True))
        Me.ntxtImpDevGi.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpDevGi.Location = New System.Drawing.Point(684, 34)
        Me.ntxtImpDevGi.Name = "ntxtImpDevGi"
        Me.ntxtImpDevGi.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpDevGi.TabIndex = 6
        '
        'lblImpIngGui
        '
        Me.lblImpIngGui.Location = New System.Drawing.Point(3, 63)
        Me.lblImpIngGui.Name = "lblImpIngGui"
        Me.lblImpIngGui.Size = New System.Drawing.Size(181, 13)
        Me.lblImpIngGui.TabIndex = 8
        Me.lblImpIngGui.Text = "Importe a Ingresar Guipuzkoa"
        '
        'ntxtImpCompGi
        '
        TryDataBinding(Me.ntxtImpCompGi, New System.Windows.Forms.Binding("Text", Me, "ImpACompensarGipuzkoa", True))
        Me.ntxtImpCompGi.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpCompGi.Location = New System.Drawing.Point(684, 7)
        Me.ntxtImpCompGi.Name = "ntxtImpCompGi"
        Me.ntxtImpCompGi.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpCompGi.TabIndex = 3
        '
        'lblImpDevGui
        '
        Me.lblImpDevGui.Location = New System.Drawing.Point(3, 38)
        Me.lblImpDevGui.Name = "lblImpDevGui"
        Me.lblImpDevGui.Size = New System.Drawing.Size(184, 13)
        Me.lblImpDevGui.TabIndex = 5
        Me.lblImpDevGui.Text = "Importe a Devolver Guipuzkoa"
        '
        'lblImpComGui
        '
        Me.lblImpComGui.Location = New System.Drawing.Point(3, 11)
        Me.lblImpComGui.Name = "lblImpComGui"
        Me.lblImpComGui.Size = New System.Drawing.Size(198, 13)
        Me.lblImpComGui.TabIndex = 2
        Me.lblImpComGui.Text = "Importe a Compensar Guipuzkoa"
        '
        'PnlResumenBizkaia
        '
        Me.PnlResumenBizkaia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlResumenBizkaia.Controls.Add(Me.ntxtImpIngBiz)
        Me.PnlResumenBizkaia.Controls.Add(Me.ntxtImpDevBiz)
        Me.PnlResumenBizkaia.Controls.Add(Me.lblImpIngBiz)
        Me.PnlResumenBizkaia.Controls.Add(Me.ntxtImpComBiz)
        Me.PnlResumenBizkaia.Controls.Add(Me.lblImpDevBiz)
        Me.PnlResumenBizkaia.Controls.Add(Me.lblImpComBiz)
        Me.PnlResumenBizkaia.Location = New System.Drawing.Point(13, 151)
        Me.PnlResumenBizkaia.Name = "PnlResumenBizkaia"
        Me.PnlResumenBizkaia.Size = New System.Drawing.Size(804, 90)
        Me.PnlResumenBizkaia.TabIndex = 13
        '
        'ntxtImpIngBiz
        '
        TryDataBinding(Me.ntxtImpIngBiz, New System.Windows.Forms.Binding("Text", Me, "ImpAIngresarBizkaia", True))
        Me.ntxtImpIngBiz.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpIngBiz.Location = New System.Drawing.Point(684, 60)
        Me.ntxtImpIngBiz.Name = "ntxtImpIngBiz"
        Me.ntxtImpIngBiz.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpIngBiz.TabIndex = 8
        '
        'ntxtImpDevBiz
        '
        TryDataBinding(Me.ntxtImpDevBiz, New System.Windows.Forms.Binding("Text", Me, "ImpADevolverBizkaia", True))
        Me.ntxtImpDevBiz.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpDevBiz.Location = New System.Drawing.Point(684, 34)
        Me.ntxtImpDevBiz.Name = "ntxtImpDevBiz"
        Me.ntxtImpDevBiz.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpDevBiz.TabIndex = 5
        '
        'lblImpIngBiz
        '
        Me.lblImpIngBiz.Location = New System.Drawing.Point(3, 64)
        Me.lblImpIngBiz.Name = "lblImpIngBiz"
        Me.lblImpIngBiz.Size = New System.Drawing.Size(162, 13)
        Me.lblImpIngBiz.TabIndex = 7
        Me.lblImpIngBiz.Text = "Importe a Ingresar Bizkaia"
        '
        'ntxtImpComBiz
        '
        TryDataBinding(Me.ntxtImpComBiz, New System.Windows.Forms.Binding("Text", Me, "ImpACompensarBizkaia", True))
        Me.ntxtImpComBiz.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpComBiz.Location = New System.Drawing.Point(684, 7)
        Me.ntxtImpComBiz.Name = "ntxtImpComBiz"
        Me.ntxtImpComBiz.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpComBiz.TabIndex = 2
        '
        'lblImpDevBiz
        '
        Me.lblImpDevBiz.Location = New System.Drawing.Point(3, 38)
        Me.lblImpDevBiz.Name = "lblImpDevBiz"
        Me.lblImpDevBiz.Size = New System.Drawing.Size(165, 13)
        Me.lblImpDevBiz.TabIndex = 4
        Me.lblImpDevBiz.Text = "Importe a Devolver Bizkaia"
        '
        'lblImpComBiz
        '
        Me.lblImpComBiz.Location = New System.Drawing.Point(3, 11)
        Me.lblImpComBiz.Name = "lblImpComBiz"
        Me.lblImpComBiz.Size = New System.Drawing.Size(179, 13)
        Me.lblImpComBiz.TabIndex = 1
        Me.lblImpComBiz.Text = "Importe a Compensar Bizkaia"
        '
        'PnlResumenAEAT
        '
        Me.PnlResumenAEAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlResumenAEAT.Controls.Add(Me.ntxtImpIngEst)
        Me.PnlResumenAEAT.Controls.Add(Me.ntxtImpDevEst)
        Me.PnlResumenAEAT.Controls.Add(Me.lblImpIngEst)
        Me.PnlResumenAEAT.Controls.Add(Me.ntxtImpComEst)
        Me.PnlResumenAEAT.Controls.Add(Me.lblImpDevEst)
        Me.PnlResumenAEAT.Controls.Add(Me.lblImpComEst)
        Me.PnlResumenAEAT.Location = New System.Drawing.Point(13, 54)
        Me.PnlResumenAEAT.Name = "PnlResumenAEAT"
        Me.PnlResumenAEAT.Size = New System.Drawing.Size(804, 91)
        Me.PnlResumenAEAT.TabIndex = 12
        '
        'ntxtImpIngEst
        '
        TryDataBinding(Me.ntxtImpIngEst, New System.Windows.Forms.Binding("Text", Me, "ImpAIngresarEstatal", True))
        Me.ntxtImpIngEst.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpIngEst.Location = New System.Drawing.Point(684, 62)
        Me.ntxtImpIngEst.Name = "ntxtImpIngEst"
        Me.ntxtImpIngEst.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpIngEst.TabIndex = 7
        '
        'ntxtImpDevEst
        '
        TryDataBinding(Me.ntxtImpDevEst, New System.Windows.Forms.Binding("Text", Me, "ImpADevolverEstatal", True))
        Me.ntxtImpDevEst.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpDevEst.Location = New System.Drawing.Point(684, 35)
        Me.ntxtImpDevEst.Name = "ntxtImpDevEst"
        Me.ntxtImpDevEst.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpDevEst.TabIndex = 4
        '
        'lblImpIngEst
        '
        Me.lblImpIngEst.Location = New System.Drawing.Point(3, 66)
        Me.lblImpIngEst.Name = "lblImpIngEst"
        Me.lblImpIngEst.Size = New System.Drawing.Size(150, 13)
        Me.lblImpIngEst.TabIndex = 6
        Me.lblImpIngEst.Text = "Importe a Ingresar AEAT"
        '
        'ntxtImpComEst
        '
        TryDataBinding(Me.ntxtImpComEst, New System.Windows.Forms.Binding("Text", Me, "ImpACompensarEstatal", True))
        Me.ntxtImpComEst.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpComEst.Location = New System.Drawing.Point(684, 7)
        Me.ntxtImpComEst.Name = "ntxtImpComEst"
        Me.ntxtImpComEst.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpComEst.TabIndex = 10
        '
        'lblImpDevEst
        '
        Me.lblImpDevEst.Location = New System.Drawing.Point(3, 39)
        Me.lblImpDevEst.Name = "lblImpDevEst"
        Me.lblImpDevEst.Size = New System.Drawing.Size(153, 13)
        Me.lblImpDevEst.TabIndex = 3
        Me.lblImpDevEst.Text = "Importe a Devolver AEAT"
        '
        'lblImpComEst
        '
        Me.lblImpComEst.Location = New System.Drawing.Point(3, 11)
        Me.lblImpComEst.Name = "lblImpComEst"
        Me.lblImpComEst.Size = New System.Drawing.Size(167, 13)
        Me.lblImpComEst.TabIndex = 0
        Me.lblImpComEst.Text = "Importe a Compensar AEAT"
        '
        'lblRsmCuota
        '
        Me.lblRsmCuota.Location = New System.Drawing.Point(732, 34)
        Me.lblRsmCuota.Name = "lblRsmCuota"
        Me.lblRsmCuota.Size = New System.Drawing.Size(41, 13)
        Me.lblRsmCuota.TabIndex = 11
        Me.lblRsmCuota.Text = "Cuota"
        '
        'UiInfAnul
        '
        Me.UiInfAnul.Controls.Add(Me.Label16)
        Me.UiInfAnul.Controls.Add(Me.Panel72)
        Me.UiInfAnul.Controls.Add(Me.Panel71)
        Me.UiInfAnul.Controls.Add(Me.Panel70)
        Me.UiInfAnul.Controls.Add(Me.Panel69)
        Me.UiInfAnul.Controls.Add(Me.Panel68)
        Me.UiInfAnul.Controls.Add(Me.Panel67)
        Me.UiInfAnul.Controls.Add(Me.Panel66)
        Me.UiInfAnul.Controls.Add(Me.Panel65)
        Me.UiInfAnul.Controls.Add(Me.Panel64)
        Me.UiInfAnul.Controls.Add(Me.Panel63)
        Me.UiInfAnul.Controls.Add(Me.Panel62)
        Me.UiInfAnul.Key = "UITbInfAnul"
        Me.UiInfAnul.Location = New System.Drawing.Point(1, 21)
        Me.UiInfAnul.Name = "UiInfAnul"
        Me.UiInfAnul.Size = New System.Drawing.Size(858, 780)
        Me.UiInfAnul.TabStop = True
        Me.UiInfAnul.Text = "Información Anual"
        '
        'Label16
        '
        Me.Label16.AutoSize = False
        Me.Label16.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label16.Location = New System.Drawing.Point(21, 26)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(786, 37)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "Exclusivamente a cumplimentar en el último periodo de liquidación por aquellos su" & _
            "jetos pasivos que quedan exoneradosw de la Declaración-resumen anual de IVA"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel72
        '
        Me.Panel72.Controls.Add(Me.ntxtInfAdicTotal)
        Me.Panel72.Controls.Add(Me.lblInfAdicTotal)
        Me.Panel72.Location = New System.Drawing.Point(13, 455)
        Me.Panel72.Name = "Panel72"
        Me.Panel72.Size = New System.Drawing.Size(804, 34)
        Me.Panel72.TabIndex = 22
        '
        'ntxtInfAdicTotal
        '
        TryDataBinding(Me.ntxtInfAdicTotal, New System.Windows.Forms.Binding("Text", Me, "InfAdic_Total", True))
        Me.ntxtInfAdicTotal.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfAdicTotal.Location = New System.Drawing.Point(684, 7)
        Me.ntxtInfAdicTotal.Name = "ntxtInfAdicTotal"
        Me.ntxtInfAdicTotal.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfAdicTotal.TabIndex = 12
        '
        'lblInfAdicTotal
        '
        Me.lblInfAdicTotal.Location = New System.Drawing.Point(8, 11)
        Me.lblInfAdicTotal.Name = "lblInfAdicTotal"
        Me.lblInfAdicTotal.Size = New System.Drawing.Size(182, 13)
        Me.lblInfAdicTotal.TabIndex = 11
        Me.lblInfAdicTotal.Text = "Total volumen de operaciones "
        '
        'Panel71
        '
        Me.Panel71.Controls.Add(Me.NumericTextBox13)
        Me.Panel71.Controls.Add(Me.lblEntInmInv)
        Me.Panel71.Location = New System.Drawing.Point(13, 416)
        Me.Panel71.Name = "Panel71"
        Me.Panel71.Size = New System.Drawing.Size(804, 34)
        Me.Panel71.TabIndex = 21
        '
        'NumericTextBox13
        '
        Me.NumericTextBox13.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox13.Enabled = False
        Me.NumericTextBox13.Location = New System.Drawing.Point(684, 7)
        Me.NumericTextBox13.Name = "NumericTextBox13"
        Me.NumericTextBox13.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox13.TabIndex = 11
        '
        'lblEntInmInv
        '
        Me.lblEntInmInv.Location = New System.Drawing.Point(3, 11)
        Me.lblEntInmInv.Name = "lblEntInmInv"
        Me.lblEntInmInv.Size = New System.Drawing.Size(493, 13)
        Me.lblEntInmInv.TabIndex = 10
        Me.lblEntInmInv.Text = "Entregas de bienes inmuebles y de inversión y operaciones financieras no habitual" & _
            "es"
        '
        'Panel70
        '
        Me.Panel70.Controls.Add(Me.NumericTextBox12)
        Me.Panel70.Controls.Add(Me.lblRegSimp)
        Me.Panel70.Location = New System.Drawing.Point(13, 378)
        Me.Panel70.Name = "Panel70"
        Me.Panel70.Size = New System.Drawing.Size(804, 34)
        Me.Panel70.TabIndex = 20
        '
        'NumericTextBox12
        '
        Me.NumericTextBox12.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox12.Enabled = False
        Me.NumericTextBox12.Location = New System.Drawing.Point(684, 7)
        Me.NumericTextBox12.Name = "NumericTextBox12"
        Me.NumericTextBox12.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox12.TabIndex = 10
        '
        'lblRegSimp
        '
        Me.lblRegSimp.Location = New System.Drawing.Point(3, 11)
        Me.lblRegSimp.Name = "lblRegSimp"
        Me.lblRegSimp.Size = New System.Drawing.Size(218, 13)
        Me.lblRegSimp.TabIndex = 9
        Me.lblRegSimp.Text = "Operaciones en régimen simplificado"
        '
        'Panel69
        '
        Me.Panel69.Controls.Add(Me.NumericTextBox11)
        Me.Panel69.Controls.Add(Me.lblEntregaBienes)
        Me.Panel69.Location = New System.Drawing.Point(13, 340)
        Me.Panel69.Name = "Panel69"
        Me.Panel69.Size = New System.Drawing.Size(804, 34)
        Me.Panel69.TabIndex = 19
        '
        'NumericTextBox11
        '
        Me.NumericTextBox11.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox11.Enabled = False
        Me.NumericTextBox11.Location = New System.Drawing.Point(684, 7)
        Me.NumericTextBox11.Name = "NumericTextBox11"
        Me.NumericTextBox11.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox11.TabIndex = 9
        '
        'lblEntregaBienes
        '
        Me.lblEntregaBienes.Location = New System.Drawing.Point(3, 11)
        Me.lblEntregaBienes.Name = "lblEntregaBienes"
        Me.lblEntregaBienes.Size = New System.Drawing.Size(460, 13)
        Me.lblEntregaBienes.TabIndex = 8
        Me.lblEntregaBienes.Text = "Entregas de bienes objeto de instalación o montaje en otros Estados miembros"
        '
        'Panel68
        '
        Me.Panel68.Controls.Add(Me.ntxtInfAdicOperNoSuj)
        Me.Panel68.Controls.Add(Me.lblInfAdicOperNoSuj)
        Me.Panel68.Location = New System.Drawing.Point(13, 301)
        Me.Panel68.Name = "Panel68"
        Me.Panel68.Size = New System.Drawing.Size(804, 34)
        Me.Panel68.TabIndex = 18
        '
        'ntxtInfAdicOperNoSuj
        '
        TryDataBinding(Me.ntxtInfAdicOperNoSuj, New System.Windows.Forms.Binding("Text", Me, "InfAdic_OperNoSuj", True))
        Me.ntxtInfAdicOperNoSuj.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfAdicOperNoSuj.Location = New System.Drawing.Point(684, 7)
        Me.ntxtInfAdicOperNoSuj.Name = "ntxtInfAdicOperNoSuj"
        Me.ntxtInfAdicOperNoSuj.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfAdicOperNoSuj.TabIndex = 8
        '
        'lblInfAdicOperNoSuj
        '
        Me.lblInfAdicOperNoSuj.Location = New System.Drawing.Point(3, 11)
        Me.lblInfAdicOperNoSuj.Name = "lblInfAdicOperNoSuj"
        Me.lblInfAdicOperNoSuj.Size = New System.Drawing.Size(482, 13)
        Me.lblInfAdicOperNoSuj.TabIndex = 7
        Me.lblInfAdicOperNoSuj.Text = "Operaciones no sujetas por reglas de localización o con inversión del sujeto pasi" & _
            "vo"
        '
        'Panel67
        '
        Me.Panel67.Controls.Add(Me.ntxtInfAdicOperExentas)
        Me.Panel67.Controls.Add(Me.lblInfAdicOperExentas)
        Me.Panel67.Location = New System.Drawing.Point(13, 262)
        Me.Panel67.Name = "Panel67"
        Me.Panel67.Size = New System.Drawing.Size(804, 34)
        Me.Panel67.TabIndex = 17
        '
        'ntxtInfAdicOperExentas
        '
        TryDataBinding(Me.ntxtInfAdicOperExentas, New System.Windows.Forms.Binding("Text", Me, "InfAdic_OperExentas", True))
        Me.ntxtInfAdicOperExentas.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfAdicOperExentas.Location = New System.Drawing.Point(684, 7)
        Me.ntxtInfAdicOperExentas.Name = "ntxtInfAdicOperExentas"
        Me.ntxtInfAdicOperExentas.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfAdicOperExentas.TabIndex = 7
        '
        'lblInfAdicOperExentas
        '
        Me.lblInfAdicOperExentas.Location = New System.Drawing.Point(3, 11)
        Me.lblInfAdicOperExentas.Name = "lblInfAdicOperExentas"
        Me.lblInfAdicOperExentas.Size = New System.Drawing.Size(269, 13)
        Me.lblInfAdicOperExentas.TabIndex = 6
        Me.lblInfAdicOperExentas.Text = "Operaciones exentas sin derecho a deducción"
        '
        'Panel66
        '
        Me.Panel66.Controls.Add(Me.ntxtInfAdicExport)
        Me.Panel66.Controls.Add(Me.lblInfAdicExport)
        Me.Panel66.Location = New System.Drawing.Point(13, 223)
        Me.Panel66.Name = "Panel66"
        Me.Panel66.Size = New System.Drawing.Size(804, 34)
        Me.Panel66.TabIndex = 16
        '
        'ntxtInfAdicExport
        '
        TryDataBinding(Me.ntxtInfAdicExport, New System.Windows.Forms.Binding("Text", Me, "InfAdic_Export", True))
        Me.ntxtInfAdicExport.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfAdicExport.Location = New System.Drawing.Point(684, 7)
        Me.ntxtInfAdicExport.Name = "ntxtInfAdicExport"
        Me.ntxtInfAdicExport.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfAdicExport.TabIndex = 6
        '
        'lblInfAdicExport
        '
        Me.lblInfAdicExport.Location = New System.Drawing.Point(3, 11)
        Me.lblInfAdicExport.Name = "lblInfAdicExport"
        Me.lblInfAdicExport.Size = New System.Drawing.Size(560, 13)
        Me.lblInfAdicExport.TabIndex = 5
        Me.lblInfAdicExport.Text = "Exportaciones, entregas intracomunitarias y otras operaciones exentas con derecho" & _
            " a deducción"
        '
        'Panel65
        '
        Me.Panel65.Controls.Add(Me.ntxtInfADicOperRegCC)
        Me.Panel65.Controls.Add(Me.lblInfAdicOperRegCC)
        Me.Panel65.Location = New System.Drawing.Point(13, 184)
        Me.Panel65.Name = "Panel65"
        Me.Panel65.Size = New System.Drawing.Size(804, 34)
        Me.Panel65.TabIndex = 15
        '
        'ntxtInfADicOperRegCC
        '
        TryDataBinding(Me.ntxtInfADicOperRegCC, New System.Windows.Forms.Binding("Text", Me, "InfAdic_OperRegCC", True))
        Me.ntxtInfADicOperRegCC.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfADicOperRegCC.Location = New System.Drawing.Point(684, 7)
        Me.ntxtInfADicOperRegCC.Name = "ntxtInfADicOperRegCC"
        Me.ntxtInfADicOperRegCC.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfADicOperRegCC.TabIndex = 5
        '
        'lblInfAdicOperRegCC
        '
        Me.lblInfAdicOperRegCC.AutoSize = False
        Me.lblInfAdicOperRegCC.Location = New System.Drawing.Point(3, 5)
        Me.lblInfAdicOperRegCC.Name = "lblInfAdicOperRegCC"
        Me.lblInfAdicOperRegCC.Size = New System.Drawing.Size(632, 27)
        Me.lblInfAdicOperRegCC.TabIndex = 4
        Me.lblInfAdicOperRegCC.Text = "Operaciones a las que habiéndoles sido aplicado el régimen especial del criterio " & _
            "de caja hubieran resultado devengados conforme a la regla general del devengo con" & _
            "tenida en el art. 75 LIVA"
        '
        'Panel64
        '
        Me.Panel64.Controls.Add(Me.ntxtInfAdicOperRegGral)
        Me.Panel64.Controls.Add(Me.lblInfAdicOperRegGral)
        Me.Panel64.Location = New System.Drawing.Point(13, 145)
        Me.Panel64.Name = "Panel64"
        Me.Panel64.Size = New System.Drawing.Size(804, 34)
        Me.Panel64.TabIndex = 14
        '
        'ntxtInfAdicOperRegGral
        '
        TryDataBinding(Me.ntxtInfAdicOperRegGral, New System.Windows.Forms.Binding("Text", Me, "InfAdic_OperRegGral", True))
        Me.ntxtInfAdicOperRegGral.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfAdicOperRegGral.Location = New System.Drawing.Point(684, 7)
        Me.ntxtInfAdicOperRegGral.Name = "ntxtInfAdicOperRegGral"
        Me.ntxtInfAdicOperRegGral.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfAdicOperRegGral.TabIndex = 4
        '
        'lblInfAdicOperRegGral
        '
        Me.lblInfAdicOperRegGral.Location = New System.Drawing.Point(3, 11)
        Me.lblInfAdicOperRegGral.Name = "lblInfAdicOperRegGral"
        Me.lblInfAdicOperRegGral.Size = New System.Drawing.Size(199, 13)
        Me.lblInfAdicOperRegGral.TabIndex = 3
        Me.lblInfAdicOperRegGral.Text = "Operaciones en Régimen General"
        '
        'Panel63
        '
        Me.Panel63.Controls.Add(Me.ntxtInfAdic347)
        Me.Panel63.Controls.Add(Me.lblInfAdic347)
        Me.Panel63.Location = New System.Drawing.Point(13, 105)
        Me.Panel63.Name = "Panel63"
        Me.Panel63.Size = New System.Drawing.Size(804, 34)
        Me.Panel63.TabIndex = 13
        '
        'ntxtInfAdic347
        '
        TryDataBinding(Me.ntxtInfAdic347, New System.Windows.Forms.Binding("Text", Me, "InfAdic_347", True))
        Me.ntxtInfAdic347.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfAdic347.Location = New System.Drawing.Point(684, 7)
        Me.ntxtInfAdic347.Name = "ntxtInfAdic347"
        Me.ntxtInfAdic347.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfAdic347.TabIndex = 3
        '
        'lblInfAdic347
        '
        Me.lblInfAdic347.Location = New System.Drawing.Point(3, 11)
        Me.lblInfAdic347.Name = "lblInfAdic347"
        Me.lblInfAdic347.Size = New System.Drawing.Size(483, 13)
        Me.lblInfAdic347.TabIndex = 2
        Me.lblInfAdic347.Text = "Obligación de presentar la declaración anual de operaciones con terceras personas"
        '
        'Panel62
        '
        Me.Panel62.Controls.Add(Me.ntxtInfAdicClaveIAE)
        Me.Panel62.Controls.Add(Me.ntxtInfADicEpigrafeIAE)
        Me.Panel62.Controls.Add(Me.lblEpigrafeIAE)
        Me.Panel62.Controls.Add(Me.lblClaveIAE)
        Me.Panel62.Location = New System.Drawing.Point(13, 66)
        Me.Panel62.Name = "Panel62"
        Me.Panel62.Size = New System.Drawing.Size(804, 34)
        Me.Panel62.TabIndex = 12
        '
        'ntxtInfAdicClaveIAE
        '
        TryDataBinding(Me.ntxtInfAdicClaveIAE, New System.Windows.Forms.Binding("Text", Me, "InfAdic_ClaveIAE", True))
        Me.ntxtInfAdicClaveIAE.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfAdicClaveIAE.Location = New System.Drawing.Point(209, 7)
        Me.ntxtInfAdicClaveIAE.Name = "ntxtInfAdicClaveIAE"
        Me.ntxtInfAdicClaveIAE.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfAdicClaveIAE.TabIndex = 3
        '
        'ntxtInfADicEpigrafeIAE
        '
        TryDataBinding(Me.ntxtInfADicEpigrafeIAE, New System.Windows.Forms.Binding("Text", Me, "InfAdic_EpigrafeIAE", True))
        Me.ntxtInfADicEpigrafeIAE.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfADicEpigrafeIAE.Location = New System.Drawing.Point(684, 7)
        Me.ntxtInfADicEpigrafeIAE.Name = "ntxtInfADicEpigrafeIAE"
        Me.ntxtInfADicEpigrafeIAE.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfADicEpigrafeIAE.TabIndex = 2
        '
        'lblEpigrafeIAE
        '
        Me.lblEpigrafeIAE.Location = New System.Drawing.Point(484, 11)
        Me.lblEpigrafeIAE.Name = "lblEpigrafeIAE"
        Me.lblEpigrafeIAE.Size = New System.Drawing.Size(78, 13)
        Me.lblEpigrafeIAE.TabIndex = 1
        Me.lblEpigrafeIAE.Text = "Epígrafe IAE"
        '
        'lblClaveIAE
        '
        Me.lblClaveIAE.Location = New System.Drawing.Point(5, 11)
        Me.lblClaveIAE.Name = "lblClaveIAE"
        Me.lblClaveIAE.Size = New System.Drawing.Size(64, 13)
        Me.lblClaveIAE.TabIndex = 0
        Me.lblClaveIAE.Text = "Clave IAE"
        '
        'UiInfAdicBizkaia
        '
        Me.UiInfAdicBizkaia.Controls.Add(Me.lblIACuotaDeducible)
        Me.UiInfAdicBizkaia.Controls.Add(Me.lblIACuotaSoportada)
        Me.UiInfAdicBizkaia.Controls.Add(Me.lblIATipo)
        Me.UiInfAdicBizkaia.Controls.Add(Me.lblInfAdBaseImponible)
        Me.UiInfAdicBizkaia.Controls.Add(Me.Panel76)
        Me.UiInfAdicBizkaia.Controls.Add(Me.Panel75)
        Me.UiInfAdicBizkaia.Controls.Add(Me.Panel74)
        Me.UiInfAdicBizkaia.Controls.Add(Me.Panel73)
        Me.UiInfAdicBizkaia.Key = "UITbInfAdicBizkaia"
        Me.UiInfAdicBizkaia.Location = New System.Drawing.Point(1, 21)
        Me.UiInfAdicBizkaia.Name = "UiInfAdicBizkaia"
        Me.UiInfAdicBizkaia.Size = New System.Drawing.Size(858, 780)
        Me.UiInfAdicBizkaia.TabStop = True
        Me.UiInfAdicBizkaia.Text = "Información adicional(Bizkaia)"
        '
        'lblIACuotaDeducible
        '
        Me.lblIACuotaDeducible.Location = New System.Drawing.Point(696, 18)
        Me.lblIACuotaDeducible.Name = "lblIACuotaDeducible"
        Me.lblIACuotaDeducible.Size = New System.Drawing.Size(101, 13)
        Me.lblIACuotaDeducible.TabIndex = 7
        Me.lblIACuotaDeducible.Text = "Cuota Deducible"
        '
        'lblIACuotaSoportada
        '
        Me.lblIACuotaSoportada.Location = New System.Drawing.Point(523, 18)
        Me.lblIACuotaSoportada.Name = "lblIACuotaSoportada"
        Me.lblIACuotaSoportada.Size = New System.Drawing.Size(104, 13)
        Me.lblIACuotaSoportada.TabIndex = 6
        Me.lblIACuotaSoportada.Text = "Cuota Soportada"
        '
        'lblIATipo
        '
        Me.lblIATipo.Location = New System.Drawing.Point(417, 18)
        Me.lblIATipo.Name = "lblIATipo"
        Me.lblIATipo.Size = New System.Drawing.Size(31, 13)
        Me.lblIATipo.TabIndex = 5
        Me.lblIATipo.Text = "Tipo"
        '
        'lblInfAdBaseImponible
        '
        Me.lblInfAdBaseImponible.Location = New System.Drawing.Point(252, 18)
        Me.lblInfAdBaseImponible.Name = "lblInfAdBaseImponible"
        Me.lblInfAdBaseImponible.Size = New System.Drawing.Size(96, 13)
        Me.lblInfAdBaseImponible.TabIndex = 4
        Me.lblInfAdBaseImponible.Text = "Base Imponible"
        '
        'Panel76
        '
        Me.Panel76.Controls.Add(Me.ntxtTotalDeducible)
        Me.Panel76.Controls.Add(Me.ntxtTotalDeducibleCuota)
        Me.Panel76.Controls.Add(Me.ntxtTotalDeducibleBI)
        Me.Panel76.Location = New System.Drawing.Point(13, 457)
        Me.Panel76.Name = "Panel76"
        Me.Panel76.Size = New System.Drawing.Size(804, 31)
        Me.Panel76.TabIndex = 3
        '
        'ntxtTotalDeducible
        '
        TryDataBinding(Me.ntxtTotalDeducible, New System.Windows.Forms.Binding("Text", Me, "TotalDeducible", True))
        Me.ntxtTotalDeducible.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducible.Location = New System.Drawing.Point(682, 5)
        Me.ntxtTotalDeducible.Name = "ntxtTotalDeducible"
        Me.ntxtTotalDeducible.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducible.TabIndex = 2
        '
        'ntxtTotalDeducibleCuota
        '
        TryDataBinding(Me.ntxtTotalDeducibleCuota, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleCuota", True))
        Me.ntxtTotalDeducibleCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleCuota.Location = New System.Drawing.Point(509, 5)
        Me.ntxtTotalDeducibleCuota.Name = "ntxtTotalDeducibleCuota"
        Me.ntxtTotalDeducibleCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleCuota.TabIndex = 1
        '
        'ntxtTotalDeducibleBI
        '
        TryDataBinding(Me.ntxtTotalDeducibleBI, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleBI", True))
        Me.ntxtTotalDeducibleBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleBI.Location = New System.Drawing.Point(237, 5)
        Me.ntxtTotalDeducibleBI.Name = "ntxtTotalDeducibleBI"
        Me.ntxtTotalDeducibleBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleBI.TabIndex = 0
        '
        'Panel75
        '
        Me.Panel75.Controls.Add(Me.Label12)
        Me.Panel75.Controls.Add(Me.Label13)
        Me.Panel75.Controls.Add(Me.ntxtTotalDeducibleInversionCuotaDeducible)
        Me.Panel75.Controls.Add(Me.ntxtInversionCuotaDeducibleOtros)
        Me.Panel75.Controls.Add(Me.ntxtInversionCuotaDeducibleNOR)
        Me.Panel75.Controls.Add(Me.ntxtInversionCuotaDeducibleRED)
        Me.Panel75.Controls.Add(Me.ntxtTotalDeducibleInversionCuotaSoportada)
        Me.Panel75.Controls.Add(Me.ntxtInversionCuotaSoportadaOtros)
        Me.Panel75.Controls.Add(Me.ntxtInversionCuotaSoportadaNOR)
        Me.Panel75.Controls.Add(Me.ntxtInversionCuotaSoportadaRED)
        Me.Panel75.Controls.Add(Me.ntxtInversionCuotaDeducibleSRED)
        Me.Panel75.Controls.Add(Me.ntxtInversionCuotaSoportadaSRED)
        Me.Panel75.Controls.Add(Me.ntxtTotalDeducibleInversionBI)
        Me.Panel75.Controls.Add(Me.Label14)
        Me.Panel75.Controls.Add(Me.Label15)
        Me.Panel75.Controls.Add(Me.ntxtInversionBIOtros)
        Me.Panel75.Controls.Add(Me.ntxtInversionBINOR)
        Me.Panel75.Controls.Add(Me.ntxtInversionBIRED2)
        Me.Panel75.Controls.Add(Me.ntxtInversionBIRED)
        Me.Panel75.Controls.Add(Me.lblBienesInv)
        Me.Panel75.Location = New System.Drawing.Point(13, 315)
        Me.Panel75.Name = "Panel75"
        Me.Panel75.Size = New System.Drawing.Size(804, 136)
        Me.Panel75.TabIndex = 2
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
        TryDataBinding(Me.ntxtTotalDeducibleInversionCuotaDeducible, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleInversionCuotaDeducible", True))
        Me.ntxtTotalDeducibleInversionCuotaDeducible.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleInversionCuotaDeducible.Location = New System.Drawing.Point(682, 109)
        Me.ntxtTotalDeducibleInversionCuotaDeducible.Name = "ntxtTotalDeducibleInversionCuotaDeducible"
        Me.ntxtTotalDeducibleInversionCuotaDeducible.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleInversionCuotaDeducible.TabIndex = 57
        '
        'ntxtInversionCuotaDeducibleOtros
        '
        TryDataBinding(Me.ntxtInversionCuotaDeducibleOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionCuotaDeducibleOtros", True))
        Me.ntxtInversionCuotaDeducibleOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionCuotaDeducibleOtros.Location = New System.Drawing.Point(682, 84)
        Me.ntxtInversionCuotaDeducibleOtros.Name = "ntxtInversionCuotaDeducibleOtros"
        Me.ntxtInversionCuotaDeducibleOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionCuotaDeducibleOtros.TabIndex = 56
        '
        'ntxtInversionCuotaDeducibleNOR
        '
        TryDataBinding(Me.ntxtInversionCuotaDeducibleNOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionCuotaDeducibleNOR", True))
        Me.ntxtInversionCuotaDeducibleNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionCuotaDeducibleNOR.Location = New System.Drawing.Point(682, 58)
        Me.ntxtInversionCuotaDeducibleNOR.Name = "ntxtInversionCuotaDeducibleNOR"
        Me.ntxtInversionCuotaDeducibleNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionCuotaDeducibleNOR.TabIndex = 55
        '
        'ntxtInversionCuotaDeducibleRED
        '
        TryDataBinding(Me.ntxtInversionCuotaDeducibleRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionCuotaDeducibleRED", True))
    End Sub

End Class
