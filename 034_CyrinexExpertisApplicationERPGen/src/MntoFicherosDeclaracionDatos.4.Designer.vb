Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFicherosDeclaracionDatos))
        '
        'Panel31
        '
        Me.Panel31.Size = New System.Drawing.Size(804, 196)
        Me.Panel31.TabIndex = 1
        '
        'NtbEntregasIntraBienesServicios
        '
        Me.TryDataBinding(Me.NtbEntregasIntraBienesServicios, New System.Windows.Forms.Binding("Text", Me, "EntregasIntraServicios", True))
        Me.NtbEntregasIntraBienesServicios.DisabledBackColor = System.Drawing.Color.White
        Me.NtbEntregasIntraBienesServicios.Location = New System.Drawing.Point(697, 165)
        Me.NtbEntregasIntraBienesServicios.Name = "NtbEntregasIntraBienesServicios"
        Me.NtbEntregasIntraBienesServicios.Size = New System.Drawing.Size(100, 21)
        Me.NtbEntregasIntraBienesServicios.TabIndex = 6
        Me.NtbEntregasIntraBienesServicios.Tag = "303B"
        Me.NtbEntregasIntraBienesServicios.Visible = False
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(3, 169)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(584, 13)
        Me.Label42.TabIndex = 7
        Me.Label42.Tag = "303B"
        Me.Label42.Text = "Prestaciones intracomunitarias de servicios localizados fuera del territorio de a" & _
            "plicación del impuesto"
        Me.Label42.Visible = False
        '
        'NtbEntregasIntraBienes
        '
        Me.TryDataBinding(Me.NtbEntregasIntraBienes, New System.Windows.Forms.Binding("Text", Me, "EntregasIntraBienes", True))
        Me.NtbEntregasIntraBienes.DisabledBackColor = System.Drawing.Color.White
        Me.NtbEntregasIntraBienes.Location = New System.Drawing.Point(697, 139)
        Me.NtbEntregasIntraBienes.Name = "NtbEntregasIntraBienes"
        Me.NtbEntregasIntraBienes.Size = New System.Drawing.Size(100, 21)
        Me.NtbEntregasIntraBienes.TabIndex = 5
        Me.NtbEntregasIntraBienes.Tag = "303B"
        Me.NtbEntregasIntraBienes.Visible = False
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(3, 143)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(162, 13)
        Me.Label41.TabIndex = 5
        Me.Label41.Tag = "303B"
        Me.Label41.Text = "Entregas Intracomunitarias"
        Me.Label41.Visible = False
        '
        'ntxtOpeInvPas2
        '
        Me.TryDataBinding(Me.ntxtOpeInvPas2, New System.Windows.Forms.Binding("Text", Me, "OperacionesInvPasivo", True))
        Me.ntxtOpeInvPas2.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOpeInvPas2.Location = New System.Drawing.Point(697, 113)
        Me.ntxtOpeInvPas2.Name = "ntxtOpeInvPas2"
        Me.ntxtOpeInvPas2.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOpeInvPas2.TabIndex = 4
        Me.ntxtOpeInvPas2.Tag = "303B,322B"
        Me.ntxtOpeInvPas2.Visible = False
        '
        'ntxtTotalEntregasExentas
        '
        Me.TryDataBinding(Me.ntxtTotalEntregasExentas, New System.Windows.Forms.Binding("Text", Me, "TotalEntregasExentas", True))
        Me.ntxtTotalEntregasExentas.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalEntregasExentas.Location = New System.Drawing.Point(697, 87)
        Me.ntxtTotalEntregasExentas.Name = "ntxtTotalEntregasExentas"
        Me.ntxtTotalEntregasExentas.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalEntregasExentas.TabIndex = 3
        Me.ntxtTotalEntregasExentas.Tag = "303B,322B"
        Me.ntxtTotalEntregasExentas.Visible = False
        '
        'lblOpeInvPas2
        '
        Me.lblOpeInvPas2.Location = New System.Drawing.Point(3, 117)
        Me.lblOpeInvPas2.Name = "lblOpeInvPas2"
        Me.lblOpeInvPas2.Size = New System.Drawing.Size(425, 13)
        Me.lblOpeInvPas2.TabIndex = 4
        Me.lblOpeInvPas2.Tag = "303B,322B"
        Me.lblOpeInvPas2.Text = "Operaciones por inversión del sujeto pasivo no incluidas en la liquidación"
        Me.lblOpeInvPas2.Visible = False
        '
        'ntxtOpeInvPas
        '
        Me.TryDataBinding(Me.ntxtOpeInvPas, New System.Windows.Forms.Binding("Text", Me, "OperacionesInvPasivo", True))
        Me.ntxtOpeInvPas.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtOpeInvPas.Location = New System.Drawing.Point(697, 60)
        Me.ntxtOpeInvPas.Name = "ntxtOpeInvPas"
        Me.ntxtOpeInvPas.Size = New System.Drawing.Size(100, 21)
        Me.ntxtOpeInvPas.TabIndex = 2
        Me.ntxtOpeInvPas.Tag = "303,320G,322,322G"
        Me.ntxtOpeInvPas.Visible = False
        '
        'lblTotalEntregasExt
        '
        Me.lblTotalEntregasExt.Location = New System.Drawing.Point(3, 91)
        Me.lblTotalEntregasExt.Name = "lblTotalEntregasExt"
        Me.lblTotalEntregasExt.Size = New System.Drawing.Size(380, 13)
        Me.lblTotalEntregasExt.TabIndex = 3
        Me.lblTotalEntregasExt.Tag = "303B,322B"
        Me.lblTotalEntregasExt.Text = "Otras operaciones no sujetas o exentas con derecho a deducción"
        Me.lblTotalEntregasExt.Visible = False
        '
        'ntxtExportaciones
        '
        Me.TryDataBinding(Me.ntxtExportaciones, New System.Windows.Forms.Binding("Text", Me, "Exportaciones", True))
        Me.ntxtExportaciones.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtExportaciones.Location = New System.Drawing.Point(697, 33)
        Me.ntxtExportaciones.Name = "ntxtExportaciones"
        Me.ntxtExportaciones.Size = New System.Drawing.Size(100, 21)
        Me.ntxtExportaciones.TabIndex = 1
        Me.ntxtExportaciones.Tag = "303,303B,320G,322,322B,322G"
        Me.ntxtExportaciones.Visible = False
        '
        'lblOpeInvPas
        '
        Me.lblOpeInvPas.Location = New System.Drawing.Point(3, 64)
        Me.lblOpeInvPas.Name = "lblOpeInvPas"
        Me.lblOpeInvPas.Size = New System.Drawing.Size(541, 13)
        Me.lblOpeInvPas.TabIndex = 2
        Me.lblOpeInvPas.Tag = "303,320G,322,322G"
        Me.lblOpeInvPas.Text = "Operaciones no sujetas o con inversión de sujeto pasivo que originan el derecho a " & _
            "deducción"
        Me.lblOpeInvPas.Visible = False
        '
        'ntxtEntregasIntra
        '
        Me.TryDataBinding(Me.ntxtEntregasIntra, New System.Windows.Forms.Binding("Text", Me, "EntregasIntra", True))
        Me.ntxtEntregasIntra.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtEntregasIntra.Location = New System.Drawing.Point(697, 7)
        Me.ntxtEntregasIntra.Name = "ntxtEntregasIntra"
        Me.ntxtEntregasIntra.Size = New System.Drawing.Size(100, 21)
        Me.ntxtEntregasIntra.TabIndex = 0
        Me.ntxtEntregasIntra.Tag = "303,320G,322,322B,322G"
        Me.ntxtEntregasIntra.Visible = False
        '
        'lblEntregasIntra
        '
        Me.lblEntregasIntra.Location = New System.Drawing.Point(3, 11)
        Me.lblEntregasIntra.Name = "lblEntregasIntra"
        Me.lblEntregasIntra.Size = New System.Drawing.Size(284, 13)
        Me.lblEntregasIntra.TabIndex = 0
        Me.lblEntregasIntra.Tag = "303,320G,322,322B,322G"
        Me.lblEntregasIntra.Text = "Entregas intracomunitarias de bienes y servicios"
        Me.lblEntregasIntra.Visible = False
        '
        'lblExportaciones
        '
        Me.lblExportaciones.Location = New System.Drawing.Point(3, 36)
        Me.lblExportaciones.Name = "lblExportaciones"
        Me.lblExportaciones.Size = New System.Drawing.Size(235, 13)
        Me.lblExportaciones.TabIndex = 1
        Me.lblExportaciones.Tag = "303,303B,320G,322,322B,322G"
        Me.lblExportaciones.Text = "Exportaciones y operaciones asimiladas"
        Me.lblExportaciones.Visible = False
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.ntxtDedCritCajaCuota)
        Me.Frame1.Controls.Add(Me.ntxtDevCritCajaCuota)
        Me.Frame1.Controls.Add(Me.ntxtDedCriterioCajaBI)
        Me.Frame1.Controls.Add(Me.lblDedCriterioCaja)
        Me.Frame1.Controls.Add(Me.ntxtDevCriterioCajaBI)
        Me.Frame1.Controls.Add(Me.lblDevCriterioCaja)
        Me.Frame1.Controls.Add(Me.lblIICuota)
        Me.Frame1.Controls.Add(Me.lblIBase)
        Me.Frame1.Location = New System.Drawing.Point(3, 239)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(804, 162)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Exclusivamente para aquellos sujetos pasivos acogidos al régimen especial del cri" & _
            "terio de caja y para aquellos que sean destinatarios de operaciones afectadas po" & _
            "r el mismo"
        '
        'ntxtDedCritCajaCuota
        '
        Me.TryDataBinding(Me.ntxtDedCritCajaCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_CriterioCaja_Cuota", True))
        Me.ntxtDedCritCajaCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDedCritCajaCuota.Location = New System.Drawing.Point(697, 109)
        Me.ntxtDedCritCajaCuota.Name = "ntxtDedCritCajaCuota"
        Me.ntxtDedCritCajaCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtDedCritCajaCuota.TabIndex = 3
        Me.ntxtDedCritCajaCuota.Tag = "303,303A,303B,320G,322,322B,322G"
        Me.ntxtDedCritCajaCuota.Visible = False
        '
        'ntxtDevCritCajaCuota
        '
        Me.TryDataBinding(Me.ntxtDevCritCajaCuota, New System.Windows.Forms.Binding("Text", Me, "Devengado_CriterioCaja_Cuota", True))
        Me.ntxtDevCritCajaCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDevCritCajaCuota.Location = New System.Drawing.Point(697, 60)
        Me.ntxtDevCritCajaCuota.Name = "ntxtDevCritCajaCuota"
        Me.ntxtDevCritCajaCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtDevCritCajaCuota.TabIndex = 1
        Me.ntxtDevCritCajaCuota.Tag = "303,303A,303B,320G,322G"
        Me.ntxtDevCritCajaCuota.Visible = False
        '
        'ntxtDedCriterioCajaBI
        '
        Me.TryDataBinding(Me.ntxtDedCriterioCajaBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_CriterioCaja_BI", True))
        Me.ntxtDedCriterioCajaBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDedCriterioCajaBI.Location = New System.Drawing.Point(546, 109)
        Me.ntxtDedCriterioCajaBI.Name = "ntxtDedCriterioCajaBI"
        Me.ntxtDedCriterioCajaBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtDedCriterioCajaBI.TabIndex = 2
        Me.ntxtDedCriterioCajaBI.Tag = "303,303A,303B,320G,322,322B,322G"
        Me.ntxtDedCriterioCajaBI.Visible = False
        '
        'lblDedCriterioCaja
        '
        Me.lblDedCriterioCaja.AutoSize = False
        Me.lblDedCriterioCaja.Location = New System.Drawing.Point(3, 105)
        Me.lblDedCriterioCaja.Name = "lblDedCriterioCaja"
        Me.lblDedCriterioCaja.Size = New System.Drawing.Size(499, 29)
        Me.lblDedCriterioCaja.TabIndex = 9
        Me.lblDedCriterioCaja.Tag = "303,303A,303B,320G,322,322B,322G"
        Me.lblDedCriterioCaja.Text = "Importes de las adquisiciones de bienes y servicios a las que sea de aplicación " & _
            "o afecte el régimen especial del criterio de caja"
        Me.lblDedCriterioCaja.Visible = False
        '
        'ntxtDevCriterioCajaBI
        '
        Me.TryDataBinding(Me.ntxtDevCriterioCajaBI, New System.Windows.Forms.Binding("Text", Me, "Devengado_CriterioCaja_BI", True))
        Me.ntxtDevCriterioCajaBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDevCriterioCajaBI.Location = New System.Drawing.Point(546, 60)
        Me.ntxtDevCriterioCajaBI.Name = "ntxtDevCriterioCajaBI"
        Me.ntxtDevCriterioCajaBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtDevCriterioCajaBI.TabIndex = 0
        Me.ntxtDevCriterioCajaBI.Tag = "303,303A,303B,320G,322G"
        Me.ntxtDevCriterioCajaBI.Visible = False
        '
        'lblDevCriterioCaja
        '
        Me.lblDevCriterioCaja.AutoSize = False
        Me.lblDevCriterioCaja.Location = New System.Drawing.Point(3, 50)
        Me.lblDevCriterioCaja.Name = "lblDevCriterioCaja"
        Me.lblDevCriterioCaja.Size = New System.Drawing.Size(499, 41)
        Me.lblDevCriterioCaja.TabIndex = 0
        Me.lblDevCriterioCaja.Tag = "303,303A,303B,320G,322G"
        Me.lblDevCriterioCaja.Text = resources.GetString("lblDevCriterioCaja.Text")
        Me.lblDevCriterioCaja.Visible = False
        '
        'lblIICuota
        '
        Me.lblIICuota.Location = New System.Drawing.Point(729, 33)
        Me.lblIICuota.Name = "lblIICuota"
        Me.lblIICuota.Size = New System.Drawing.Size(41, 13)
        Me.lblIICuota.TabIndex = 1
        Me.lblIICuota.Tag = "303,303A,303B,320G,322,322B,322G"
        Me.lblIICuota.Text = "Cuota"
        Me.lblIICuota.Visible = False
        '
        'lblIBase
        '
        Me.lblIBase.Location = New System.Drawing.Point(577, 33)
        Me.lblIBase.Name = "lblIBase"
        Me.lblIBase.Size = New System.Drawing.Size(35, 13)
        Me.lblIBase.TabIndex = 0
        Me.lblIBase.Tag = "303,303A,303B,320G,322,322B,322G"
        Me.lblIBase.Text = "Base"
        Me.lblIBase.Visible = False
        '
        'UiResultado
        '
        Me.UiResultado.Controls.Add(Me.FlowPanelResultado)
        Me.UiResultado.Key = "UITbResultado"
        Me.UiResultado.Location = New System.Drawing.Point(1, 21)
        Me.UiResultado.Name = "UiResultado"
        Me.UiResultado.Size = New System.Drawing.Size(823, 840)
        Me.UiResultado.TabStop = True
        Me.UiResultado.Tag = "303,303B,303A,320G,322,322B,322G"
        Me.UiResultado.Text = "Resultado"
        '
        'FlowPanelResultado
        '
        Me.FlowPanelResultado.Controls.Add(Me.Panel6)
        Me.FlowPanelResultado.Controls.Add(Me.Panel36)
        Me.FlowPanelResultado.Controls.Add(Me.Panel37)
        Me.FlowPanelResultado.Controls.Add(Me.PnlAttribAEAT)
        Me.FlowPanelResultado.Controls.Add(Me.PnlAttribBizkaia)
        Me.FlowPanelResultado.Controls.Add(Me.PnlAttribGuipuzkoa)
        Me.FlowPanelResultado.Controls.Add(Me.Panel3)
        Me.FlowPanelResultado.Controls.Add(Me.Panel41)
        Me.FlowPanelResultado.Controls.Add(Me.PnlCuotasCompAEAT)
        Me.FlowPanelResultado.Controls.Add(Me.PnlCuotasCompBizkaia)
        Me.FlowPanelResultado.Controls.Add(Me.PnlCuotasCompGuipuzkoa)
        Me.FlowPanelResultado.Controls.Add(Me.Panel14)
        Me.FlowPanelResultado.Controls.Add(Me.Panel45)
        Me.FlowPanelResultado.Controls.Add(Me.PnlResulAEAT)
        Me.FlowPanelResultado.Controls.Add(Me.PnlResulBizkaia)
        Me.FlowPanelResultado.Controls.Add(Me.PnlResulGuipuzkoa)
        Me.FlowPanelResultado.Controls.Add(Me.Panel15)
        Me.FlowPanelResultado.Controls.Add(Me.Panel49)
        Me.FlowPanelResultado.Controls.Add(Me.Panel50)
        Me.FlowPanelResultado.Controls.Add(Me.Panel51)
        Me.FlowPanelResultado.Controls.Add(Me.Panel19)
        Me.FlowPanelResultado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowPanelResultado.Location = New System.Drawing.Point(0, 0)
        Me.FlowPanelResultado.Name = "FlowPanelResultado"
        Me.FlowPanelResultado.Size = New System.Drawing.Size(823, 840)
        Me.FlowPanelResultado.TabIndex = 22
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lblRstCuota)
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(804, 23)
        Me.Panel6.TabIndex = 21
        '
        'lblRstCuota
        '
        Me.lblRstCuota.Location = New System.Drawing.Point(739, 6)
        Me.lblRstCuota.Name = "lblRstCuota"
        Me.lblRstCuota.Size = New System.Drawing.Size(41, 13)
        Me.lblRstCuota.TabIndex = 16
        Me.lblRstCuota.Text = "Cuota"
        '
        'Panel36
        '
        Me.Panel36.Controls.Add(Me.Label1)
        Me.Panel36.Location = New System.Drawing.Point(3, 32)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(804, 31)
        Me.Panel36.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(253, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Regularización cuotas art. 80.Cinco.5ºLIVA"
        '
        'Panel37
        '
        Me.Panel37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel37.Controls.Add(Me.NumericTextBox27)
        Me.Panel37.Controls.Add(Me.Label2)
        Me.Panel37.Location = New System.Drawing.Point(3, 69)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(804, 31)
        Me.Panel37.TabIndex = 1
        Me.Panel37.Tag = "303,303B,320G,303A,322,322B,322G"
        '
        'NumericTextBox27
        '
        Me.TryDataBinding(Me.NumericTextBox27, New System.Windows.Forms.Binding("Text", Me, "Diferencia", True))
        Me.NumericTextBox27.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox27.Enabled = False
        Me.NumericTextBox27.Location = New System.Drawing.Point(684, 5)
        Me.NumericTextBox27.Name = "NumericTextBox27"
        Me.NumericTextBox27.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox27.TabIndex = 2
        Me.NumericTextBox27.Tag = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(193, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Suma de resultados (Diferencia)"
        '
        'PnlAttribAEAT
        '
        Me.PnlAttribAEAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAttribAEAT.Controls.Add(Me.txtPorcentajeEst)
        Me.PnlAttribAEAT.Controls.Add(Me.Label17)
        Me.PnlAttribAEAT.Controls.Add(Me.ntxtAtribuibleEst)
        Me.PnlAttribAEAT.Controls.Add(Me.lblAtribEstatal)
        Me.PnlAttribAEAT.Location = New System.Drawing.Point(3, 106)
        Me.PnlAttribAEAT.Name = "PnlAttribAEAT"
        Me.PnlAttribAEAT.Size = New System.Drawing.Size(804, 31)
        Me.PnlAttribAEAT.TabIndex = 2
        '
        'txtPorcentajeEst
        '
        Me.TryDataBinding(Me.txtPorcentajeEst, New System.Windows.Forms.Binding("Text", Me, "PorcentajeEstatal", True))
        Me.txtPorcentajeEst.DisabledBackColor = System.Drawing.Color.White
        Me.txtPorcentajeEst.Enabled = False
        Me.txtPorcentajeEst.Location = New System.Drawing.Point(562, 5)
        Me.txtPorcentajeEst.Name = "txtPorcentajeEst"
        Me.txtPorcentajeEst.Size = New System.Drawing.Size(100, 21)
        Me.txtPorcentajeEst.TabIndex = 2
        Me.txtPorcentajeEst.Tag = "303,303A,322"
        Me.txtPorcentajeEst.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPorcentajeEst.Visible = False
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(664, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(19, 13)
        Me.Label17.TabIndex = 3
        Me.Label17.Tag = "303,303A,322"
        Me.Label17.Text = "%"
        Me.Label17.Visible = False
        '
        'ntxtAtribuibleEst
        '
        Me.TryDataBinding(Me.ntxtAtribuibleEst, New System.Windows.Forms.Binding("Text", Me, "AtribuibleEstatal", True))
        Me.ntxtAtribuibleEst.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAtribuibleEst.Enabled = False
        Me.ntxtAtribuibleEst.Location = New System.Drawing.Point(684, 5)
        Me.ntxtAtribuibleEst.Name = "ntxtAtribuibleEst"
        Me.ntxtAtribuibleEst.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAtribuibleEst.TabIndex = 0
        Me.ntxtAtribuibleEst.Tag = "303,322,303A"
        Me.ntxtAtribuibleEst.Visible = False
        '
        'lblAtribEstatal
        '
        Me.lblAtribEstatal.Location = New System.Drawing.Point(3, 9)
        Me.lblAtribEstatal.Name = "lblAtribEstatal"
        Me.lblAtribEstatal.Size = New System.Drawing.Size(236, 13)
        Me.lblAtribEstatal.TabIndex = 1
        Me.lblAtribEstatal.Tag = "303,303A,322"
        Me.lblAtribEstatal.Text = "Atribuible a la administración del estado"
        Me.lblAtribEstatal.Visible = False
        '
        'PnlAttribBizkaia
        '
        Me.PnlAttribBizkaia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAttribBizkaia.Controls.Add(Me.txtPorcentajeBiz)
        Me.PnlAttribBizkaia.Controls.Add(Me.Label18)
        Me.PnlAttribBizkaia.Controls.Add(Me.ntxtAtribuibleBiz)
        Me.PnlAttribBizkaia.Controls.Add(Me.lblAtribBizkaia)
        Me.PnlAttribBizkaia.Location = New System.Drawing.Point(3, 143)
        Me.PnlAttribBizkaia.Name = "PnlAttribBizkaia"
        Me.PnlAttribBizkaia.Size = New System.Drawing.Size(804, 31)
        Me.PnlAttribBizkaia.TabIndex = 3
        '
        'txtPorcentajeBiz
        '
        Me.TryDataBinding(Me.txtPorcentajeBiz, New System.Windows.Forms.Binding("Text", Me, "PorcentajeBizkaia", True))
        Me.txtPorcentajeBiz.DisabledBackColor = System.Drawing.Color.White
        Me.txtPorcentajeBiz.Enabled = False
        Me.txtPorcentajeBiz.Location = New System.Drawing.Point(562, 5)
        Me.txtPorcentajeBiz.Name = "txtPorcentajeBiz"
        Me.txtPorcentajeBiz.Size = New System.Drawing.Size(100, 21)
        Me.txtPorcentajeBiz.TabIndex = 0
        Me.txtPorcentajeBiz.Tag = "303B,303A,322B"
        Me.txtPorcentajeBiz.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPorcentajeBiz.Visible = False
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(664, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(19, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Tag = "303B,303A,322B"
        Me.Label18.Text = "%"
        Me.Label18.Visible = False
        '
        'ntxtAtribuibleBiz
        '
        Me.TryDataBinding(Me.ntxtAtribuibleBiz, New System.Windows.Forms.Binding("Text", Me, "AtribuibleBizkaia", True))
        Me.ntxtAtribuibleBiz.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAtribuibleBiz.Enabled = False
        Me.ntxtAtribuibleBiz.Location = New System.Drawing.Point(684, 5)
        Me.ntxtAtribuibleBiz.Name = "ntxtAtribuibleBiz"
        Me.ntxtAtribuibleBiz.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAtribuibleBiz.TabIndex = 2
        Me.ntxtAtribuibleBiz.Tag = "303B,322B,303A"
        Me.ntxtAtribuibleBiz.Visible = False
        '
        'lblAtribBizkaia
        '
        Me.lblAtribBizkaia.Location = New System.Drawing.Point(3, 9)
        Me.lblAtribBizkaia.Name = "lblAtribBizkaia"
        Me.lblAtribBizkaia.Size = New System.Drawing.Size(117, 13)
        Me.lblAtribBizkaia.TabIndex = 3
        Me.lblAtribBizkaia.Tag = "303B,303A,322B"
        Me.lblAtribBizkaia.Text = "Atribuible a Bizkaia"
        Me.lblAtribBizkaia.Visible = False
        '
        'PnlAttribGuipuzkoa
        '
        Me.PnlAttribGuipuzkoa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAttribGuipuzkoa.Controls.Add(Me.txtPorcentajeGi)
        Me.PnlAttribGuipuzkoa.Controls.Add(Me.Label19)
        Me.PnlAttribGuipuzkoa.Controls.Add(Me.ntxtAtribuibleGi)
        Me.PnlAttribGuipuzkoa.Controls.Add(Me.lblAtribGuipuzkoa)
        Me.PnlAttribGuipuzkoa.Location = New System.Drawing.Point(3, 180)
        Me.PnlAttribGuipuzkoa.Name = "PnlAttribGuipuzkoa"
        Me.PnlAttribGuipuzkoa.Size = New System.Drawing.Size(804, 31)
        Me.PnlAttribGuipuzkoa.TabIndex = 4
        '
        'txtPorcentajeGi
        '
        Me.TryDataBinding(Me.txtPorcentajeGi, New System.Windows.Forms.Binding("Text", Me, "PorcentajeGipuzkoa", True))
        Me.txtPorcentajeGi.DisabledBackColor = System.Drawing.Color.White
        Me.txtPorcentajeGi.Enabled = False
        Me.txtPorcentajeGi.Location = New System.Drawing.Point(562, 5)
        Me.txtPorcentajeGi.Name = "txtPorcentajeGi"
        Me.txtPorcentajeGi.Size = New System.Drawing.Size(100, 21)
        Me.txtPorcentajeGi.TabIndex = 0
        Me.txtPorcentajeGi.Tag = "320G,303A,322G"
        Me.txtPorcentajeGi.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPorcentajeGi.Visible = False
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(664, 9)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(19, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Tag = "320G,303A,322G"
        Me.Label19.Text = "%"
        Me.Label19.Visible = False
        '
        'ntxtAtribuibleGi
        '
        Me.TryDataBinding(Me.ntxtAtribuibleGi, New System.Windows.Forms.Binding("Text", Me, "AtribuibleGipuzkoa", True))
        Me.ntxtAtribuibleGi.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAtribuibleGi.Enabled = False
        Me.ntxtAtribuibleGi.Location = New System.Drawing.Point(684, 5)
        Me.ntxtAtribuibleGi.Name = "ntxtAtribuibleGi"
        Me.ntxtAtribuibleGi.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAtribuibleGi.TabIndex = 1
        Me.ntxtAtribuibleGi.Tag = "320G,322G,303A"
        Me.ntxtAtribuibleGi.Visible = False
        '
        'lblAtribGuipuzkoa
        '
        Me.lblAtribGuipuzkoa.Location = New System.Drawing.Point(3, 9)
        Me.lblAtribGuipuzkoa.Name = "lblAtribGuipuzkoa"
        Me.lblAtribGuipuzkoa.Size = New System.Drawing.Size(136, 13)
        Me.lblAtribGuipuzkoa.TabIndex = 4
        Me.lblAtribGuipuzkoa.Tag = "320G,303A,322G"
        Me.lblAtribGuipuzkoa.Text = "Atribuible a Guipuzkoa"
        Me.lblAtribGuipuzkoa.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.Label31)
        Me.Panel3.Controls.Add(Me.NTxtAtribuibleAlava)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Location = New System.Drawing.Point(3, 217)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(804, 31)
        Me.Panel3.TabIndex = 5
        Me.Panel3.Tag = "303A"
        Me.Panel3.Visible = False
        '
        'TextBox1
        '
        Me.TryDataBinding(Me.TextBox1, New System.Windows.Forms.Binding("Text", Me, "PorcentajeAlava", True))
        Me.TextBox1.DisabledBackColor = System.Drawing.Color.White
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(562, 5)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 21)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Tag = "320G,303A,322G"
        Me.TextBox1.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.TextBox1.Visible = False
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(664, 9)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(19, 13)
        Me.Label31.TabIndex = 1
        Me.Label31.Tag = "320G,303A,322G"
        Me.Label31.Text = "%"
        '
        'NTxtAtribuibleAlava
        '
        Me.TryDataBinding(Me.NTxtAtribuibleAlava, New System.Windows.Forms.Binding("Text", Me, "AtribuibleAlava", True))
        Me.NTxtAtribuibleAlava.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtAtribuibleAlava.Enabled = False
        Me.NTxtAtribuibleAlava.Location = New System.Drawing.Point(684, 5)
        Me.NTxtAtribuibleAlava.Name = "NTxtAtribuibleAlava"
        Me.NTxtAtribuibleAlava.Size = New System.Drawing.Size(100, 21)
        Me.NTxtAtribuibleAlava.TabIndex = 1
        Me.NTxtAtribuibleAlava.Tag = "320G,303A,322G"
        Me.NTxtAtribuibleAlava.Visible = False
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(3, 9)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(108, 13)
        Me.Label32.TabIndex = 4
        Me.Label32.Tag = "320G,303A,322G"
        Me.Label32.Text = "Atribuible a Alava"
        '
        'Panel41
        '
        Me.Panel41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel41.Controls.Add(Me.ntxtIVAImpDif)
        Me.Panel41.Controls.Add(Me.lblIVAImpDif)
        Me.Panel41.Location = New System.Drawing.Point(3, 254)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(804, 31)
        Me.Panel41.TabIndex = 6
        Me.Panel41.Tag = "303,322"
        Me.Panel41.Visible = False
        '
        'ntxtIVAImpDif
        '
        Me.TryDataBinding(Me.ntxtIVAImpDif, New System.Windows.Forms.Binding("Text", Me, "IVAImportacionDiferido", True))
        Me.ntxtIVAImpDif.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIVAImpDif.Location = New System.Drawing.Point(684, 5)
        Me.ntxtIVAImpDif.Name = "ntxtIVAImpDif"
        Me.ntxtIVAImpDif.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIVAImpDif.TabIndex = 0
        Me.ntxtIVAImpDif.Tag = ""
        '
        'lblIVAImpDif
        '
        Me.lblIVAImpDif.Location = New System.Drawing.Point(3, 9)
        Me.lblIVAImpDif.Name = "lblIVAImpDif"
        Me.lblIVAImpDif.Size = New System.Drawing.Size(386, 13)
        Me.lblIVAImpDif.TabIndex = 5
        Me.lblIVAImpDif.Text = "IVA a la importación liquidado por la aduana pendiente de ingreso"
        '
        'PnlCuotasCompAEAT
        '
        Me.PnlCuotasCompAEAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlCuotasCompAEAT.Controls.Add(Me.ntxtCuotCompPerAntEst)
        Me.PnlCuotasCompAEAT.Controls.Add(Me.lblAEAT)
        Me.PnlCuotasCompAEAT.Location = New System.Drawing.Point(3, 291)
        Me.PnlCuotasCompAEAT.Name = "PnlCuotasCompAEAT"
        Me.PnlCuotasCompAEAT.Size = New System.Drawing.Size(804, 31)
        Me.PnlCuotasCompAEAT.TabIndex = 7
        Me.PnlCuotasCompAEAT.Tag = "303,322"
        Me.PnlCuotasCompAEAT.Visible = False
        '
        'ntxtCuotCompPerAntEst
        '
        Me.TryDataBinding(Me.ntxtCuotCompPerAntEst, New System.Windows.Forms.Binding("Text", Me, "CuotasCompPeriodoAntEstatal", True))
        Me.ntxtCuotCompPerAntEst.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCuotCompPerAntEst.Location = New System.Drawing.Point(684, 5)
        Me.ntxtCuotCompPerAntEst.Name = "ntxtCuotCompPerAntEst"
        Me.ntxtCuotCompPerAntEst.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCuotCompPerAntEst.TabIndex = 0
        Me.ntxtCuotCompPerAntEst.Tag = ""
        '
        'lblAEAT
        '
        Me.lblAEAT.Location = New System.Drawing.Point(3, 9)
        Me.lblAEAT.Name = "lblAEAT"
        Me.lblAEAT.Size = New System.Drawing.Size(301, 13)
        Me.lblAEAT.TabIndex = 6
        Me.lblAEAT.Text = "Cuotas a compensar de periodos anteriores (AEAT)"
        '
        'PnlCuotasCompBizkaia
        '
        Me.PnlCuotasCompBizkaia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlCuotasCompBizkaia.Controls.Add(Me.ntxtCuotCompPerAntBiz)
        Me.PnlCuotasCompBizkaia.Controls.Add(Me.lblCuotBiz)
        Me.PnlCuotasCompBizkaia.Location = New System.Drawing.Point(3, 328)
        Me.PnlCuotasCompBizkaia.Name = "PnlCuotasCompBizkaia"
        Me.PnlCuotasCompBizkaia.Size = New System.Drawing.Size(804, 31)
        Me.PnlCuotasCompBizkaia.TabIndex = 8
        Me.PnlCuotasCompBizkaia.Tag = "303B,322B"
        Me.PnlCuotasCompBizkaia.Visible = False
        '
        'ntxtCuotCompPerAntBiz
        '
        Me.TryDataBinding(Me.ntxtCuotCompPerAntBiz, New System.Windows.Forms.Binding("Text", Me, "CuotasCompPeriodoAntBizkaia", True))
        Me.ntxtCuotCompPerAntBiz.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCuotCompPerAntBiz.Location = New System.Drawing.Point(684, 5)
        Me.ntxtCuotCompPerAntBiz.Name = "ntxtCuotCompPerAntBiz"
        Me.ntxtCuotCompPerAntBiz.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCuotCompPerAntBiz.TabIndex = 0
        Me.ntxtCuotCompPerAntBiz.Tag = ""
        '
        'lblCuotBiz
        '
        Me.lblCuotBiz.Location = New System.Drawing.Point(3, 9)
        Me.lblCuotBiz.Name = "lblCuotBiz"
        Me.lblCuotBiz.Size = New System.Drawing.Size(313, 13)
        Me.lblCuotBiz.TabIndex = 7
        Me.lblCuotBiz.Text = "Cuotas a compensar de periodos anteriores (Bizkaia)"
        '
        'PnlCuotasCompGuipuzkoa
        '
        Me.PnlCuotasCompGuipuzkoa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlCuotasCompGuipuzkoa.Controls.Add(Me.ntxtCuoCompPerAntGi)
        Me.PnlCuotasCompGuipuzkoa.Controls.Add(Me.lblCuotGuip)
        Me.PnlCuotasCompGuipuzkoa.Location = New System.Drawing.Point(3, 365)
        Me.PnlCuotasCompGuipuzkoa.Name = "PnlCuotasCompGuipuzkoa"
        Me.PnlCuotasCompGuipuzkoa.Size = New System.Drawing.Size(804, 31)
        Me.PnlCuotasCompGuipuzkoa.TabIndex = 9
        Me.PnlCuotasCompGuipuzkoa.Tag = "320G,322G"
        Me.PnlCuotasCompGuipuzkoa.Visible = False
        '
        'ntxtCuoCompPerAntGi
        '
        Me.TryDataBinding(Me.ntxtCuoCompPerAntGi, New System.Windows.Forms.Binding("Text", Me, "CuotasCompPeriodoAntGipuzkoa", True))
        Me.ntxtCuoCompPerAntGi.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCuoCompPerAntGi.Location = New System.Drawing.Point(684, 5)
        Me.ntxtCuoCompPerAntGi.Name = "ntxtCuoCompPerAntGi"
        Me.ntxtCuoCompPerAntGi.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCuoCompPerAntGi.TabIndex = 0
        Me.ntxtCuoCompPerAntGi.Tag = ""
        '
        'lblCuotGuip
        '
        Me.lblCuotGuip.Location = New System.Drawing.Point(3, 9)
        Me.lblCuotGuip.Name = "lblCuotGuip"
        Me.lblCuotGuip.Size = New System.Drawing.Size(332, 13)
        Me.lblCuotGuip.TabIndex = 8
        Me.lblCuotGuip.Text = "Cuotas a compensar de periodos anteriores (Guipuzkoa)"
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.ntxtCuoCompPerAntAlava)
        Me.Panel14.Controls.Add(Me.Label33)
        Me.Panel14.Location = New System.Drawing.Point(3, 402)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(804, 31)
        Me.Panel14.TabIndex = 10
        Me.Panel14.Tag = "303A"
        Me.Panel14.Visible = False
    End Sub

End Class
