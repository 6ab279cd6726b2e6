Imports Cyrinex.Expertis.Application.ERP.GeneracionFicheros
Namespace Global.Cyrinex.Expertis.Application.ERP.GeneracionFicheros
Partial Public Class FrmFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'NOTA: el Diseñador de Windows Forms necesita el siguiente método
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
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
        Me.NTxtModifIGBI.Location = New System.Drawing.Point(446, 7)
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
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.ntxtModifRECuota)
        Me.Panel9.Controls.Add(Me.lblModBasCuotRec)
        Me.Panel9.Controls.Add(Me.ntxtModifREBI)
        Me.Panel9.Location = New System.Drawing.Point(12, 702)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(805, 34)
        Me.Panel9.TabIndex = 13
        '
        'ntxtModifRECuota
        '
        Me.TryDataBinding(Me.ntxtModifRECuota, New System.Windows.Forms.Binding("Value", Me, "DevengadoModifRECuota", True))
        Me.ntxtModifRECuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtModifRECuota.Location = New System.Drawing.Point(692, 7)
        Me.ntxtModifRECuota.Name = "ntxtModifRECuota"
        Me.ntxtModifRECuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtModifRECuota.TabIndex = 1
        Me.ntxtModifRECuota.Tag = "CuotaDevengada"
        '
        'lblModBasCuotRec
        '
        Me.lblModBasCuotRec.Location = New System.Drawing.Point(1, 11)
        Me.lblModBasCuotRec.Name = "lblModBasCuotRec"
        Me.lblModBasCuotRec.Size = New System.Drawing.Size(340, 13)
        Me.lblModBasCuotRec.TabIndex = 30
        Me.lblModBasCuotRec.Text = "Modificaciones bases y cuotas del recargo de equivalencia"
        '
        'ntxtModifREBI
        '
        Me.TryDataBinding(Me.ntxtModifREBI, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifREBI", True))
        Me.ntxtModifREBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtModifREBI.Location = New System.Drawing.Point(448, 7)
        Me.ntxtModifREBI.Name = "ntxtModifREBI"
        Me.ntxtModifREBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtModifREBI.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.ntxtRECuotaSRED)
        Me.Panel8.Controls.Add(Me.ntxtRECuotaRED)
        Me.Panel8.Controls.Add(Me.ntxtRECuotaNOR)
        Me.Panel8.Controls.Add(Me.ntxtRETipoSRED)
        Me.Panel8.Controls.Add(Me.ntxtRETipoRED)
        Me.Panel8.Controls.Add(Me.ntxtRETipoNOR)
        Me.Panel8.Controls.Add(Me.lblRecEquiv)
        Me.Panel8.Controls.Add(Me.ntxtREBISRED)
        Me.Panel8.Controls.Add(Me.ntxtREBIRED)
        Me.Panel8.Controls.Add(Me.ntxtREBINOR)
        Me.Panel8.Location = New System.Drawing.Point(13, 450)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(805, 87)
        Me.Panel8.TabIndex = 8
        '
        'ntxtRECuotaSRED
        '
        Me.TryDataBinding(Me.ntxtRECuotaSRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_RECuotaSRED", True))
        Me.ntxtRECuotaSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRECuotaSRED.Location = New System.Drawing.Point(692, 60)
        Me.ntxtRECuotaSRED.Name = "ntxtRECuotaSRED"
        Me.ntxtRECuotaSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRECuotaSRED.TabIndex = 8
        Me.ntxtRECuotaSRED.Tag = "CuotaDevengada"
        '
        'ntxtRECuotaRED
        '
        Me.TryDataBinding(Me.ntxtRECuotaRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_RECuotaRED", True))
        Me.ntxtRECuotaRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRECuotaRED.Location = New System.Drawing.Point(692, 33)
        Me.ntxtRECuotaRED.Name = "ntxtRECuotaRED"
        Me.ntxtRECuotaRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRECuotaRED.TabIndex = 5
        Me.ntxtRECuotaRED.Tag = "CuotaDevengada"
        '
        'ntxtRECuotaNOR
        '
        Me.TryDataBinding(Me.ntxtRECuotaNOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_RECuotaNOR", True))
        Me.ntxtRECuotaNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRECuotaNOR.Location = New System.Drawing.Point(692, 6)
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
        Me.ntxtRETipoSRED.Location = New System.Drawing.Point(570, 60)
        Me.ntxtRETipoSRED.Name = "ntxtRETipoSRED"
        Me.ntxtRETipoSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRETipoSRED.TabIndex = 7
        '
        'ntxtRETipoRED
        '
        Me.TryDataBinding(Me.ntxtRETipoRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_RETipoRED", True))
        Me.ntxtRETipoRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRETipoRED.Enabled = False
        Me.ntxtRETipoRED.Location = New System.Drawing.Point(570, 33)
        Me.ntxtRETipoRED.Name = "ntxtRETipoRED"
        Me.ntxtRETipoRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRETipoRED.TabIndex = 4
        '
        'ntxtRETipoNOR
        '
        Me.TryDataBinding(Me.ntxtRETipoNOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_RETipoNOR", True))
        Me.ntxtRETipoNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtRETipoNOR.Enabled = False
        Me.ntxtRETipoNOR.Location = New System.Drawing.Point(570, 6)
        Me.ntxtRETipoNOR.Name = "ntxtRETipoNOR"
        Me.ntxtRETipoNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtRETipoNOR.TabIndex = 1
        '
        'lblRecEquiv
        '
        Me.lblRecEquiv.Location = New System.Drawing.Point(2, 37)
        Me.lblRecEquiv.Name = "lblRecEquiv"
        Me.lblRecEquiv.Size = New System.Drawing.Size(129, 13)
        Me.lblRecEquiv.TabIndex = 22
        Me.lblRecEquiv.Text = "Recargo Equivalencia"
        '
        'ntxtREBISRED
        '
        Me.TryDataBinding(Me.ntxtREBISRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_REBISRED", True))
        Me.ntxtREBISRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtREBISRED.Location = New System.Drawing.Point(446, 60)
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
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.ntxtISPCuota)
        Me.Panel6.Controls.Add(Me.lblOtrasOPer)
        Me.Panel6.Controls.Add(Me.ntxtISPBI)
        Me.Panel6.Location = New System.Drawing.Point(13, 410)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(804, 34)
        Me.Panel6.TabIndex = 7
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
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.NTxtAITipoSRED)
        Me.Panel5.Controls.Add(Me.NTxtAITipoRED)
        Me.Panel5.Controls.Add(Me.NTxtAITipoNOR)
        Me.Panel5.Controls.Add(Me.NTxtAICuotaSRED)
        Me.Panel5.Controls.Add(Me.NTxtAICuotaRED)
        Me.Panel5.Controls.Add(Me.NTxtAICuotaNOR)
        Me.Panel5.Controls.Add(Me.NTxtAIBISRED)
        Me.Panel5.Controls.Add(Me.NTxtAIBIRED)
        Me.Panel5.Controls.Add(Me.NTxtAIBINOR)
        Me.Panel5.Controls.Add(Me.lblAdqIntr)
        Me.Panel5.Location = New System.Drawing.Point(13, 237)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(804, 87)
        Me.Panel5.TabIndex = 4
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
        Me.NTxtAIBISRED.Location = New System.Drawing.Point(446, 58)
        Me.NTxtAIBISRED.Name = "NTxtAIBISRED"
        Me.NTxtAIBISRED.Size = New System.Drawing.Size(100, 21)
        Me.NTxtAIBISRED.TabIndex = 6
        '
        'NTxtAIBIRED
        '
        Me.TryDataBinding(Me.NTxtAIBIRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_AIBIRED", True))
        Me.NTxtAIBIRED.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtAIBIRED.Location = New System.Drawing.Point(446, 31)
        Me.NTxtAIBIRED.Name = "NTxtAIBIRED"
        Me.NTxtAIBIRED.Size = New System.Drawing.Size(100, 21)
        Me.NTxtAIBIRED.TabIndex = 3
        '
        'NTxtAIBINOR
        '
        Me.TryDataBinding(Me.NTxtAIBINOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_AIBINOR", True))
        Me.NTxtAIBINOR.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtAIBINOR.Location = New System.Drawing.Point(446, 4)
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
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.ntxtRGCuotaSRED)
        Me.Panel4.Controls.Add(Me.ntxtRGCuotaRED)
        Me.Panel4.Controls.Add(Me.ntxtRGCuotaNOR)
        Me.Panel4.Controls.Add(Me.ntxtRGTipoSRED)
        Me.Panel4.Controls.Add(Me.ntxtRGTipoRED)
        Me.Panel4.Controls.Add(Me.ntxtRGTipoNOR)
        Me.Panel4.Controls.Add(Me.ntxtRGBISRED)
        Me.Panel4.Controls.Add(Me.ntxtRGBIRED)
        Me.Panel4.Controls.Add(Me.ntxtRGBINOR)
        Me.Panel4.Controls.Add(Me.lblRegGen)
        Me.Panel4.Location = New System.Drawing.Point(13, 148)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(804, 87)
        Me.Panel4.TabIndex = 3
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
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.ntxtModifIGCuota)
        Me.Panel3.Controls.Add(Me.ntxtModifGBI)
        Me.Panel3.Controls.Add(Me.lblModBasesCuot)
        Me.Panel3.Location = New System.Drawing.Point(13, 112)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(804, 34)
        Me.Panel3.TabIndex = 2
        '
        'ntxtModifIGCuota
        '
        Me.TryDataBinding(Me.ntxtModifIGCuota, New System.Windows.Forms.Binding("Text", Me, "Devengado_ModifIGCuota", True))
        Me.ntxtModifIGCuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtModifIGCuota.Location = New System.Drawing.Point(691, 7)
        Me.ntxtModifIGCuota.Name = "ntxtModifIGCuota"
        Me.ntxtModifIGCuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtModifIGCuota.TabIndex = 1
        Me.ntxtModifIGCuota.Tag = "CuotaDevengada"
        '
        'ntxtModifGBI
        '
        Me.TryDataBinding(Me.ntxtModifGBI, New System.Windows.Forms.Binding("Text", Me, "Devengado_ModifiGBI", True))
        Me.ntxtModifGBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtModifGBI.Location = New System.Drawing.Point(447, 7)
        Me.ntxtModifGBI.Name = "ntxtModifGBI"
        Me.ntxtModifGBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtModifGBI.TabIndex = 0
        '
        'lblModBasesCuot
        '
        Me.lblModBasesCuot.Location = New System.Drawing.Point(3, 11)
        Me.lblModBasesCuot.Name = "lblModBasesCuot"
        Me.lblModBasesCuot.Size = New System.Drawing.Size(319, 13)
        Me.lblModBasesCuot.TabIndex = 3
        Me.lblModBasesCuot.Text = "Modificación bases y cuotas de operaciones intragrupo"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ntxtIGCuotaSRED)
        Me.Panel2.Controls.Add(Me.ntxtIGCuotaRED)
        Me.Panel2.Controls.Add(Me.ntxtIGCuotaNOR)
        Me.Panel2.Controls.Add(Me.ntxtIGTipoSRED)
        Me.Panel2.Controls.Add(Me.ntxtIGTipoRED)
        Me.Panel2.Controls.Add(Me.ntxtIGTipoNOR)
        Me.Panel2.Controls.Add(Me.ntxtIGBISRED)
        Me.Panel2.Controls.Add(Me.ntxtIGBIRED)
        Me.Panel2.Controls.Add(Me.ntxtIGBINOR)
        Me.Panel2.Controls.Add(Me.lblOperacionIntragrupo)
        Me.Panel2.Location = New System.Drawing.Point(13, 23)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(804, 87)
        Me.Panel2.TabIndex = 1
        '
        'ntxtIGCuotaSRED
        '
        Me.TryDataBinding(Me.ntxtIGCuotaSRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGCuotaSRED", True))
        Me.ntxtIGCuotaSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGCuotaSRED.Location = New System.Drawing.Point(691, 60)
        Me.ntxtIGCuotaSRED.Name = "ntxtIGCuotaSRED"
        Me.ntxtIGCuotaSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGCuotaSRED.TabIndex = 8
        Me.ntxtIGCuotaSRED.Tag = "CuotaDevengada"
        '
        'ntxtIGCuotaRED
        '
        Me.TryDataBinding(Me.ntxtIGCuotaRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGCuotaRED", True))
        Me.ntxtIGCuotaRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGCuotaRED.Location = New System.Drawing.Point(691, 33)
        Me.ntxtIGCuotaRED.Name = "ntxtIGCuotaRED"
        Me.ntxtIGCuotaRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGCuotaRED.TabIndex = 5
        Me.ntxtIGCuotaRED.Tag = "CuotaDevengada"
        '
        'ntxtIGCuotaNOR
        '
        Me.TryDataBinding(Me.ntxtIGCuotaNOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGCuotaNOR", True))
        Me.ntxtIGCuotaNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGCuotaNOR.Location = New System.Drawing.Point(691, 6)
        Me.ntxtIGCuotaNOR.Name = "ntxtIGCuotaNOR"
        Me.ntxtIGCuotaNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGCuotaNOR.TabIndex = 2
        Me.ntxtIGCuotaNOR.Tag = "CuotaDevengada"
        '
        'ntxtIGTipoSRED
        '
        Me.TryDataBinding(Me.ntxtIGTipoSRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGTipoSRED", True))
        Me.ntxtIGTipoSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGTipoSRED.Enabled = False
        Me.ntxtIGTipoSRED.Location = New System.Drawing.Point(569, 60)
        Me.ntxtIGTipoSRED.Name = "ntxtIGTipoSRED"
        Me.ntxtIGTipoSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGTipoSRED.TabIndex = 7
        '
        'ntxtIGTipoRED
        '
        Me.TryDataBinding(Me.ntxtIGTipoRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGTipoRED", True))
        Me.ntxtIGTipoRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGTipoRED.Enabled = False
        Me.ntxtIGTipoRED.Location = New System.Drawing.Point(569, 33)
        Me.ntxtIGTipoRED.Name = "ntxtIGTipoRED"
        Me.ntxtIGTipoRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGTipoRED.TabIndex = 4
        '
        'ntxtIGTipoNOR
        '
        Me.TryDataBinding(Me.ntxtIGTipoNOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGTipoNOR", True))
        Me.ntxtIGTipoNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGTipoNOR.Enabled = False
        Me.ntxtIGTipoNOR.Location = New System.Drawing.Point(569, 6)
        Me.ntxtIGTipoNOR.Name = "ntxtIGTipoNOR"
        Me.ntxtIGTipoNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGTipoNOR.TabIndex = 1
        '
        'ntxtIGBISRED
        '
        Me.TryDataBinding(Me.ntxtIGBISRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGBISRED", True))
        Me.ntxtIGBISRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGBISRED.Location = New System.Drawing.Point(447, 60)
        Me.ntxtIGBISRED.Name = "ntxtIGBISRED"
        Me.ntxtIGBISRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGBISRED.TabIndex = 6
        '
        'ntxtIGBIRED
        '
        Me.TryDataBinding(Me.ntxtIGBIRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGBIRED", True))
        Me.ntxtIGBIRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGBIRED.Location = New System.Drawing.Point(447, 33)
        Me.ntxtIGBIRED.Name = "ntxtIGBIRED"
        Me.ntxtIGBIRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGBIRED.TabIndex = 3
        '
        'ntxtIGBINOR
        '
        Me.TryDataBinding(Me.ntxtIGBINOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGBINOR", True))
        Me.ntxtIGBINOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGBINOR.Location = New System.Drawing.Point(447, 6)
        Me.ntxtIGBINOR.Name = "ntxtIGBINOR"
        Me.ntxtIGBINOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGBINOR.TabIndex = 0
        '
        'lblOperacionIntragrupo
        '
        Me.lblOperacionIntragrupo.Location = New System.Drawing.Point(3, 37)
        Me.lblOperacionIntragrupo.Name = "lblOperacionIntragrupo"
        Me.lblOperacionIntragrupo.Size = New System.Drawing.Size(141, 13)
        Me.lblOperacionIntragrupo.TabIndex = 2
        Me.lblOperacionIntragrupo.Text = "Operaciones intragrupo"
        '
        'lblBaseImponible
        '
        Me.lblBaseImponible.Location = New System.Drawing.Point(463, 8)
        Me.lblBaseImponible.Name = "lblBaseImponible"
        Me.lblBaseImponible.Size = New System.Drawing.Size(96, 13)
        Me.lblBaseImponible.TabIndex = 1
        Me.lblBaseImponible.Text = "Base Imponible"
        '
        'UiIVADed
        '
        Me.UiIVADed.Controls.Add(Me.Panel42)
        Me.UiIVADed.Controls.Add(Me.Panel40)
        Me.UiIVADed.Controls.Add(Me.lblDCuota)
        Me.UiIVADed.Controls.Add(Me.Panel29)
        Me.UiIVADed.Controls.Add(Me.Panel28)
        Me.UiIVADed.Controls.Add(Me.Panel27)
        Me.UiIVADed.Controls.Add(Me.Panel26)
        Me.UiIVADed.Controls.Add(Me.Panel25)
        Me.UiIVADed.Controls.Add(Me.Panel24)
        Me.UiIVADed.Controls.Add(Me.Panel23)
        Me.UiIVADed.Controls.Add(Me.Panel22)
        Me.UiIVADed.Controls.Add(Me.Panel21)
        Me.UiIVADed.Controls.Add(Me.Panel20)
        Me.UiIVADed.Controls.Add(Me.Panel19)
        Me.UiIVADed.Controls.Add(Me.Panel18)
        Me.UiIVADed.Controls.Add(Me.Panel17)
        Me.UiIVADed.Controls.Add(Me.Panel16)
        Me.UiIVADed.Controls.Add(Me.Panel15)
        Me.UiIVADed.Controls.Add(Me.Panel14)
        Me.UiIVADed.Controls.Add(Me.Panel13)
        Me.UiIVADed.Controls.Add(Me.lblBaseDed)
        Me.UiIVADed.Key = "UITbIVADed"
        Me.UiIVADed.Location = New System.Drawing.Point(1, 21)
        Me.UiIVADed.Name = "UiIVADed"
        Me.UiIVADed.Size = New System.Drawing.Size(858, 819)
        Me.UiIVADed.TabStop = True
        Me.UiIVADed.Text = "IVA deducible"
        '
        'Panel42
        '
        Me.Panel42.Controls.Add(Me.NTxtOINetoCuota)
        Me.Panel42.Controls.Add(Me.NTxtOINetoBI)
        Me.Panel42.Controls.Add(Me.Label21)
        Me.Panel42.Location = New System.Drawing.Point(13, 198)
        Me.Panel42.Name = "Panel42"
        Me.Panel42.Size = New System.Drawing.Size(804, 31)
        Me.Panel42.TabIndex = 52
        '
        'NTxtOINetoCuota
        '
        Me.TryDataBinding(Me.NTxtOINetoCuota, New System.Windows.Forms.Binding("Text", Me, "Deducible_OINetoCuota", True))
        Me.NTxtOINetoCuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtOINetoCuota.Location = New System.Drawing.Point(684, 5)
        Me.NTxtOINetoCuota.Name = "NTxtOINetoCuota"
        Me.NTxtOINetoCuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtOINetoCuota.TabIndex = 33
        Me.NTxtOINetoCuota.Tag = "CuotaDeducible"
        '
        'NTxtOINetoBI
        '
        Me.TryDataBinding(Me.NTxtOINetoBI, New System.Windows.Forms.Binding("Text", Me, "Deducible_OINetoBI", True))
        Me.NTxtOINetoBI.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtOINetoBI.Location = New System.Drawing.Point(533, 5)
        Me.NTxtOINetoBI.Name = "NTxtOINetoBI"
        Me.NTxtOINetoBI.Size = New System.Drawing.Size(100, 21)
        Me.NTxtOINetoBI.TabIndex = 32
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(3, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(340, 13)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "Por cuotas soportadas en operaciones Interiores (Bizkaia)"
        '
        'Panel40
        '
        Me.Panel40.Controls.Add(Me.NTxtOIGNetoCuota)
        Me.Panel40.Controls.Add(Me.NTxtOIGNetoBI)
        Me.Panel40.Controls.Add(Me.Label20)
        Me.Panel40.Location = New System.Drawing.Point(13, 91)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(804, 31)
        Me.Panel40.TabIndex = 51
    End Sub
End Class
End Namespace
