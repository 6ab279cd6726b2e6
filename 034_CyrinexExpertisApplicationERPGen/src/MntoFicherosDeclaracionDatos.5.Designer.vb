Partial Public Class MntoFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto


#Region " Código generado por el Diseñador de Windows Forms "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()

        Me.ntxtCuoCompPerAntAlava.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCuoCompPerAntAlava.Location = New System.Drawing.Point(684, 5)
        Me.ntxtCuoCompPerAntAlava.Name = "ntxtCuoCompPerAntAlava"
        Me.ntxtCuoCompPerAntAlava.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCuoCompPerAntAlava.TabIndex = 0
        Me.ntxtCuoCompPerAntAlava.Tag = ""
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(3, 9)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(304, 13)
        Me.Label33.TabIndex = 8
        Me.Label33.Text = "Cuotas a compensar de periodos anteriores (Alava)"
        '
        'Panel45
        '
        Me.Panel45.Controls.Add(Me.lblExcl)
        Me.Panel45.Location = New System.Drawing.Point(3, 439)
        Me.Panel45.Name = "Panel45"
        Me.Panel45.Size = New System.Drawing.Size(804, 35)
        Me.Panel45.TabIndex = 11
        '
        'lblExcl
        '
        Me.lblExcl.AutoSize = False
        Me.lblExcl.Location = New System.Drawing.Point(3, 3)
        Me.lblExcl.Name = "lblExcl"
        Me.lblExcl.Size = New System.Drawing.Size(659, 28)
        Me.lblExcl.TabIndex = 9
        Me.lblExcl.Text = "Exclusivamente para sujetos pasivos que  tributan cojuntamente a la Administtraci" & _
            "ón del Estado y a las Haciendas Forales. Resultado de la regularización anual"
        '
        'PnlResulAEAT
        '
        Me.PnlResulAEAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlResulAEAT.Controls.Add(Me.ntxtRstEst)
        Me.PnlResulAEAT.Controls.Add(Me.lblRstAEAT)
        Me.PnlResulAEAT.Location = New System.Drawing.Point(3, 480)
        Me.PnlResulAEAT.Name = "PnlResulAEAT"
        Me.PnlResulAEAT.Size = New System.Drawing.Size(804, 31)
        Me.PnlResulAEAT.TabIndex = 12
        Me.PnlResulAEAT.Tag = "303,322"
        Me.PnlResulAEAT.Visible = False
        '
        'ntxtRstEst
        '
        Me.TryDataBinding(Me.ntxtRstEst, New System.Windows.Forms.Binding("Text", Me, "ResultadoEstatal", True))
        Me.ntxtRstEst.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRstEst.Enabled = False
        Me.ntxtRstEst.Location = New System.Drawing.Point(684, 5)
        Me.ntxtRstEst.Name = "ntxtRstEst"
        Me.ntxtRstEst.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRstEst.TabIndex = 0
        Me.ntxtRstEst.Tag = ""
        '
        'lblRstAEAT
        '
        Me.lblRstAEAT.Location = New System.Drawing.Point(3, 9)
        Me.lblRstAEAT.Name = "lblRstAEAT"
        Me.lblRstAEAT.Size = New System.Drawing.Size(106, 13)
        Me.lblRstAEAT.TabIndex = 10
        Me.lblRstAEAT.Text = "Resultado (AEAT)"
        '
        'PnlResulBizkaia
        '
        Me.PnlResulBizkaia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlResulBizkaia.Controls.Add(Me.ntxtRstBiz)
        Me.PnlResulBizkaia.Controls.Add(Me.lblRstBiz)
        Me.PnlResulBizkaia.Location = New System.Drawing.Point(3, 517)
        Me.PnlResulBizkaia.Name = "PnlResulBizkaia"
        Me.PnlResulBizkaia.Size = New System.Drawing.Size(804, 31)
        Me.PnlResulBizkaia.TabIndex = 13
        Me.PnlResulBizkaia.Tag = "303B,322B"
        Me.PnlResulBizkaia.Visible = False
        '
        'ntxtRstBiz
        '
        Me.TryDataBinding(Me.ntxtRstBiz, New System.Windows.Forms.Binding("Text", Me, "ResultadoBizkaia", True))
        Me.ntxtRstBiz.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRstBiz.Enabled = False
        Me.ntxtRstBiz.Location = New System.Drawing.Point(684, 5)
        Me.ntxtRstBiz.Name = "ntxtRstBiz"
        Me.ntxtRstBiz.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRstBiz.TabIndex = 0
        Me.ntxtRstBiz.Tag = ""
        '
        'lblRstBiz
        '
        Me.lblRstBiz.Location = New System.Drawing.Point(3, 9)
        Me.lblRstBiz.Name = "lblRstBiz"
        Me.lblRstBiz.Size = New System.Drawing.Size(118, 13)
        Me.lblRstBiz.TabIndex = 11
        Me.lblRstBiz.Text = "Resultado (Bizkaia)"
        '
        'PnlResulGuipuzkoa
        '
        Me.PnlResulGuipuzkoa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlResulGuipuzkoa.Controls.Add(Me.ntxtRstGi)
        Me.PnlResulGuipuzkoa.Controls.Add(Me.lblRstGui)
        Me.PnlResulGuipuzkoa.Location = New System.Drawing.Point(3, 554)
        Me.PnlResulGuipuzkoa.Name = "PnlResulGuipuzkoa"
        Me.PnlResulGuipuzkoa.Size = New System.Drawing.Size(804, 31)
        Me.PnlResulGuipuzkoa.TabIndex = 14
        Me.PnlResulGuipuzkoa.Tag = "320G, 322G"
        Me.PnlResulGuipuzkoa.Visible = False
        '
        'ntxtRstGi
        '
        Me.TryDataBinding(Me.ntxtRstGi, New System.Windows.Forms.Binding("Text", Me, "ResultadoGipuzkoa", True))
        Me.ntxtRstGi.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRstGi.Enabled = False
        Me.ntxtRstGi.Location = New System.Drawing.Point(684, 5)
        Me.ntxtRstGi.Name = "ntxtRstGi"
        Me.ntxtRstGi.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRstGi.TabIndex = 0
        Me.ntxtRstGi.Tag = ""
        '
        'lblRstGui
        '
        Me.lblRstGui.Location = New System.Drawing.Point(3, 9)
        Me.lblRstGui.Name = "lblRstGui"
        Me.lblRstGui.Size = New System.Drawing.Size(137, 13)
        Me.lblRstGui.TabIndex = 12
        Me.lblRstGui.Text = "Resultado (Guipuzkoa)"
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.NTxtRstAlava)
        Me.Panel15.Controls.Add(Me.Label34)
        Me.Panel15.Location = New System.Drawing.Point(3, 591)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(804, 31)
        Me.Panel15.TabIndex = 15
        Me.Panel15.Tag = "303A"
        Me.Panel15.Visible = False
        '
        'NTxtRstAlava
        '
        Me.TryDataBinding(Me.NTxtRstAlava, New System.Windows.Forms.Binding("Text", Me, "ResultadoAlava", True))
        Me.NTxtRstAlava.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtRstAlava.Enabled = False
        Me.NTxtRstAlava.Location = New System.Drawing.Point(684, 5)
        Me.NTxtRstAlava.Name = "NTxtRstAlava"
        Me.NTxtRstAlava.Size = New System.Drawing.Size(100, 21)
        Me.NTxtRstAlava.TabIndex = 0
        Me.NTxtRstAlava.Tag = ""
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(3, 9)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(109, 13)
        Me.Label34.TabIndex = 12
        Me.Label34.Text = "Resultado (Alava)"
        '
        'Panel49
        '
        Me.Panel49.Controls.Add(Me.lblARed)
        Me.Panel49.Location = New System.Drawing.Point(3, 628)
        Me.Panel49.Name = "Panel49"
        Me.Panel49.Size = New System.Drawing.Size(804, 31)
        Me.Panel49.TabIndex = 16
        '
        'lblARed
        '
        Me.lblARed.Location = New System.Drawing.Point(3, 9)
        Me.lblARed.Name = "lblARed"
        Me.lblARed.Size = New System.Drawing.Size(415, 13)
        Me.lblARed.TabIndex = 13
        Me.lblARed.Text = "A deducir (exclusivamente en caso de autoliquidación complementaria)"
        '
        'Panel50
        '
        Me.Panel50.Controls.Add(Me.lblRstAutoLiq)
        Me.Panel50.Location = New System.Drawing.Point(3, 665)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(804, 31)
        Me.Panel50.TabIndex = 18
        '
        'lblRstAutoLiq
        '
        Me.lblRstAutoLiq.Location = New System.Drawing.Point(3, 9)
        Me.lblRstAutoLiq.Name = "lblRstAutoLiq"
        Me.lblRstAutoLiq.Size = New System.Drawing.Size(587, 13)
        Me.lblRstAutoLiq.TabIndex = 14
        Me.lblRstAutoLiq.Text = "Resultado de las autoliquidaciónes anteriores presentadas por el mismo concepto, e" & _
            "jercicio y periodo"
        '
        'Panel51
        '
        Me.Panel51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel51.Controls.Add(Me.NTxtResultadoLiquid)
        Me.Panel51.Controls.Add(Me.Label3)
        Me.Panel51.Location = New System.Drawing.Point(3, 702)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(804, 31)
        Me.Panel51.TabIndex = 19
        Me.Panel51.Tag = "303"
        Me.Panel51.Visible = False
        '
        'NTxtResultadoLiquid
        '
        Me.TryDataBinding(Me.NTxtResultadoLiquid, New System.Windows.Forms.Binding("Text", Me, "ResultadoEstatal", True))
        Me.NTxtResultadoLiquid.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtResultadoLiquid.Enabled = False
        Me.NTxtResultadoLiquid.Location = New System.Drawing.Point(684, 5)
        Me.NTxtResultadoLiquid.Name = "NTxtResultadoLiquid"
        Me.NTxtResultadoLiquid.Size = New System.Drawing.Size(100, 21)
        Me.NTxtResultadoLiquid.TabIndex = 16
        Me.NTxtResultadoLiquid.Tag = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(159, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Resultado de la liquidación"
        '
        'Panel19
        '
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Controls.Add(Me.NTxtTotalDeudaTrib)
        Me.Panel19.Controls.Add(Me.Label39)
        Me.Panel19.Location = New System.Drawing.Point(3, 739)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(804, 31)
        Me.Panel19.TabIndex = 20
        Me.Panel19.Tag = "303B"
        Me.Panel19.Visible = False
        '
        'NTxtTotalDeudaTrib
        '
        Me.TryDataBinding(Me.NTxtTotalDeudaTrib, New System.Windows.Forms.Binding("Text", Me, "TotalDeudaTributaria", True))
        Me.NTxtTotalDeudaTrib.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtTotalDeudaTrib.Enabled = False
        Me.NTxtTotalDeudaTrib.Location = New System.Drawing.Point(684, 5)
        Me.NTxtTotalDeudaTrib.Name = "NTxtTotalDeudaTrib"
        Me.NTxtTotalDeudaTrib.Size = New System.Drawing.Size(100, 21)
        Me.NTxtTotalDeudaTrib.TabIndex = 16
        Me.NTxtTotalDeudaTrib.Tag = ""
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(3, 9)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(133, 13)
        Me.Label39.TabIndex = 15
        Me.Label39.Text = "Total Deuda Tributaria"
        '
        'UiResumen
        '
        Me.UiResumen.Controls.Add(Me.FlowPanelResumen)
        Me.UiResumen.Key = "UITbResumen"
        Me.UiResumen.Location = New System.Drawing.Point(1, 21)
        Me.UiResumen.Name = "UiResumen"
        Me.UiResumen.Size = New System.Drawing.Size(823, 840)
        Me.UiResumen.TabStop = True
        Me.UiResumen.Tag = "303,303B,303A,320G,322,322B,322G"
        Me.UiResumen.Text = "Resumen"
        '
        'FlowPanelResumen
        '
        Me.FlowPanelResumen.Controls.Add(Me.Panel7)
        Me.FlowPanelResumen.Controls.Add(Me.PnlResumenAEAT)
        Me.FlowPanelResumen.Controls.Add(Me.PnlResumenBizkaia)
        Me.FlowPanelResumen.Controls.Add(Me.PnlResumenGuipuzkoa)
        Me.FlowPanelResumen.Controls.Add(Me.PnlResumenAlava)
        Me.FlowPanelResumen.Controls.Add(Me.PnlResumenSinActividad)
        Me.FlowPanelResumen.Controls.Add(Me.Panel17)
        Me.FlowPanelResumen.Controls.Add(Me.Panel10)
        Me.FlowPanelResumen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowPanelResumen.Location = New System.Drawing.Point(0, 0)
        Me.FlowPanelResumen.Name = "FlowPanelResumen"
        Me.FlowPanelResumen.Size = New System.Drawing.Size(823, 840)
        Me.FlowPanelResumen.TabIndex = 12
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.lblRsmCuota)
        Me.Panel7.Location = New System.Drawing.Point(3, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(804, 26)
        Me.Panel7.TabIndex = 13
        '
        'lblRsmCuota
        '
        Me.lblRsmCuota.Location = New System.Drawing.Point(742, 6)
        Me.lblRsmCuota.Name = "lblRsmCuota"
        Me.lblRsmCuota.Size = New System.Drawing.Size(41, 13)
        Me.lblRsmCuota.TabIndex = 11
        Me.lblRsmCuota.Text = "Cuota"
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
        Me.PnlResumenAEAT.Location = New System.Drawing.Point(3, 35)
        Me.PnlResumenAEAT.Name = "PnlResumenAEAT"
        Me.PnlResumenAEAT.Size = New System.Drawing.Size(804, 91)
        Me.PnlResumenAEAT.TabIndex = 0
        Me.PnlResumenAEAT.Tag = "303"
        Me.PnlResumenAEAT.Visible = False
        '
        'ntxtImpIngEst
        '
        Me.TryDataBinding(Me.ntxtImpIngEst, New System.Windows.Forms.Binding("Text", Me, "ImpAIngresarEstatal", True))
        Me.ntxtImpIngEst.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpIngEst.Enabled = False
        Me.ntxtImpIngEst.Location = New System.Drawing.Point(684, 62)
        Me.ntxtImpIngEst.Name = "ntxtImpIngEst"
        Me.ntxtImpIngEst.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpIngEst.TabIndex = 2
        '
        'ntxtImpDevEst
        '
        Me.TryDataBinding(Me.ntxtImpDevEst, New System.Windows.Forms.Binding("Text", Me, "ImpADevolverEstatal", True))
        Me.ntxtImpDevEst.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpDevEst.Enabled = False
        Me.ntxtImpDevEst.Location = New System.Drawing.Point(684, 35)
        Me.ntxtImpDevEst.Name = "ntxtImpDevEst"
        Me.ntxtImpDevEst.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpDevEst.TabIndex = 1
        Me.ntxtImpDevEst.Tag = ""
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
        Me.TryDataBinding(Me.ntxtImpComEst, New System.Windows.Forms.Binding("Text", Me, "ImpACompensarEstatal", True))
        Me.ntxtImpComEst.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpComEst.Enabled = False
        Me.ntxtImpComEst.Location = New System.Drawing.Point(684, 7)
        Me.ntxtImpComEst.Name = "ntxtImpComEst"
        Me.ntxtImpComEst.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpComEst.TabIndex = 0
        Me.ntxtImpComEst.Tag = ""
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
        'PnlResumenBizkaia
        '
        Me.PnlResumenBizkaia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlResumenBizkaia.Controls.Add(Me.ntxtImpIngBiz)
        Me.PnlResumenBizkaia.Controls.Add(Me.ntxtImpDevBiz)
        Me.PnlResumenBizkaia.Controls.Add(Me.lblImpIngBiz)
        Me.PnlResumenBizkaia.Controls.Add(Me.ntxtImpComBiz)
        Me.PnlResumenBizkaia.Controls.Add(Me.lblImpDevBiz)
        Me.PnlResumenBizkaia.Controls.Add(Me.lblImpComBiz)
        Me.PnlResumenBizkaia.Location = New System.Drawing.Point(3, 132)
        Me.PnlResumenBizkaia.Name = "PnlResumenBizkaia"
        Me.PnlResumenBizkaia.Size = New System.Drawing.Size(804, 90)
        Me.PnlResumenBizkaia.TabIndex = 1
        Me.PnlResumenBizkaia.Tag = "303B"
        Me.PnlResumenBizkaia.Visible = False
        '
        'ntxtImpIngBiz
        '
        Me.TryDataBinding(Me.ntxtImpIngBiz, New System.Windows.Forms.Binding("Text", Me, "ImpAIngresarBizkaia", True))
        Me.ntxtImpIngBiz.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpIngBiz.Enabled = False
        Me.ntxtImpIngBiz.Location = New System.Drawing.Point(684, 60)
        Me.ntxtImpIngBiz.Name = "ntxtImpIngBiz"
        Me.ntxtImpIngBiz.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpIngBiz.TabIndex = 2
        '
        'ntxtImpDevBiz
        '
        Me.TryDataBinding(Me.ntxtImpDevBiz, New System.Windows.Forms.Binding("Text", Me, "ImpADevolverBizkaia", True))
        Me.ntxtImpDevBiz.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpDevBiz.Enabled = False
        Me.ntxtImpDevBiz.Location = New System.Drawing.Point(684, 34)
        Me.ntxtImpDevBiz.Name = "ntxtImpDevBiz"
        Me.ntxtImpDevBiz.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpDevBiz.TabIndex = 1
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
        Me.TryDataBinding(Me.ntxtImpComBiz, New System.Windows.Forms.Binding("Text", Me, "ImpACompensarBizkaia", True))
        Me.ntxtImpComBiz.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpComBiz.Enabled = False
        Me.ntxtImpComBiz.Location = New System.Drawing.Point(684, 7)
        Me.ntxtImpComBiz.Name = "ntxtImpComBiz"
        Me.ntxtImpComBiz.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpComBiz.TabIndex = 0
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
        'PnlResumenGuipuzkoa
        '
        Me.PnlResumenGuipuzkoa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlResumenGuipuzkoa.Controls.Add(Me.ntxtImpIngGi)
        Me.PnlResumenGuipuzkoa.Controls.Add(Me.ntxtImpDevGi)
        Me.PnlResumenGuipuzkoa.Controls.Add(Me.lblImpIngGui)
        Me.PnlResumenGuipuzkoa.Controls.Add(Me.ntxtImpCompGi)
        Me.PnlResumenGuipuzkoa.Controls.Add(Me.lblImpDevGui)
        Me.PnlResumenGuipuzkoa.Controls.Add(Me.lblImpComGui)
        Me.PnlResumenGuipuzkoa.Location = New System.Drawing.Point(3, 228)
        Me.PnlResumenGuipuzkoa.Name = "PnlResumenGuipuzkoa"
        Me.PnlResumenGuipuzkoa.Size = New System.Drawing.Size(804, 91)
        Me.PnlResumenGuipuzkoa.TabIndex = 2
        Me.PnlResumenGuipuzkoa.Tag = "320G"
        Me.PnlResumenGuipuzkoa.Visible = False
        '
        'ntxtImpIngGi
        '
        Me.TryDataBinding(Me.ntxtImpIngGi, New System.Windows.Forms.Binding("Text", Me, "ImpAIngresarGipuzkoa", True))
        Me.ntxtImpIngGi.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpIngGi.Enabled = False
        Me.ntxtImpIngGi.Location = New System.Drawing.Point(684, 59)
        Me.ntxtImpIngGi.Name = "ntxtImpIngGi"
        Me.ntxtImpIngGi.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpIngGi.TabIndex = 2
        '
        'ntxtImpDevGi
        '
        Me.TryDataBinding(Me.ntxtImpDevGi, New System.Windows.Forms.Binding("Text", Me, "ImpADevolverGipuzkoa", True))
        Me.ntxtImpDevGi.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpDevGi.Enabled = False
        Me.ntxtImpDevGi.Location = New System.Drawing.Point(684, 34)
        Me.ntxtImpDevGi.Name = "ntxtImpDevGi"
        Me.ntxtImpDevGi.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpDevGi.TabIndex = 1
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
        Me.TryDataBinding(Me.ntxtImpCompGi, New System.Windows.Forms.Binding("Text", Me, "ImpACompensarGipuzkoa", True))
        Me.ntxtImpCompGi.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpCompGi.Enabled = False
        Me.ntxtImpCompGi.Location = New System.Drawing.Point(684, 7)
        Me.ntxtImpCompGi.Name = "ntxtImpCompGi"
        Me.ntxtImpCompGi.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpCompGi.TabIndex = 0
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
        'PnlResumenAlava
        '
        Me.PnlResumenAlava.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlResumenAlava.Controls.Add(Me.ntxtImpIngAlava)
        Me.PnlResumenAlava.Controls.Add(Me.ntxtImpDevAlava)
        Me.PnlResumenAlava.Controls.Add(Me.Label35)
        Me.PnlResumenAlava.Controls.Add(Me.ntxtImpCompAlava)
        Me.PnlResumenAlava.Controls.Add(Me.Label36)
        Me.PnlResumenAlava.Controls.Add(Me.Label37)
        Me.PnlResumenAlava.Location = New System.Drawing.Point(3, 325)
        Me.PnlResumenAlava.Name = "PnlResumenAlava"
        Me.PnlResumenAlava.Size = New System.Drawing.Size(804, 91)
        Me.PnlResumenAlava.TabIndex = 3
        Me.PnlResumenAlava.Tag = "303A"
        Me.PnlResumenAlava.Visible = False
        '
        'ntxtImpIngAlava
        '
        Me.TryDataBinding(Me.ntxtImpIngAlava, New System.Windows.Forms.Binding("Text", Me, "ImpAIngresarAlava", True))
        Me.ntxtImpIngAlava.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpIngAlava.Enabled = False
        Me.ntxtImpIngAlava.Location = New System.Drawing.Point(684, 59)
        Me.ntxtImpIngAlava.Name = "ntxtImpIngAlava"
        Me.ntxtImpIngAlava.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpIngAlava.TabIndex = 2
        '
        'ntxtImpDevAlava
        '
        Me.TryDataBinding(Me.ntxtImpDevAlava, New System.Windows.Forms.Binding("Text", Me, "ImpADevolverAlava", True))
        Me.ntxtImpDevAlava.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpDevAlava.Enabled = False
        Me.ntxtImpDevAlava.Location = New System.Drawing.Point(684, 34)
        Me.ntxtImpDevAlava.Name = "ntxtImpDevAlava"
        Me.ntxtImpDevAlava.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpDevAlava.TabIndex = 1
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(3, 63)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(153, 13)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "Importe a Ingresar Alava"
        '
        'ntxtImpCompAlava
        '
        Me.TryDataBinding(Me.ntxtImpCompAlava, New System.Windows.Forms.Binding("Text", Me, "ImpACompensarAlava", True))
        Me.ntxtImpCompAlava.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtImpCompAlava.Enabled = False
        Me.ntxtImpCompAlava.Location = New System.Drawing.Point(684, 7)
        Me.ntxtImpCompAlava.Name = "ntxtImpCompAlava"
        Me.ntxtImpCompAlava.Size = New System.Drawing.Size(100, 21)
        Me.ntxtImpCompAlava.TabIndex = 0
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(3, 38)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(156, 13)
        Me.Label36.TabIndex = 5
        Me.Label36.Text = "Importe a Devolver Alava"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(3, 11)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(170, 13)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "Importe a Compensar Alava"
        '
        'PnlResumenSinActividad
        '
        Me.PnlResumenSinActividad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlResumenSinActividad.Controls.Add(Me.ntxtSinActividad)
        Me.PnlResumenSinActividad.Controls.Add(Me.lblSinActividad)
        Me.PnlResumenSinActividad.Location = New System.Drawing.Point(3, 422)
        Me.PnlResumenSinActividad.Name = "PnlResumenSinActividad"
        Me.PnlResumenSinActividad.Size = New System.Drawing.Size(804, 34)
        Me.PnlResumenSinActividad.TabIndex = 4
        Me.PnlResumenSinActividad.Tag = "303,320G,322,322B,322G"
        Me.PnlResumenSinActividad.Visible = False
        '
        'ntxtSinActividad
        '
        Me.TryDataBinding(Me.ntxtSinActividad, New System.Windows.Forms.Binding("Text", Me, "SinActividad", True))
        Me.ntxtSinActividad.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtSinActividad.Enabled = False
        Me.ntxtSinActividad.Location = New System.Drawing.Point(684, 7)
        Me.ntxtSinActividad.Name = "ntxtSinActividad"
        Me.ntxtSinActividad.Size = New System.Drawing.Size(100, 21)
        Me.ntxtSinActividad.TabIndex = 0
        '
        'lblSinActividad
        '
        Me.lblSinActividad.Location = New System.Drawing.Point(3, 11)
        Me.lblSinActividad.Name = "lblSinActividad"
        Me.lblSinActividad.Size = New System.Drawing.Size(81, 13)
        Me.lblSinActividad.TabIndex = 9
        Me.lblSinActividad.Text = "Sin Actividad"
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.NumericTextBox10)
        Me.Panel17.Controls.Add(Me.Label38)
        Me.Panel17.Location = New System.Drawing.Point(3, 462)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(804, 34)
        Me.Panel17.TabIndex = 5
        Me.Panel17.Tag = "303A"
        Me.Panel17.Visible = False
        '
        'NumericTextBox10
        '
        Me.TryDataBinding(Me.NumericTextBox10, New System.Windows.Forms.Binding("Text", Me, "SinActividadAlava", True))
        Me.NumericTextBox10.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox10.Enabled = False
        Me.NumericTextBox10.Location = New System.Drawing.Point(684, 7)
        Me.NumericTextBox10.Name = "NumericTextBox10"
        Me.NumericTextBox10.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox10.TabIndex = 0
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(3, 11)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(117, 13)
        Me.Label38.TabIndex = 9
        Me.Label38.Text = "Sin Actividad Álava"
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.NumericTextBox11)
        Me.Panel10.Controls.Add(Me.Label16)
        Me.Panel10.Location = New System.Drawing.Point(3, 502)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(804, 34)
        Me.Panel10.TabIndex = 14
        Me.Panel10.Tag = "303B"
        Me.Panel10.Visible = False
        '
        'NumericTextBox11
        '
        Me.TryDataBinding(Me.NumericTextBox11, New System.Windows.Forms.Binding("Text", Me, "SinActividadBizkaia", True))
        Me.NumericTextBox11.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox11.Enabled = False
        Me.NumericTextBox11.Location = New System.Drawing.Point(684, 7)
        Me.NumericTextBox11.Name = "NumericTextBox11"
        Me.NumericTextBox11.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox11.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(3, 11)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(126, 13)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "Sin Actividad Bizkaia"
        '
        'UiInfAnul
        '
        Me.UiInfAnul.Controls.Add(Me.FlowPanelInfoAnual)
        Me.UiInfAnul.Controls.Add(Me.Panel62)
        Me.UiInfAnul.Key = "UITbInfAnul"
        Me.UiInfAnul.Location = New System.Drawing.Point(1, 21)
        Me.UiInfAnul.Name = "UiInfAnul"
        Me.UiInfAnul.Size = New System.Drawing.Size(823, 840)
        Me.UiInfAnul.TabStop = True
        Me.UiInfAnul.Tag = "303"
        Me.UiInfAnul.Text = "Información Anual"
        '
        'FlowPanelInfoAnual
        '
        Me.FlowPanelInfoAnual.Controls.Add(Me.LblInfoMainAnual)
        Me.FlowPanelInfoAnual.Controls.Add(Me.Panel63)
        Me.FlowPanelInfoAnual.Controls.Add(Me.Panel64)
        Me.FlowPanelInfoAnual.Controls.Add(Me.Panel65)
        Me.FlowPanelInfoAnual.Controls.Add(Me.Panel66)
        Me.FlowPanelInfoAnual.Controls.Add(Me.Panel67)
        Me.FlowPanelInfoAnual.Controls.Add(Me.Panel68)
        Me.FlowPanelInfoAnual.Controls.Add(Me.Panel69)
        Me.FlowPanelInfoAnual.Controls.Add(Me.Panel70)
        Me.FlowPanelInfoAnual.Controls.Add(Me.Panel71)
        Me.FlowPanelInfoAnual.Controls.Add(Me.Panel72)
        Me.FlowPanelInfoAnual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowPanelInfoAnual.Location = New System.Drawing.Point(0, 0)
        Me.FlowPanelInfoAnual.Name = "FlowPanelInfoAnual"
        Me.FlowPanelInfoAnual.Size = New System.Drawing.Size(823, 840)
        Me.FlowPanelInfoAnual.TabIndex = 24
        '
        'LblInfoMainAnual
        '
        Me.LblInfoMainAnual.AutoSize = False
        Me.LblInfoMainAnual.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.LblInfoMainAnual.Location = New System.Drawing.Point(3, 0)
        Me.LblInfoMainAnual.Name = "LblInfoMainAnual"
        Me.LblInfoMainAnual.Size = New System.Drawing.Size(804, 37)
        Me.LblInfoMainAnual.TabIndex = 23
        Me.LblInfoMainAnual.Text = "Exclusivamente a cumplimentar en el último periodo de liquidación por aquellos su" & _
            "jetos pasivos que quedan exonerados de la Declaración-resumen anual de IVA"
        Me.LblInfoMainAnual.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel63
        '
        Me.Panel63.Controls.Add(Me.ntxtInfAdic347)
        Me.Panel63.Controls.Add(Me.lblInfAdic347)
        Me.Panel63.Location = New System.Drawing.Point(3, 40)
        Me.Panel63.Name = "Panel63"
        Me.Panel63.Size = New System.Drawing.Size(804, 34)
        Me.Panel63.TabIndex = 1
        '
        'ntxtInfAdic347
        '
        Me.TryDataBinding(Me.ntxtInfAdic347, New System.Windows.Forms.Binding("Text", Me, "InfAdic_347", True))
        Me.ntxtInfAdic347.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInfAdic347.Location = New System.Drawing.Point(684, 7)
        Me.ntxtInfAdic347.Name = "ntxtInfAdic347"
        Me.ntxtInfAdic347.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInfAdic347.TabIndex = 0
        '
        'lblInfAdic347
        '
        Me.lblInfAdic347.Location = New System.Drawing.Point(3, 11)
        Me.lblInfAdic347.Name = "lblInfAdic347"
    End Sub

#End Region

End Class
