Partial Public Class MntoFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTE: Las siguientes líneas son necesarias para el Diseñador de Windows Forms
    'Se debe modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.PnlDevRegGenNoIntra.Controls.Add(Me.ntxtRGTipoNOR)
        Me.PnlDevRegGenNoIntra.Controls.Add(Me.ntxtRGBISRED)
        Me.PnlDevRegGenNoIntra.Controls.Add(Me.ntxtRGBIRED)
        Me.PnlDevRegGenNoIntra.Controls.Add(Me.ntxtRGBINOR)
        Me.PnlDevRegGenNoIntra.Controls.Add(Me.lblRegGen)
        Me.PnlDevRegGenNoIntra.Location = New System.Drawing.Point(3, 123)
        Me.PnlDevRegGenNoIntra.Name = "PnlDevRegGenNoIntra"
        Me.PnlDevRegGenNoIntra.Size = New System.Drawing.Size(804, 87)
        Me.PnlDevRegGenNoIntra.TabIndex = 1
        Me.PnlDevRegGenNoIntra.Tag = "303,303A,303B,320G,322,322B,322G"
        Me.PnlDevRegGenNoIntra.Visible = False
        '
        'ntxtRGCuotaSRED
        '
        Me.TryDataBinding(Me.ntxtRGCuotaSRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_RGCuotaSRED", True))
        Me.ntxtRGCuotaSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRGCuotaSRED.Location = New System.Drawing.Point(691, 58)
        Me.ntxtRGCuotaSRED.Name = "ntxtRGCuotaSRED"
        Me.ntxtRGCuotaSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRGCuotaSRED.TabIndex = 8
        Me.ntxtRGCuotaSRED.Tag = "CuotaDevengada"
        '
        'ntxtRGCuotaRED
        '
        Me.TryDataBinding(Me.ntxtRGCuotaRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_RGCuotaRED", True))
        Me.ntxtRGCuotaRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRGCuotaRED.Location = New System.Drawing.Point(691, 33)
        Me.ntxtRGCuotaRED.Name = "ntxtRGCuotaRED"
        Me.ntxtRGCuotaRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRGCuotaRED.TabIndex = 5
        Me.ntxtRGCuotaRED.Tag = "CuotaDevengada"
        '
        'ntxtRGCuotaNOR
        '
        Me.TryDataBinding(Me.ntxtRGCuotaNOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_RGCuotaNOR", True))
        Me.ntxtRGCuotaNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRGCuotaNOR.Location = New System.Drawing.Point(691, 8)
        Me.ntxtRGCuotaNOR.Name = "ntxtRGCuotaNOR"
        Me.ntxtRGCuotaNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRGCuotaNOR.TabIndex = 2
        Me.ntxtRGCuotaNOR.Tag = "CuotaDevengada"
        '
        'ntxtRGTipoSRED
        '
        Me.TryDataBinding(Me.ntxtRGTipoSRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_RGTipoSRED", True))
        Me.ntxtRGTipoSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRGTipoSRED.Enabled = False
        Me.ntxtRGTipoSRED.Location = New System.Drawing.Point(569, 58)
        Me.ntxtRGTipoSRED.Name = "ntxtRGTipoSRED"
        Me.ntxtRGTipoSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRGTipoSRED.TabIndex = 7
        '
        'ntxtRGTipoRED
        '
        Me.TryDataBinding(Me.ntxtRGTipoRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_RGTipoRED", True))
        Me.ntxtRGTipoRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRGTipoRED.Enabled = False
        Me.ntxtRGTipoRED.Location = New System.Drawing.Point(569, 33)
        Me.ntxtRGTipoRED.Name = "ntxtRGTipoRED"
        Me.ntxtRGTipoRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRGTipoRED.TabIndex = 4
        '
        'ntxtRGTipoNOR
        '
        Me.TryDataBinding(Me.ntxtRGTipoNOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_RGTipoNOR", True))
        Me.ntxtRGTipoNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRGTipoNOR.Enabled = False
        Me.ntxtRGTipoNOR.Location = New System.Drawing.Point(569, 8)
        Me.ntxtRGTipoNOR.Name = "ntxtRGTipoNOR"
        Me.ntxtRGTipoNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRGTipoNOR.TabIndex = 1
        '
        'ntxtRGBISRED
        '
        Me.TryDataBinding(Me.ntxtRGBISRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_RGBISRED", True))
        Me.ntxtRGBISRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRGBISRED.Location = New System.Drawing.Point(447, 58)
        Me.ntxtRGBISRED.Name = "ntxtRGBISRED"
        Me.ntxtRGBISRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRGBISRED.TabIndex = 6
        '
        'ntxtRGBIRED
        '
        Me.TryDataBinding(Me.ntxtRGBIRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_RGBIRED", True))
        Me.ntxtRGBIRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRGBIRED.Location = New System.Drawing.Point(447, 33)
        Me.ntxtRGBIRED.Name = "ntxtRGBIRED"
        Me.ntxtRGBIRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRGBIRED.TabIndex = 3
        '
        'ntxtRGBINOR
        '
        Me.TryDataBinding(Me.ntxtRGBINOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_RGBINOR", True))
        Me.ntxtRGBINOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRGBINOR.Location = New System.Drawing.Point(447, 8)
        Me.ntxtRGBINOR.Name = "ntxtRGBINOR"
        Me.ntxtRGBINOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRGBINOR.TabIndex = 0
        '
        'lblRegGen
        '
        Me.lblRegGen.Location = New System.Drawing.Point(3, 37)
        Me.lblRegGen.Name = "lblRegGen"
        Me.lblRegGen.Size = New System.Drawing.Size(197, 13)
        Me.lblRegGen.TabIndex = 8
        Me.lblRegGen.Text = "Régimen General (no intragrupo)"
        '
        'PnlDevAdqIntraAV
        '
        Me.PnlDevAdqIntraAV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlDevAdqIntraAV.Controls.Add(Me.NTxtAITipoSRED)
        Me.PnlDevAdqIntraAV.Controls.Add(Me.NTxtAITipoRED)
        Me.PnlDevAdqIntraAV.Controls.Add(Me.NTxtAITipoNOR)
        Me.PnlDevAdqIntraAV.Controls.Add(Me.NTxtAICuotaSRED)
        Me.PnlDevAdqIntraAV.Controls.Add(Me.NTxtAICuotaRED)
        Me.PnlDevAdqIntraAV.Controls.Add(Me.NTxtAICuotaNOR)
        Me.PnlDevAdqIntraAV.Controls.Add(Me.NTxtAIBISRED)
        Me.PnlDevAdqIntraAV.Controls.Add(Me.NTxtAIBIRED)
        Me.PnlDevAdqIntraAV.Controls.Add(Me.NTxtAIBINOR)
        Me.PnlDevAdqIntraAV.Controls.Add(Me.lblAdqIntr)
        Me.PnlDevAdqIntraAV.Location = New System.Drawing.Point(3, 216)
        Me.PnlDevAdqIntraAV.Name = "PnlDevAdqIntraAV"
        Me.PnlDevAdqIntraAV.Size = New System.Drawing.Size(804, 87)
        Me.PnlDevAdqIntraAV.TabIndex = 2
        Me.PnlDevAdqIntraAV.Tag = "303A"
        Me.PnlDevAdqIntraAV.Visible = False
        '
        'NTxtAITipoSRED
        '
        Me.TryDataBinding(Me.NTxtAITipoSRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_AITipoSRED", True))
        Me.NTxtAITipoSRED.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtAITipoSRED.Enabled = False
        Me.NTxtAITipoSRED.Location = New System.Drawing.Point(569, 58)
        Me.NTxtAITipoSRED.Name = "NTxtAITipoSRED"
        Me.NTxtAITipoSRED.Size = New System.Drawing.Size(100, 21)
        Me.NTxtAITipoSRED.TabIndex = 7
        '
        'NTxtAITipoRED
        '
        Me.TryDataBinding(Me.NTxtAITipoRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_AITipoRED", True))
        Me.NTxtAITipoRED.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtAITipoRED.Enabled = False
        Me.NTxtAITipoRED.Location = New System.Drawing.Point(569, 31)
        Me.NTxtAITipoRED.Name = "NTxtAITipoRED"
        Me.NTxtAITipoRED.Size = New System.Drawing.Size(100, 21)
        Me.NTxtAITipoRED.TabIndex = 4
        '
        'NTxtAITipoNOR
        '
        Me.TryDataBinding(Me.NTxtAITipoNOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_AITipoNOR", True))
        Me.NTxtAITipoNOR.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtAITipoNOR.Enabled = False
        Me.NTxtAITipoNOR.Location = New System.Drawing.Point(569, 4)
        Me.NTxtAITipoNOR.Name = "NTxtAITipoNOR"
        Me.NTxtAITipoNOR.Size = New System.Drawing.Size(100, 21)
        Me.NTxtAITipoNOR.TabIndex = 1
        '
        'NTxtAICuotaSRED
        '
        Me.TryDataBinding(Me.NTxtAICuotaSRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_AICuotaSRED", True))
        Me.NTxtAICuotaSRED.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtAICuotaSRED.Location = New System.Drawing.Point(691, 58)
        Me.NTxtAICuotaSRED.Name = "NTxtAICuotaSRED"
        Me.NTxtAICuotaSRED.Size = New System.Drawing.Size(100, 21)
        Me.NTxtAICuotaSRED.TabIndex = 8
        Me.NTxtAICuotaSRED.Tag = "CuotaDevengada"
        '
        'NTxtAICuotaRED
        '
        Me.TryDataBinding(Me.NTxtAICuotaRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_AICuotaRED", True))
        Me.NTxtAICuotaRED.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtAICuotaRED.Location = New System.Drawing.Point(691, 31)
        Me.NTxtAICuotaRED.Name = "NTxtAICuotaRED"
        Me.NTxtAICuotaRED.Size = New System.Drawing.Size(100, 21)
        Me.NTxtAICuotaRED.TabIndex = 5
        Me.NTxtAICuotaRED.Tag = "CuotaDevengada"
        '
        'NTxtAICuotaNOR
        '
        Me.TryDataBinding(Me.NTxtAICuotaNOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_AICuotaNOR", True))
        Me.NTxtAICuotaNOR.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtAICuotaNOR.Location = New System.Drawing.Point(691, 4)
        Me.NTxtAICuotaNOR.Name = "NTxtAICuotaNOR"
        Me.NTxtAICuotaNOR.Size = New System.Drawing.Size(100, 21)
        Me.NTxtAICuotaNOR.TabIndex = 2
        Me.NTxtAICuotaNOR.Tag = "CuotaDevengada"
        '
        'NTxtAIBISRED
        '
        Me.TryDataBinding(Me.NTxtAIBISRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_AIBISRED", True))
        Me.NTxtAIBISRED.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtAIBISRED.Location = New System.Drawing.Point(447, 58)
        Me.NTxtAIBISRED.Name = "NTxtAIBISRED"
        Me.NTxtAIBISRED.Size = New System.Drawing.Size(100, 21)
        Me.NTxtAIBISRED.TabIndex = 6
        '
        'NTxtAIBIRED
        '
        Me.TryDataBinding(Me.NTxtAIBIRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_AIBIRED", True))
        Me.NTxtAIBIRED.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtAIBIRED.Location = New System.Drawing.Point(447, 31)
        Me.NTxtAIBIRED.Name = "NTxtAIBIRED"
        Me.NTxtAIBIRED.Size = New System.Drawing.Size(100, 21)
        Me.NTxtAIBIRED.TabIndex = 3
        '
        'NTxtAIBINOR
        '
        Me.TryDataBinding(Me.NTxtAIBINOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_AIBINOR", True))
        Me.NTxtAIBINOR.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtAIBINOR.Location = New System.Drawing.Point(447, 4)
        Me.NTxtAIBINOR.Name = "NTxtAIBINOR"
        Me.NTxtAIBINOR.Size = New System.Drawing.Size(100, 21)
        Me.NTxtAIBINOR.TabIndex = 0
        '
        'lblAdqIntr
        '
        Me.lblAdqIntr.Location = New System.Drawing.Point(3, 35)
        Me.lblAdqIntr.Name = "lblAdqIntr"
        Me.lblAdqIntr.Size = New System.Drawing.Size(357, 13)
        Me.lblAdqIntr.TabIndex = 19
        Me.lblAdqIntr.Text = "Adquisiciones intracomunitarias de bienes y servicios (Álava)"
        '
        'PnlDevAdquicIntraBiz
        '
        Me.PnlDevAdquicIntraBiz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlDevAdquicIntraBiz.Controls.Add(Me.NTxtAINetoCuota)
        Me.PnlDevAdquicIntraBiz.Controls.Add(Me.Label22)
        Me.PnlDevAdquicIntraBiz.Controls.Add(Me.NTxtAINetoBI)
        Me.PnlDevAdquicIntraBiz.Location = New System.Drawing.Point(3, 309)
        Me.PnlDevAdquicIntraBiz.Name = "PnlDevAdquicIntraBiz"
        Me.PnlDevAdquicIntraBiz.Size = New System.Drawing.Size(804, 34)
        Me.PnlDevAdquicIntraBiz.TabIndex = 3
        Me.PnlDevAdquicIntraBiz.Tag = "303B,322B"
        Me.PnlDevAdquicIntraBiz.Visible = False
        '
        'NTxtAINetoCuota
        '
        Me.TryDataBinding(Me.NTxtAINetoCuota, New System.Windows.Forms.Binding("Text", Me, "Devengado_AINetoCuota", True))
        Me.NTxtAINetoCuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtAINetoCuota.Location = New System.Drawing.Point(691, 7)
        Me.NTxtAINetoCuota.Name = "NTxtAINetoCuota"
        Me.NTxtAINetoCuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtAINetoCuota.TabIndex = 1
        Me.NTxtAINetoCuota.Tag = "CuotaDevengada"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(3, 11)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(366, 13)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Adquisiciones intracomunitarias de bienes y servicios (Bizkaia)"
        '
        'NTxtAINetoBI
        '
        Me.TryDataBinding(Me.NTxtAINetoBI, New System.Windows.Forms.Binding("Text", Me, "Devengado_AINetoBI", True))
        Me.NTxtAINetoBI.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtAINetoBI.Location = New System.Drawing.Point(447, 7)
        Me.NTxtAINetoBI.Name = "NTxtAINetoBI"
        Me.NTxtAINetoBI.Size = New System.Drawing.Size(100, 21)
        Me.NTxtAINetoBI.TabIndex = 0
        '
        'PnlDevAdquicIntra
        '
        Me.PnlDevAdquicIntra.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlDevAdquicIntra.Controls.Add(Me.Label23)
        Me.PnlDevAdquicIntra.Controls.Add(Me.ntxtAIBI)
        Me.PnlDevAdquicIntra.Controls.Add(Me.ntxtAICuota)
        Me.PnlDevAdquicIntra.Location = New System.Drawing.Point(3, 349)
        Me.PnlDevAdquicIntra.Name = "PnlDevAdquicIntra"
        Me.PnlDevAdquicIntra.Size = New System.Drawing.Size(804, 34)
        Me.PnlDevAdquicIntra.TabIndex = 4
        Me.PnlDevAdquicIntra.Tag = "303,320G,322,322G"
        Me.PnlDevAdquicIntra.Visible = False
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(3, 11)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(311, 13)
        Me.Label23.TabIndex = 20
        Me.Label23.Text = "Adquisiciones intracomunitarias de bienes y servicios"
        '
        'ntxtAIBI
        '
        Me.TryDataBinding(Me.ntxtAIBI, New System.Windows.Forms.Binding("Text", Me, "Devengado_AIBI", True))
        Me.ntxtAIBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAIBI.Location = New System.Drawing.Point(447, 7)
        Me.ntxtAIBI.Name = "ntxtAIBI"
        Me.ntxtAIBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAIBI.TabIndex = 0
        '
        'ntxtAICuota
        '
        Me.TryDataBinding(Me.ntxtAICuota, New System.Windows.Forms.Binding("Text", Me, "Devengado_AICuota", True))
        Me.ntxtAICuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAICuota.Location = New System.Drawing.Point(691, 7)
        Me.ntxtAICuota.Name = "ntxtAICuota"
        Me.ntxtAICuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAICuota.TabIndex = 1
        Me.ntxtAICuota.Tag = "CuotaDevengada"
        '
        'PnlOtrasOperISP
        '
        Me.PnlOtrasOperISP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlOtrasOperISP.Controls.Add(Me.ntxtISPCuota)
        Me.PnlOtrasOperISP.Controls.Add(Me.lblOtrasOPer)
        Me.PnlOtrasOperISP.Controls.Add(Me.ntxtISPBI)
        Me.PnlOtrasOperISP.Location = New System.Drawing.Point(3, 389)
        Me.PnlOtrasOperISP.Name = "PnlOtrasOperISP"
        Me.PnlOtrasOperISP.Size = New System.Drawing.Size(804, 34)
        Me.PnlOtrasOperISP.TabIndex = 5
        Me.PnlOtrasOperISP.Tag = "303,303A,303B,320G,322,322B,322G"
        Me.PnlOtrasOperISP.Visible = False
        '
        'ntxtISPCuota
        '
        Me.TryDataBinding(Me.ntxtISPCuota, New System.Windows.Forms.Binding("Text", Me, "Devengado_ISPCuota", True))
        Me.ntxtISPCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtISPCuota.Location = New System.Drawing.Point(691, 7)
        Me.ntxtISPCuota.Name = "ntxtISPCuota"
        Me.ntxtISPCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtISPCuota.TabIndex = 1
        Me.ntxtISPCuota.Tag = "CuotaDevengada"
        '
        'lblOtrasOPer
        '
        Me.lblOtrasOPer.Location = New System.Drawing.Point(3, 11)
        Me.lblOtrasOPer.Name = "lblOtrasOPer"
        Me.lblOtrasOPer.Size = New System.Drawing.Size(433, 13)
        Me.lblOtrasOPer.TabIndex = 20
        Me.lblOtrasOPer.Text = "Otras operaciones con inversión de sujeto pasivo (excepto adq. Intracom)"
        '
        'ntxtISPBI
        '
        Me.TryDataBinding(Me.ntxtISPBI, New System.Windows.Forms.Binding("Text", Me, "Devengado_ISPBI", True))
        Me.ntxtISPBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtISPBI.Location = New System.Drawing.Point(447, 7)
        Me.ntxtISPBI.Name = "ntxtISPBI"
        Me.ntxtISPBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtISPBI.TabIndex = 0
        '
        'PnlDevRE
        '
        Me.PnlDevRE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlDevRE.Controls.Add(Me.ntxtRECuotaSRED)
        Me.PnlDevRE.Controls.Add(Me.ntxtRECuotaRED)
        Me.PnlDevRE.Controls.Add(Me.ntxtRECuotaNOR)
        Me.PnlDevRE.Controls.Add(Me.ntxtRETipoSRED)
        Me.PnlDevRE.Controls.Add(Me.ntxtRETipoRED)
        Me.PnlDevRE.Controls.Add(Me.ntxtRETipoNOR)
        Me.PnlDevRE.Controls.Add(Me.lblRecEquiv)
        Me.PnlDevRE.Controls.Add(Me.ntxtREBISRED)
        Me.PnlDevRE.Controls.Add(Me.ntxtREBIRED)
        Me.PnlDevRE.Controls.Add(Me.ntxtREBINOR)
        Me.PnlDevRE.Location = New System.Drawing.Point(3, 429)
        Me.PnlDevRE.Name = "PnlDevRE"
        Me.PnlDevRE.Size = New System.Drawing.Size(805, 87)
        Me.PnlDevRE.TabIndex = 6
        Me.PnlDevRE.Tag = "303,303A,303B,320G,322,322B,322G"
        Me.PnlDevRE.Visible = False
        '
        'ntxtRECuotaSRED
        '
        Me.TryDataBinding(Me.ntxtRECuotaSRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_RECuotaSRED", True))
        Me.ntxtRECuotaSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRECuotaSRED.Location = New System.Drawing.Point(691, 60)
        Me.ntxtRECuotaSRED.Name = "ntxtRECuotaSRED"
        Me.ntxtRECuotaSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRECuotaSRED.TabIndex = 8
        Me.ntxtRECuotaSRED.Tag = "CuotaDevengada"
        '
        'ntxtRECuotaRED
        '
        Me.TryDataBinding(Me.ntxtRECuotaRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_RECuotaRED", True))
        Me.ntxtRECuotaRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRECuotaRED.Location = New System.Drawing.Point(691, 33)
        Me.ntxtRECuotaRED.Name = "ntxtRECuotaRED"
        Me.ntxtRECuotaRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRECuotaRED.TabIndex = 5
        Me.ntxtRECuotaRED.Tag = "CuotaDevengada"
        '
        'ntxtRECuotaNOR
        '
        Me.TryDataBinding(Me.ntxtRECuotaNOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_RECuotaNOR", True))
        Me.ntxtRECuotaNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRECuotaNOR.Location = New System.Drawing.Point(691, 6)
        Me.ntxtRECuotaNOR.Name = "ntxtRECuotaNOR"
        Me.ntxtRECuotaNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRECuotaNOR.TabIndex = 2
        Me.ntxtRECuotaNOR.Tag = "CuotaDevengada"
        '
        'ntxtRETipoSRED
        '
        Me.TryDataBinding(Me.ntxtRETipoSRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_RETipoSRED", True))
        Me.ntxtRETipoSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRETipoSRED.Enabled = False
        Me.ntxtRETipoSRED.Location = New System.Drawing.Point(569, 60)
        Me.ntxtRETipoSRED.Name = "ntxtRETipoSRED"
        Me.ntxtRETipoSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRETipoSRED.TabIndex = 7
        '
        'ntxtRETipoRED
        '
        Me.TryDataBinding(Me.ntxtRETipoRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_RETipoRED", True))
        Me.ntxtRETipoRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRETipoRED.Enabled = False
        Me.ntxtRETipoRED.Location = New System.Drawing.Point(569, 33)
        Me.ntxtRETipoRED.Name = "ntxtRETipoRED"
        Me.ntxtRETipoRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRETipoRED.TabIndex = 4
        '
        'ntxtRETipoNOR
        '
        Me.TryDataBinding(Me.ntxtRETipoNOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_RETipoNOR", True))
        Me.ntxtRETipoNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRETipoNOR.Enabled = False
        Me.ntxtRETipoNOR.Location = New System.Drawing.Point(569, 6)
        Me.ntxtRETipoNOR.Name = "ntxtRETipoNOR"
        Me.ntxtRETipoNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRETipoNOR.TabIndex = 1
        '
        'lblRecEquiv
        '
        Me.lblRecEquiv.Location = New System.Drawing.Point(3, 37)
        Me.lblRecEquiv.Name = "lblRecEquiv"
        Me.lblRecEquiv.Size = New System.Drawing.Size(129, 13)
        Me.lblRecEquiv.TabIndex = 22
        Me.lblRecEquiv.Text = "Recargo Equivalencia"
        '
        'ntxtREBISRED
        '
        Me.TryDataBinding(Me.ntxtREBISRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_REBISRED", True))
        Me.ntxtREBISRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtREBISRED.Location = New System.Drawing.Point(447, 60)
        Me.ntxtREBISRED.Name = "ntxtREBISRED"
        Me.ntxtREBISRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtREBISRED.TabIndex = 6
        '
        'ntxtREBIRED
        '
        Me.TryDataBinding(Me.ntxtREBIRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_REBIRED", True))
        Me.ntxtREBIRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtREBIRED.Location = New System.Drawing.Point(447, 33)
        Me.ntxtREBIRED.Name = "ntxtREBIRED"
        Me.ntxtREBIRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtREBIRED.TabIndex = 3
        '
        'ntxtREBINOR
        '
        Me.TryDataBinding(Me.ntxtREBINOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_REBINOR", True))
        Me.ntxtREBINOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtREBINOR.Location = New System.Drawing.Point(447, 6)
        Me.ntxtREBINOR.Name = "ntxtREBINOR"
        Me.ntxtREBINOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtREBINOR.TabIndex = 0
        '
        'PnlDevModifIntraGrupo
        '
        Me.PnlDevModifIntraGrupo.Controls.Add(Me.NTxtModiflGCuota)
        Me.PnlDevModifIntraGrupo.Controls.Add(Me.NTxtModifIGBI)
        Me.PnlDevModifIntraGrupo.Controls.Add(Me.lbModBasGenOperIntra)
        Me.PnlDevModifIntraGrupo.Location = New System.Drawing.Point(3, 522)
        Me.PnlDevModifIntraGrupo.Name = "PnlDevModifIntraGrupo"
        Me.PnlDevModifIntraGrupo.Size = New System.Drawing.Size(804, 34)
        Me.PnlDevModifIntraGrupo.TabIndex = 7
        Me.PnlDevModifIntraGrupo.Tag = "322"
        Me.PnlDevModifIntraGrupo.Visible = False
        '
        'NTxtModiflGCuota
        '
        Me.TryDataBinding(Me.NTxtModiflGCuota, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifIGCuota", True))
        Me.NTxtModiflGCuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtModiflGCuota.Location = New System.Drawing.Point(691, 7)
        Me.NTxtModiflGCuota.Name = "NTxtModiflGCuota"
        Me.NTxtModiflGCuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtModiflGCuota.TabIndex = 1
        Me.NTxtModiflGCuota.Tag = "CuotaDevengada"
        '
        'NTxtModifIGBI
        '
        Me.TryDataBinding(Me.NTxtModifIGBI, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifIGBI", True))
        Me.NTxtModifIGBI.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtModifIGBI.Location = New System.Drawing.Point(447, 7)
        Me.NTxtModifIGBI.Name = "NTxtModifIGBI"
        Me.NTxtModifIGBI.Size = New System.Drawing.Size(100, 21)
        Me.NTxtModifIGBI.TabIndex = 0
        '
        'lbModBasGenOperIntra
        '
        Me.lbModBasGenOperIntra.Location = New System.Drawing.Point(3, 11)
        Me.lbModBasGenOperIntra.Name = "lbModBasGenOperIntra"
        Me.lbModBasGenOperIntra.Size = New System.Drawing.Size(332, 13)
        Me.lbModBasGenOperIntra.TabIndex = 32
        Me.lbModBasGenOperIntra.Text = "Modificaciones bases y cuotas de operaciones intragrupo"
        '
        'PnlDevModifBCAEAT
        '
        Me.PnlDevModifBCAEAT.Controls.Add(Me.NTxtModifByCCuota)
        Me.PnlDevModifBCAEAT.Controls.Add(Me.LblModifBaseCuotaAEAT)
        Me.PnlDevModifBCAEAT.Controls.Add(Me.NTxtModifByCBI)
        Me.PnlDevModifBCAEAT.Location = New System.Drawing.Point(3, 562)
        Me.PnlDevModifBCAEAT.Name = "PnlDevModifBCAEAT"
        Me.PnlDevModifBCAEAT.Size = New System.Drawing.Size(805, 34)
        Me.PnlDevModifBCAEAT.TabIndex = 8
        Me.PnlDevModifBCAEAT.Tag = "303,322"
        Me.PnlDevModifBCAEAT.Visible = False
        '
        'NTxtModifByCCuota
        '
        Me.TryDataBinding(Me.NTxtModifByCCuota, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifByCCuota", True))
        Me.NTxtModifByCCuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtModifByCCuota.Location = New System.Drawing.Point(691, 7)
        Me.NTxtModifByCCuota.Name = "NTxtModifByCCuota"
        Me.NTxtModifByCCuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtModifByCCuota.TabIndex = 1
        Me.NTxtModifByCCuota.Tag = "CuotaDevengada"
        '
        'LblModifBaseCuotaAEAT
        '
        Me.LblModifBaseCuotaAEAT.Location = New System.Drawing.Point(3, 11)
        Me.LblModifBaseCuotaAEAT.Name = "LblModifBaseCuotaAEAT"
        Me.LblModifBaseCuotaAEAT.Size = New System.Drawing.Size(221, 13)
        Me.LblModifBaseCuotaAEAT.TabIndex = 30
        Me.LblModifBaseCuotaAEAT.Text = "Modificaciones bases y cuotas (AEAT)"
        '
        'NTxtModifByCBI
        '
        Me.TryDataBinding(Me.NTxtModifByCBI, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifByCBI", True))
        Me.NTxtModifByCBI.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtModifByCBI.Location = New System.Drawing.Point(447, 7)
        Me.NTxtModifByCBI.Name = "NTxtModifByCBI"
        Me.NTxtModifByCBI.Size = New System.Drawing.Size(100, 21)
        Me.NTxtModifByCBI.TabIndex = 0
        '
        'PnlDevModifBCBIZ
        '
        Me.PnlDevModifBCBIZ.Controls.Add(Me.NTxtModifByCGralCuota)
        Me.PnlDevModifBCBIZ.Controls.Add(Me.LblModifBaseCuotaGenBizkaia)
        Me.PnlDevModifBCBIZ.Controls.Add(Me.NTxtModifByCGralBI)
        Me.PnlDevModifBCBIZ.Location = New System.Drawing.Point(3, 602)
        Me.PnlDevModifBCBIZ.Name = "PnlDevModifBCBIZ"
        Me.PnlDevModifBCBIZ.Size = New System.Drawing.Size(805, 34)
        Me.PnlDevModifBCBIZ.TabIndex = 9
        Me.PnlDevModifBCBIZ.Tag = "303B,322B"
        Me.PnlDevModifBCBIZ.Visible = False
        '
        'NTxtModifByCGralCuota
        '
        Me.TryDataBinding(Me.NTxtModifByCGralCuota, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifByCGralCuota", True))
        Me.NTxtModifByCGralCuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtModifByCGralCuota.Location = New System.Drawing.Point(691, 7)
        Me.NTxtModifByCGralCuota.Name = "NTxtModifByCGralCuota"
        Me.NTxtModifByCGralCuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtModifByCGralCuota.TabIndex = 1
        Me.NTxtModifByCGralCuota.Tag = "CuotaDevengada"
        '
        'LblModifBaseCuotaGenBizkaia
        '
        Me.LblModifBaseCuotaGenBizkaia.Location = New System.Drawing.Point(3, 11)
        Me.LblModifBaseCuotaGenBizkaia.Name = "LblModifBaseCuotaGenBizkaia"
        Me.LblModifBaseCuotaGenBizkaia.Size = New System.Drawing.Size(280, 13)
        Me.LblModifBaseCuotaGenBizkaia.TabIndex = 30
        Me.LblModifBaseCuotaGenBizkaia.Text = "Modificaciones bases y cuotas general (Bizkaia)"
        '
        'NTxtModifByCGralBI
        '
        Me.TryDataBinding(Me.NTxtModifByCGralBI, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifByCGralBI", True))
        Me.NTxtModifByCGralBI.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtModifByCGralBI.Location = New System.Drawing.Point(447, 7)
        Me.NTxtModifByCGralBI.Name = "NTxtModifByCGralBI"
        Me.NTxtModifByCGralBI.Size = New System.Drawing.Size(100, 21)
        Me.NTxtModifByCGralBI.TabIndex = 0
        '
        'Panel39
        '
        Me.Panel39.Controls.Add(Me.NTxtModifRGCuota)
        Me.Panel39.Controls.Add(Me.LblModifBaseCuotaRGGuizAla)
        Me.Panel39.Controls.Add(Me.NTxtModifRGBI)
        Me.Panel39.Location = New System.Drawing.Point(3, 642)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(805, 34)
        Me.Panel39.TabIndex = 10
        Me.Panel39.Tag = "303A,320G,322G"
        Me.Panel39.Visible = False
        '
        'NTxtModifRGCuota
        '
        Me.TryDataBinding(Me.NTxtModifRGCuota, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifRGCuota", True))
        Me.NTxtModifRGCuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtModifRGCuota.Location = New System.Drawing.Point(691, 7)
        Me.NTxtModifRGCuota.Name = "NTxtModifRGCuota"
        Me.NTxtModifRGCuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtModifRGCuota.TabIndex = 1
        Me.NTxtModifRGCuota.Tag = "CuotaDevengada"
        '
        'LblModifBaseCuotaRGGuizAla
        '
        Me.LblModifBaseCuotaRGGuizAla.Location = New System.Drawing.Point(3, 11)
        Me.LblModifBaseCuotaRGGuizAla.Name = "LblModifBaseCuotaRGGuizAla"
        Me.LblModifBaseCuotaRGGuizAla.Size = New System.Drawing.Size(395, 13)
        Me.LblModifBaseCuotaRGGuizAla.TabIndex = 30
        Me.LblModifBaseCuotaRGGuizAla.Text = "Modificaciones bases y cuotas régimen general (Guipuzkoa / Álava)"
        '
        'NTxtModifRGBI
        '
        Me.TryDataBinding(Me.NTxtModifRGBI, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifRGBI", True))
        Me.NTxtModifRGBI.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtModifRGBI.Location = New System.Drawing.Point(447, 7)
        Me.NTxtModifRGBI.Name = "NTxtModifRGBI"
        Me.NTxtModifRGBI.Size = New System.Drawing.Size(100, 21)
        Me.NTxtModifRGBI.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.NTxtModifBaseCuotaIBSAlava)
        Me.Panel2.Controls.Add(Me.Label40)
        Me.Panel2.Controls.Add(Me.NumericTextBox26)
        Me.Panel2.Location = New System.Drawing.Point(3, 682)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(805, 34)
        Me.Panel2.TabIndex = 11
        Me.Panel2.Tag = "303A"
        Me.Panel2.Visible = False
        '
        'NTxtModifBaseCuotaIBSAlava
        '
        Me.TryDataBinding(Me.NTxtModifBaseCuotaIBSAlava, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifAICuota", True))
        Me.NTxtModifBaseCuotaIBSAlava.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtModifBaseCuotaIBSAlava.Location = New System.Drawing.Point(691, 7)
        Me.NTxtModifBaseCuotaIBSAlava.Name = "NTxtModifBaseCuotaIBSAlava"
        Me.NTxtModifBaseCuotaIBSAlava.Size = New System.Drawing.Size(100, 21)
        Me.NTxtModifBaseCuotaIBSAlava.TabIndex = 1
        Me.NTxtModifBaseCuotaIBSAlava.Tag = "CuotaDevengada"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(3, 11)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(436, 13)
        Me.Label40.TabIndex = 30
        Me.Label40.Text = "Modificaciones bases y cuotas Adquic. Intrac. de bienes y servicios (Álava)"
        '
        'NumericTextBox26
        '
        Me.TryDataBinding(Me.NumericTextBox26, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifAIBI", True))
        Me.NumericTextBox26.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox26.Location = New System.Drawing.Point(447, 7)
        Me.NumericTextBox26.Name = "NumericTextBox26"
        Me.NumericTextBox26.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox26.TabIndex = 0
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.ntxtModifRECuota)
        Me.Panel9.Controls.Add(Me.lblModBasCuotRec)
        Me.Panel9.Controls.Add(Me.ntxtModifREBI)
        Me.Panel9.Location = New System.Drawing.Point(3, 722)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(805, 34)
        Me.Panel9.TabIndex = 12
        Me.Panel9.Tag = "303,303A,320G,322,322G"
        Me.Panel9.Visible = False
        '
        'ntxtModifRECuota
        '
        Me.TryDataBinding(Me.ntxtModifRECuota, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifRECuota", True))
        Me.ntxtModifRECuota.DisabledBackColor = System.Drawing.Color.White
    End Sub
End Class
