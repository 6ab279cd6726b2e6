Partial Public Class FrmFicherosDeclaracionDatos
    Inherits Engine.UI.FormBase

    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFicherosDeclaracionDatos))
        Me.Panel32.Size = New System.Drawing.Size(804, 34)
        Me.Panel32.TabIndex = 8
        Me.TryDataBinding(Me.ntxtExportaciones, New System.Windows.Forms.Binding("Text", Me, "Exportaciones", True))
        Me.ntxtExportaciones.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtExportaciones.Location = New System.Drawing.Point(684, 7)
        Me.ntxtExportaciones.Name = "ntxtExportaciones"
        Me.ntxtExportaciones.Size = New System.Drawing.Size(100, 21)
        Me.ntxtExportaciones.TabIndex = 2
        Me.lblExportaciones.Location = New System.Drawing.Point(3, 10)
        Me.lblExportaciones.Name = "lblExportaciones"
        Me.lblExportaciones.Size = New System.Drawing.Size(235, 13)
        Me.lblExportaciones.TabIndex = 1
        Me.lblExportaciones.Text = "Exportaciones y operaciones asimiladas"
        Me.Panel31.Controls.Add(Me.ntxtEntregasIntra)
        Me.Panel31.Controls.Add(Me.lblEntregasIntra)
        Me.Panel31.Location = New System.Drawing.Point(16, 50)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(804, 34)
        Me.Panel31.TabIndex = 7
        Me.TryDataBinding(Me.ntxtEntregasIntra, New System.Windows.Forms.Binding("Text", Me, "EntregasIntra", True))
        Me.ntxtEntregasIntra.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtEntregasIntra.Location = New System.Drawing.Point(684, 7)
        Me.ntxtEntregasIntra.Name = "ntxtEntregasIntra"
        Me.ntxtEntregasIntra.Size = New System.Drawing.Size(100, 21)
        Me.ntxtEntregasIntra.TabIndex = 1
        Me.lblEntregasIntra.Location = New System.Drawing.Point(3, 11)
        Me.lblEntregasIntra.Name = "lblEntregasIntra"
        Me.lblEntregasIntra.Size = New System.Drawing.Size(284, 13)
        Me.lblEntregasIntra.TabIndex = 0
        Me.lblEntregasIntra.Text = "Entregas intracomunitarias de bienes y servicios"
        Me.lblICuota.Location = New System.Drawing.Point(732, 34)
        Me.lblICuota.Name = "lblICuota"
        Me.lblICuota.Size = New System.Drawing.Size(41, 13)
        Me.lblICuota.TabIndex = 6
        Me.lblICuota.Text = "Cuota"
        Me.Frame1.Controls.Add(Me.Panel30)
        Me.Frame1.Controls.Add(Me.Panel1)
        Me.Frame1.Controls.Add(Me.lblIICuota)
        Me.Frame1.Controls.Add(Me.lblIBase)
        Me.Frame1.Location = New System.Drawing.Point(3, 273)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(831, 162)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Exclusivamente para aquellos sujetos pasivos acogidos al régimen especial del cri" & _
            "terio de caja y para aquellos que sean destinatarios de operaciones afectadas por" & _
            " el mismo"
        Me.Panel30.Controls.Add(Me.ntxtDedCritCajaCuota)
        Me.Panel30.Controls.Add(Me.ntxtDedCriterioCajaBI)
        Me.Panel30.Controls.Add(Me.lblDedCriterioCaja)
        Me.Panel30.Location = New System.Drawing.Point(13, 106)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(804, 42)
        Me.Panel30.TabIndex = 11
        Me.TryDataBinding(Me.ntxtDedCritCajaCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_CriterioCaja_Cuota", True))
        Me.ntxtDedCritCajaCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDedCritCajaCuota.Location = New System.Drawing.Point(684, 11)
        Me.ntxtDedCritCajaCuota.Name = "ntxtDedCritCajaCuota"
        Me.ntxtDedCritCajaCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtDedCritCajaCuota.TabIndex = 11
        Me.TryDataBinding(Me.ntxtDedCriterioCajaBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_CriterioCaja_BI", True))
        Me.ntxtDedCriterioCajaBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDedCriterioCajaBI.Location = New System.Drawing.Point(533, 11)
        Me.ntxtDedCriterioCajaBI.Name = "ntxtDedCriterioCajaBI"
        Me.ntxtDedCriterioCajaBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtDedCriterioCajaBI.TabIndex = 10
        Me.lblDedCriterioCaja.AutoSize = False
        Me.lblDedCriterioCaja.Location = New System.Drawing.Point(3, 7)
        Me.lblDedCriterioCaja.Name = "lblDedCriterioCaja"
        Me.lblDedCriterioCaja.Size = New System.Drawing.Size(499, 29)
        Me.lblDedCriterioCaja.TabIndex = 9
        Me.lblDedCriterioCaja.Text = "Importes de las adquisiciones de bienes y servicios a las que sea de aplicación o" & _
            " afecte el régimen especial del criterio de caja"
        Me.Panel1.Controls.Add(Me.ntxtDevCritCajaCuota)
        Me.Panel1.Controls.Add(Me.ntxtDevCriterioCajaBI)
        Me.Panel1.Controls.Add(Me.lblDevCriterioCaja)
        Me.Panel1.Location = New System.Drawing.Point(13, 49)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(804, 51)
        Me.Panel1.TabIndex = 10
        Me.TryDataBinding(Me.ntxtDevCritCajaCuota, New System.Windows.Forms.Binding("Text", Me, "Devengado_CriterioCaja_Cuota", True))
        Me.ntxtDevCritCajaCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDevCritCajaCuota.Location = New System.Drawing.Point(684, 15)
        Me.ntxtDevCritCajaCuota.Name = "ntxtDevCritCajaCuota"
        Me.ntxtDevCritCajaCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtDevCritCajaCuota.TabIndex = 8
        Me.TryDataBinding(Me.ntxtDevCriterioCajaBI, New System.Windows.Forms.Binding("Text", Me, "Devengado_CriterioCaja_BI", True))
        Me.ntxtDevCriterioCajaBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDevCriterioCajaBI.Location = New System.Drawing.Point(533, 15)
        Me.ntxtDevCriterioCajaBI.Name = "ntxtDevCriterioCajaBI"
        Me.ntxtDevCriterioCajaBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtDevCriterioCajaBI.TabIndex = 7
        Me.lblDevCriterioCaja.AutoSize = False
        Me.lblDevCriterioCaja.Location = New System.Drawing.Point(3, 5)
        Me.lblDevCriterioCaja.Name = "lblDevCriterioCaja"
        Me.lblDevCriterioCaja.Size = New System.Drawing.Size(499, 41)
        Me.lblDevCriterioCaja.TabIndex = 0
        Me.lblDevCriterioCaja.Text = resources.GetString("lblDevCriterioCaja.Text")
        Me.lblIICuota.Location = New System.Drawing.Point(729, 33)
        Me.lblIICuota.Name = "lblIICuota"
        Me.lblIICuota.Size = New System.Drawing.Size(41, 13)
        Me.lblIICuota.TabIndex = 8
        Me.lblIICuota.Text = "Cuota"
        Me.lblIBase.Location = New System.Drawing.Point(577, 33)
        Me.lblIBase.Name = "lblIBase"
        Me.lblIBase.Size = New System.Drawing.Size(35, 13)
        Me.lblIBase.TabIndex = 6
        Me.lblIBase.Text = "Base"
        Me.UiResultado.Controls.Add(Me.Panel51)
        Me.UiResultado.Controls.Add(Me.Panel50)
        Me.UiResultado.Controls.Add(Me.Panel49)
        Me.UiResultado.Controls.Add(Me.PnlResulGuipuzkoa)
        Me.UiResultado.Controls.Add(Me.PnlResulBizkaia)
        Me.UiResultado.Controls.Add(Me.PnlResulAEAT)
        Me.UiResultado.Controls.Add(Me.Panel45)
        Me.UiResultado.Controls.Add(Me.PnlCuotasCompGuipuzkoa)
        Me.UiResultado.Controls.Add(Me.PnlCuotasCompBizkaia)
        Me.UiResultado.Controls.Add(Me.PnlCuotasCompAEAT)
        Me.UiResultado.Controls.Add(Me.Panel41)
        Me.UiResultado.Controls.Add(Me.PnlAttribGuipuzkoa)
        Me.UiResultado.Controls.Add(Me.PnlAttribBizkaia)
        Me.UiResultado.Controls.Add(Me.PnlAttribAEAT)
        Me.UiResultado.Controls.Add(Me.Panel37)
        Me.UiResultado.Controls.Add(Me.Panel36)
        Me.UiResultado.Controls.Add(Me.lblRstCuota)
        Me.UiResultado.Key = "UITbResultado"
        Me.UiResultado.Location = New System.Drawing.Point(1, 21)
        Me.UiResultado.Name = "UiResultado"
        Me.UiResultado.Size = New System.Drawing.Size(858, 819)
        Me.UiResultado.TabStop = True
        Me.UiResultado.Text = "Resultado"
        Me.Panel51.Controls.Add(Me.NumericTextBox10)
        Me.Panel51.Controls.Add(Me.Label3)
        Me.Panel51.Location = New System.Drawing.Point(13, 522)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(804, 31)
        Me.Panel51.TabIndex = 33
        Me.NumericTextBox10.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox10.Enabled = False
        Me.NumericTextBox10.Location = New System.Drawing.Point(684, 5)
        Me.NumericTextBox10.Name = "NumericTextBox10"
        Me.NumericTextBox10.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox10.TabIndex = 16
        Me.Label3.Location = New System.Drawing.Point(3, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(159, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Resultado de la liquidación"
        Me.Panel50.Controls.Add(Me.NumericTextBox9)
        Me.Panel50.Controls.Add(Me.lblRstAutoLiq)
        Me.Panel50.Location = New System.Drawing.Point(13, 489)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(804, 31)
        Me.Panel50.TabIndex = 32
        Me.NumericTextBox9.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox9.Enabled = False
        Me.NumericTextBox9.Location = New System.Drawing.Point(684, 5)
        Me.NumericTextBox9.Name = "NumericTextBox9"
        Me.NumericTextBox9.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox9.TabIndex = 15
        Me.lblRstAutoLiq.Location = New System.Drawing.Point(3, 9)
        Me.lblRstAutoLiq.Name = "lblRstAutoLiq"
        Me.lblRstAutoLiq.Size = New System.Drawing.Size(587, 13)
        Me.lblRstAutoLiq.TabIndex = 14
        Me.lblRstAutoLiq.Text = "Resultado de las autoliquidaciónes anteriores presentadas por el mismo concepto, " & _
            "ejercicio y periodo"
        Me.Panel49.Controls.Add(Me.NumericTextBox8)
        Me.Panel49.Controls.Add(Me.lblARed)
        Me.Panel49.Location = New System.Drawing.Point(13, 456)
        Me.Panel49.Name = "Panel49"
        Me.Panel49.Size = New System.Drawing.Size(804, 31)
        Me.Panel49.TabIndex = 31
        Me.NumericTextBox8.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox8.Enabled = False
        Me.NumericTextBox8.Location = New System.Drawing.Point(684, 5)
        Me.NumericTextBox8.Name = "NumericTextBox8"
        Me.NumericTextBox8.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox8.TabIndex = 14
        Me.lblARed.Location = New System.Drawing.Point(3, 9)
        Me.lblARed.Name = "lblARed"
        Me.lblARed.Size = New System.Drawing.Size(415, 13)
        Me.lblARed.TabIndex = 13
        Me.lblARed.Text = "A deducir (exclusivamente en caso de autoliquidación complementaria)"
        Me.PnlResulGuipuzkoa.Controls.Add(Me.ntxtRstGi)
        Me.PnlResulGuipuzkoa.Controls.Add(Me.lblRstGui)
        Me.PnlResulGuipuzkoa.Location = New System.Drawing.Point(13, 423)
        Me.PnlResulGuipuzkoa.Name = "PnlResulGuipuzkoa"
        Me.PnlResulGuipuzkoa.Size = New System.Drawing.Size(804, 31)
        Me.PnlResulGuipuzkoa.TabIndex = 30
        Me.TryDataBinding(Me.ntxtRstGi, New System.Windows.Forms.Binding("Text", Me, "ResultadoGipuzkoa", True))
        Me.ntxtRstGi.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRstGi.Enabled = False
        Me.ntxtRstGi.Location = New System.Drawing.Point(684, 5)
        Me.ntxtRstGi.Name = "ntxtRstGi"
        Me.ntxtRstGi.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRstGi.TabIndex = 13
        Me.lblRstGui.Location = New System.Drawing.Point(3, 9)
        Me.lblRstGui.Name = "lblRstGui"
        Me.lblRstGui.Size = New System.Drawing.Size(137, 13)
        Me.lblRstGui.TabIndex = 12
        Me.lblRstGui.Text = "Resultado (Guipuzkoa)"
        Me.PnlResulBizkaia.Controls.Add(Me.ntxtRstBiz)
        Me.PnlResulBizkaia.Controls.Add(Me.lblRstBiz)
        Me.PnlResulBizkaia.Location = New System.Drawing.Point(13, 390)
        Me.PnlResulBizkaia.Name = "PnlResulBizkaia"
        Me.PnlResulBizkaia.Size = New System.Drawing.Size(804, 31)
        Me.PnlResulBizkaia.TabIndex = 29
        Me.TryDataBinding(Me.ntxtRstBiz, New System.Windows.Forms.Binding("Text", Me, "ResultadoBizkaia", True))
        Me.ntxtRstBiz.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRstBiz.Enabled = False
        Me.ntxtRstBiz.Location = New System.Drawing.Point(684, 5)
        Me.ntxtRstBiz.Name = "ntxtRstBiz"
        Me.ntxtRstBiz.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRstBiz.TabIndex = 12
        Me.lblRstBiz.Location = New System.Drawing.Point(3, 9)
        Me.lblRstBiz.Name = "lblRstBiz"
        Me.lblRstBiz.Size = New System.Drawing.Size(118, 13)
        Me.lblRstBiz.TabIndex = 11
        Me.lblRstBiz.Text = "Resultado (Bizkaia)"
        Me.PnlResulAEAT.Controls.Add(Me.ntxtRstEst)
        Me.PnlResulAEAT.Controls.Add(Me.lblRstAEAT)
        Me.PnlResulAEAT.Location = New System.Drawing.Point(13, 357)
        Me.PnlResulAEAT.Name = "PnlResulAEAT"
        Me.PnlResulAEAT.Size = New System.Drawing.Size(804, 31)
        Me.PnlResulAEAT.TabIndex = 28
        Me.TryDataBinding(Me.ntxtRstEst, New System.Windows.Forms.Binding("Text", Me, "ResultadoEstatal", True))
        Me.ntxtRstEst.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRstEst.Enabled = False
        Me.ntxtRstEst.Location = New System.Drawing.Point(684, 5)
        Me.ntxtRstEst.Name = "ntxtRstEst"
        Me.ntxtRstEst.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRstEst.TabIndex = 11
        Me.lblRstAEAT.Location = New System.Drawing.Point(3, 9)
        Me.lblRstAEAT.Name = "lblRstAEAT"
        Me.lblRstAEAT.Size = New System.Drawing.Size(106, 13)
        Me.lblRstAEAT.TabIndex = 10
        Me.lblRstAEAT.Text = "Resultado (AEAT)"
        Me.Panel45.Controls.Add(Me.NumericTextBox6)
        Me.Panel45.Controls.Add(Me.lblExcl)
        Me.Panel45.Location = New System.Drawing.Point(13, 320)
        Me.Panel45.Name = "Panel45"
        Me.Panel45.Size = New System.Drawing.Size(804, 35)
        Me.Panel45.TabIndex = 27
        Me.NumericTextBox6.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox6.Enabled = False
        Me.NumericTextBox6.Location = New System.Drawing.Point(684, 7)
        Me.NumericTextBox6.Name = "NumericTextBox6"
        Me.NumericTextBox6.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox6.TabIndex = 10
        Me.lblExcl.AutoSize = False
        Me.lblExcl.Location = New System.Drawing.Point(3, 3)
        Me.lblExcl.Name = "lblExcl"
        Me.lblExcl.Size = New System.Drawing.Size(659, 28)
        Me.lblExcl.TabIndex = 9
        Me.lblExcl.Text = "Exclusivamente para sujetos pasivos que  tributan cojuntamente a la Administtraci" & _
            "ón del Estado y a las Haciendas Forales. Resultado de la regularización anual"
        Me.PnlCuotasCompGuipuzkoa.Controls.Add(Me.ntxtCuoCompPerAntGi)
        Me.PnlCuotasCompGuipuzkoa.Controls.Add(Me.lblCuotGuip)
        Me.PnlCuotasCompGuipuzkoa.Location = New System.Drawing.Point(13, 287)
        Me.PnlCuotasCompGuipuzkoa.Name = "PnlCuotasCompGuipuzkoa"
        Me.PnlCuotasCompGuipuzkoa.Size = New System.Drawing.Size(804, 31)
        Me.PnlCuotasCompGuipuzkoa.TabIndex = 26
        Me.TryDataBinding(Me.ntxtCuoCompPerAntGi, New System.Windows.Forms.Binding("Text", Me, "CuotasCompPeriodoAntGipuzkoa", True))
        Me.ntxtCuoCompPerAntGi.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCuoCompPerAntGi.Location = New System.Drawing.Point(684, 5)
        Me.ntxtCuoCompPerAntGi.Name = "ntxtCuoCompPerAntGi"
        Me.ntxtCuoCompPerAntGi.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCuoCompPerAntGi.TabIndex = 9
        Me.lblCuotGuip.Location = New System.Drawing.Point(3, 9)
        Me.lblCuotGuip.Name = "lblCuotGuip"
        Me.lblCuotGuip.Size = New System.Drawing.Size(332, 13)
        Me.lblCuotGuip.TabIndex = 8
        Me.lblCuotGuip.Text = "Cuotas a compensar de periodos anteriores (Guipuzkoa)"
        Me.PnlCuotasCompBizkaia.Controls.Add(Me.ntxtCuotCompPerAntBiz)
        Me.PnlCuotasCompBizkaia.Controls.Add(Me.lblCuotBiz)
        Me.PnlCuotasCompBizkaia.Location = New System.Drawing.Point(13, 254)
        Me.PnlCuotasCompBizkaia.Name = "PnlCuotasCompBizkaia"
        Me.PnlCuotasCompBizkaia.Size = New System.Drawing.Size(804, 31)
        Me.PnlCuotasCompBizkaia.TabIndex = 25
        Me.TryDataBinding(Me.ntxtCuotCompPerAntBiz, New System.Windows.Forms.Binding("Text", Me, "CuotasCompPeriodoAntBizkaia", True))
        Me.ntxtCuotCompPerAntBiz.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCuotCompPerAntBiz.Location = New System.Drawing.Point(684, 5)
        Me.ntxtCuotCompPerAntBiz.Name = "ntxtCuotCompPerAntBiz"
        Me.ntxtCuotCompPerAntBiz.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCuotCompPerAntBiz.TabIndex = 8
        Me.lblCuotBiz.Location = New System.Drawing.Point(3, 9)
        Me.lblCuotBiz.Name = "lblCuotBiz"
        Me.lblCuotBiz.Size = New System.Drawing.Size(313, 13)
        Me.lblCuotBiz.TabIndex = 7
        Me.lblCuotBiz.Text = "Cuotas a compensar de periodos anteriores (Bizkaia)"
        Me.PnlCuotasCompAEAT.Controls.Add(Me.ntxtCuotCompPerAntEst)
        Me.PnlCuotasCompAEAT.Controls.Add(Me.lblAEAT)
        Me.PnlCuotasCompAEAT.Location = New System.Drawing.Point(13, 221)
        Me.PnlCuotasCompAEAT.Name = "PnlCuotasCompAEAT"
        Me.PnlCuotasCompAEAT.Size = New System.Drawing.Size(804, 31)
        Me.PnlCuotasCompAEAT.TabIndex = 24
        Me.TryDataBinding(Me.ntxtCuotCompPerAntEst, New System.Windows.Forms.Binding("Text", Me, "CuotasCompPeriodoAntEstatal", True))
        Me.ntxtCuotCompPerAntEst.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCuotCompPerAntEst.Location = New System.Drawing.Point(684, 5)
        Me.ntxtCuotCompPerAntEst.Name = "ntxtCuotCompPerAntEst"
        Me.ntxtCuotCompPerAntEst.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCuotCompPerAntEst.TabIndex = 7
        Me.lblAEAT.Location = New System.Drawing.Point(3, 9)
        Me.lblAEAT.Name = "lblAEAT"
        Me.lblAEAT.Size = New System.Drawing.Size(301, 13)
        Me.lblAEAT.TabIndex = 6
        Me.lblAEAT.Text = "Cuotas a compensar de periodos anteriores (AEAT)"
        Me.Panel41.Controls.Add(Me.ntxtIVAImpDif)
        Me.Panel41.Controls.Add(Me.lblIVAImpDif)
        Me.Panel41.Location = New System.Drawing.Point(13, 188)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(804, 31)
        Me.Panel41.TabIndex = 23
        Me.TryDataBinding(Me.ntxtIVAImpDif, New System.Windows.Forms.Binding("Text", Me, "IVAImportacionDiferido", True))
        Me.ntxtIVAImpDif.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIVAImpDif.Location = New System.Drawing.Point(684, 5)
        Me.ntxtIVAImpDif.Name = "ntxtIVAImpDif"
        Me.ntxtIVAImpDif.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIVAImpDif.TabIndex = 6
        Me.lblIVAImpDif.Location = New System.Drawing.Point(3, 9)
        Me.lblIVAImpDif.Name = "lblIVAImpDif"
        Me.lblIVAImpDif.Size = New System.Drawing.Size(386, 13)
        Me.lblIVAImpDif.TabIndex = 5
        Me.lblIVAImpDif.Text = "IVA a la importación liquidado por la aduana pendiente de ingreso"
        Me.PnlAttribGuipuzkoa.Controls.Add(Me.txtPorcentajeGi)
        Me.PnlAttribGuipuzkoa.Controls.Add(Me.Label19)
        Me.PnlAttribGuipuzkoa.Controls.Add(Me.ntxtAtribuibleGi)
        Me.PnlAttribGuipuzkoa.Controls.Add(Me.lblAtribGuipuzkoa)
        Me.PnlAttribGuipuzkoa.Location = New System.Drawing.Point(13, 155)
        Me.PnlAttribGuipuzkoa.Name = "PnlAttribGuipuzkoa"
        Me.PnlAttribGuipuzkoa.Size = New System.Drawing.Size(804, 31)
        Me.PnlAttribGuipuzkoa.TabIndex = 22
        Me.TryDataBinding(Me.txtPorcentajeGi, New System.Windows.Forms.Binding("Text", Me, "PorcentajeGipuzkoa", True))
        Me.txtPorcentajeGi.DisabledBackColor = System.Drawing.Color.White
        Me.txtPorcentajeGi.Enabled = False
        Me.txtPorcentajeGi.Location = New System.Drawing.Point(562, 5)
        Me.txtPorcentajeGi.Name = "txtPorcentajeGi"
        Me.txtPorcentajeGi.Size = New System.Drawing.Size(100, 21)
        Me.txtPorcentajeGi.TabIndex = 8
        Me.txtPorcentajeGi.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.Label19.Location = New System.Drawing.Point(664, 9)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(19, 13)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "%"
        Me.TryDataBinding(Me.ntxtAtribuibleGi, New System.Windows.Forms.Binding("Text", Me, "AtribuibleGipuzkoa", True))
        Me.ntxtAtribuibleGi.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAtribuibleGi.Enabled = False
        Me.ntxtAtribuibleGi.Location = New System.Drawing.Point(684, 5)
        Me.ntxtAtribuibleGi.Name = "ntxtAtribuibleGi"
        Me.ntxtAtribuibleGi.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAtribuibleGi.TabIndex = 6
        Me.lblAtribGuipuzkoa.Location = New System.Drawing.Point(3, 9)
        Me.lblAtribGuipuzkoa.Name = "lblAtribGuipuzkoa"
        Me.lblAtribGuipuzkoa.Size = New System.Drawing.Size(136, 13)
        Me.lblAtribGuipuzkoa.TabIndex = 4
        Me.lblAtribGuipuzkoa.Text = "Atribuible a Guipuzkoa"
        Me.PnlAttribBizkaia.Controls.Add(Me.txtPorcentajeBiz)
        Me.PnlAttribBizkaia.Controls.Add(Me.Label18)
        Me.PnlAttribBizkaia.Controls.Add(Me.ntxtAtribuibleBiz)
        Me.PnlAttribBizkaia.Controls.Add(Me.lblAtribBizkaia)
        Me.PnlAttribBizkaia.Location = New System.Drawing.Point(13, 122)
        Me.PnlAttribBizkaia.Name = "PnlAttribBizkaia"
        Me.PnlAttribBizkaia.Size = New System.Drawing.Size(804, 31)
        Me.PnlAttribBizkaia.TabIndex = 21
        Me.TryDataBinding(Me.txtPorcentajeBiz, New System.Windows.Forms.Binding("Text", Me, "PorcentajeBizkaia", True))
        Me.txtPorcentajeBiz.DisabledBackColor = System.Drawing.Color.White
        Me.txtPorcentajeBiz.Enabled = False
        Me.txtPorcentajeBiz.Location = New System.Drawing.Point(562, 5)
        Me.txtPorcentajeBiz.Name = "txtPorcentajeBiz"
        Me.txtPorcentajeBiz.Size = New System.Drawing.Size(100, 21)
        Me.txtPorcentajeBiz.TabIndex = 7
        Me.txtPorcentajeBiz.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.Label18.Location = New System.Drawing.Point(664, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(19, 13)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "%"
        Me.TryDataBinding(Me.ntxtAtribuibleBiz, New System.Windows.Forms.Binding("Text", Me, "AtribuibleBizkaia", True))
        Me.ntxtAtribuibleBiz.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAtribuibleBiz.Enabled = False
        Me.ntxtAtribuibleBiz.Location = New System.Drawing.Point(684, 5)
        Me.ntxtAtribuibleBiz.Name = "ntxtAtribuibleBiz"
        Me.ntxtAtribuibleBiz.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAtribuibleBiz.TabIndex = 5
        Me.lblAtribBizkaia.Location = New System.Drawing.Point(3, 9)
        Me.lblAtribBizkaia.Name = "lblAtribBizkaia"
        Me.lblAtribBizkaia.Size = New System.Drawing.Size(117, 13)
        Me.lblAtribBizkaia.TabIndex = 3
        Me.lblAtribBizkaia.Text = "Atribuible a Bizkaia"
        Me.PnlAttribAEAT.Controls.Add(Me.txtPorcentajeEst)
        Me.PnlAttribAEAT.Controls.Add(Me.Label17)
        Me.PnlAttribAEAT.Controls.Add(Me.ntxtAtribuibleEst)
        Me.PnlAttribAEAT.Controls.Add(Me.lblAtribEstatal)
        Me.PnlAttribAEAT.Location = New System.Drawing.Point(13, 89)
        Me.PnlAttribAEAT.Name = "PnlAttribAEAT"
        Me.PnlAttribAEAT.Size = New System.Drawing.Size(804, 31)
        Me.PnlAttribAEAT.TabIndex = 20
        Me.TryDataBinding(Me.txtPorcentajeEst, New System.Windows.Forms.Binding("Text", Me, "PorcentajeEstatal", True))
        Me.txtPorcentajeEst.DisabledBackColor = System.Drawing.Color.White
        Me.txtPorcentajeEst.Enabled = False
        Me.txtPorcentajeEst.Location = New System.Drawing.Point(562, 5)
        Me.txtPorcentajeEst.Name = "txtPorcentajeEst"
        Me.txtPorcentajeEst.Size = New System.Drawing.Size(100, 21)
        Me.txtPorcentajeEst.TabIndex = 8
        Me.txtPorcentajeEst.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.Label17.Location = New System.Drawing.Point(664, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(19, 13)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "%"
        Me.TryDataBinding(Me.ntxtAtribuibleEst, New System.Windows.Forms.Binding("Text", Me, "AtribuibleEstatal", True))
        Me.ntxtAtribuibleEst.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAtribuibleEst.Enabled = False
        Me.ntxtAtribuibleEst.Location = New System.Drawing.Point(684, 5)
        Me.ntxtAtribuibleEst.Name = "ntxtAtribuibleEst"
        Me.ntxtAtribuibleEst.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAtribuibleEst.TabIndex = 4
        Me.lblAtribEstatal.Location = New System.Drawing.Point(3, 9)
        Me.lblAtribEstatal.Name = "lblAtribEstatal"
        Me.lblAtribEstatal.Size = New System.Drawing.Size(236, 13)
        Me.lblAtribEstatal.TabIndex = 2
        Me.lblAtribEstatal.Text = "Atribuible a la administración del estado"
        Me.Panel37.Controls.Add(Me.NumericTextBox5)
        Me.Panel37.Controls.Add(Me.Label2)
        Me.Panel37.Location = New System.Drawing.Point(13, 56)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(804, 31)
        Me.Panel37.TabIndex = 19
        Me.NumericTextBox5.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox5.Enabled = False
        Me.NumericTextBox5.Location = New System.Drawing.Point(684, 5)
        Me.NumericTextBox5.Name = "NumericTextBox5"
        Me.NumericTextBox5.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox5.TabIndex = 2
        Me.Label2.Location = New System.Drawing.Point(3, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(193, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Suma de resultados (Diferencia)"
        Me.Panel36.Controls.Add(Me.NumericTextBox4)
        Me.Panel36.Controls.Add(Me.Label1)
        Me.Panel36.Location = New System.Drawing.Point(13, 23)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(804, 31)
        Me.Panel36.TabIndex = 18
        Me.NumericTextBox4.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox4.Enabled = False
        Me.NumericTextBox4.Location = New System.Drawing.Point(684, 5)
        Me.NumericTextBox4.Name = "NumericTextBox4"
        Me.NumericTextBox4.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox4.TabIndex = 1
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(253, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Regularización cuotas art. 80.Cinco.5ºLIVA"
        Me.lblRstCuota.Location = New System.Drawing.Point(732, 7)
        Me.lblRstCuota.Name = "lblRstCuota"
        Me.lblRstCuota.Size = New System.Drawing.Size(41, 13)
        Me.lblRstCuota.TabIndex = 16
        Me.lblRstCuota.Text = "Cuota"
        Me.UiResumen.Controls.Add(Me.PnlResumenSinActividad)
        Me.UiResumen.Controls.Add(Me.PnlResumenGuipuzkoa)
        Me.UiResumen.Controls.Add(Me.PnlResumenBizkaia)
        Me.UiResumen.Controls.Add(Me.PnlResumenAEAT)
        Me.UiResumen.Controls.Add(Me.lblRsmCuota)
        Me.UiResumen.Key = "UITbResumen"
        Me.UiResumen.Location = New System.Drawing.Point(1, 21)
        Me.UiResumen.Name = "UiResumen"
        Me.UiResumen.Size = New System.Drawing.Size(858, 780)
        Me.UiResumen.TabStop = True
        Me.UiResumen.Text = "Resumen"
        Me.PnlResumenSinActividad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlResumenSinActividad.Controls.Add(Me.ntxtSinActividad)
        Me.PnlResumenSinActividad.Controls.Add(Me.lblSinActividad)
        Me.PnlResumenSinActividad.Location = New System.Drawing.Point(13, 344)
        Me.PnlResumenSinActividad.Name = "PnlResumenSinActividad"
        Me.PnlResumenSinActividad.Size = New System.Drawing.Size(804, 34)
        Me.PnlResumenSinActividad.TabIndex = 21
        Me.TryDataBinding(Me.ntxtSinActividad, New System.Windows.Forms.Binding("Text", Me, "SinActividad", True))
        Me.ntxtSinActividad.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtSinActividad.Location = New System.Drawing.Point(684, 7)
        Me.ntxtSinActividad.Name = "ntxtSinActividad"
        Me.ntxtSinActividad.Size = New System.Drawing.Size(100, 21)
        Me.ntxtSinActividad.TabIndex = 10
        Me.lblSinActividad.Location = New System.Drawing.Point(3, 11)
        Me.lblSinActividad.Name = "lblSinActividad"
        Me.lblSinActividad.Size = New System.Drawing.Size(81, 13)
        Me.lblSinActividad.TabIndex = 9
        Me.lblSinActividad.Text = "Sin Actividad"
        Me.PnlResumenGuipuzkoa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlResumenGuipuzkoa.Controls.Add(Me.ntxtImpIngGi)
    End Sub
End Class
