Imports Cyrinex.Expertis.Application.ERP.GeneracionFicheros
Namespace Global.Cyrinex.Expertis.Application.ERP.GeneracionFicheros
Partial Public Class FrmFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.ntxtInversionCuotaDeducibleRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionCuotaDeducibleRED.Location = New System.Drawing.Point(682, 32)
        Me.ntxtInversionCuotaDeducibleRED.Name = "ntxtInversionCuotaDeducibleRED"
        Me.ntxtInversionCuotaDeducibleRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionCuotaDeducibleRED.TabIndex = 54
        Me.TryDataBinding(Me.ntxtTotalDeducibleInversionCuotaSoportada, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleInversionCuotaSoportada", True))
        Me.ntxtTotalDeducibleInversionCuotaSoportada.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleInversionCuotaSoportada.Location = New System.Drawing.Point(509, 109)
        Me.ntxtTotalDeducibleInversionCuotaSoportada.Name = "ntxtTotalDeducibleInversionCuotaSoportada"
        Me.ntxtTotalDeducibleInversionCuotaSoportada.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleInversionCuotaSoportada.TabIndex = 53
        Me.TryDataBinding(Me.ntxtInversionCuotaSoportadaOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionCuotaSoportadaOtros", True))
        Me.ntxtInversionCuotaSoportadaOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionCuotaSoportadaOtros.Location = New System.Drawing.Point(509, 84)
        Me.ntxtInversionCuotaSoportadaOtros.Name = "ntxtInversionCuotaSoportadaOtros"
        Me.ntxtInversionCuotaSoportadaOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionCuotaSoportadaOtros.TabIndex = 52
        Me.TryDataBinding(Me.ntxtInversionCuotaSoportadaNOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionCuotaSoportadaNOR", True))
        Me.ntxtInversionCuotaSoportadaNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionCuotaSoportadaNOR.Location = New System.Drawing.Point(509, 58)
        Me.ntxtInversionCuotaSoportadaNOR.Name = "ntxtInversionCuotaSoportadaNOR"
        Me.ntxtInversionCuotaSoportadaNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionCuotaSoportadaNOR.TabIndex = 51
        Me.TryDataBinding(Me.ntxtInversionCuotaSoportadaRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionCuotaSoportadaRED", True))
        Me.ntxtInversionCuotaSoportadaRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionCuotaSoportadaRED.Location = New System.Drawing.Point(509, 32)
        Me.ntxtInversionCuotaSoportadaRED.Name = "ntxtInversionCuotaSoportadaRED"
        Me.ntxtInversionCuotaSoportadaRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionCuotaSoportadaRED.TabIndex = 50
        Me.TryDataBinding(Me.ntxtInversionCuotaDeducibleSRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionCuotaDeducibleSRED", True))
        Me.ntxtInversionCuotaDeducibleSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionCuotaDeducibleSRED.Location = New System.Drawing.Point(682, 6)
        Me.ntxtInversionCuotaDeducibleSRED.Name = "ntxtInversionCuotaDeducibleSRED"
        Me.ntxtInversionCuotaDeducibleSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionCuotaDeducibleSRED.TabIndex = 49
        Me.TryDataBinding(Me.ntxtInversionCuotaSoportadaSRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionCuotaSoportadaSRED", True))
        Me.ntxtInversionCuotaSoportadaSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionCuotaSoportadaSRED.Location = New System.Drawing.Point(509, 6)
        Me.ntxtInversionCuotaSoportadaSRED.Name = "ntxtInversionCuotaSoportadaSRED"
        Me.ntxtInversionCuotaSoportadaSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionCuotaSoportadaSRED.TabIndex = 48
        Me.TryDataBinding(Me.ntxtTotalDeducibleInversionBI, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleInversionBI", True))
        Me.ntxtTotalDeducibleInversionBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleInversionBI.Location = New System.Drawing.Point(237, 109)
        Me.ntxtTotalDeducibleInversionBI.Name = "ntxtTotalDeducibleInversionBI"
        Me.ntxtTotalDeducibleInversionBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleInversionBI.TabIndex = 47
        Me.Label14.Location = New System.Drawing.Point(407, 36)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 13)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "10%"
        Me.Label15.Location = New System.Drawing.Point(410, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(26, 13)
        Me.Label15.TabIndex = 45
        Me.Label15.Text = "4%"
        Me.TryDataBinding(Me.ntxtInversionBIOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionBIOtros", True))
        Me.ntxtInversionBIOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionBIOtros.Location = New System.Drawing.Point(237, 84)
        Me.ntxtInversionBIOtros.Name = "ntxtInversionBIOtros"
        Me.ntxtInversionBIOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionBIOtros.TabIndex = 44
        Me.TryDataBinding(Me.ntxtInversionBINOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionBINOR", True))
        Me.ntxtInversionBINOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionBINOR.Location = New System.Drawing.Point(237, 58)
        Me.ntxtInversionBINOR.Name = "ntxtInversionBINOR"
        Me.ntxtInversionBINOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionBINOR.TabIndex = 43
        Me.TryDataBinding(Me.ntxtInversionBIRED2, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionBIRED", True))
        Me.ntxtInversionBIRED2.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionBIRED2.Location = New System.Drawing.Point(237, 32)
        Me.ntxtInversionBIRED2.Name = "ntxtInversionBIRED2"
        Me.ntxtInversionBIRED2.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionBIRED2.TabIndex = 42
        Me.TryDataBinding(Me.ntxtInversionBIRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_InversionBISRED", True))
        Me.ntxtInversionBIRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtInversionBIRED.Location = New System.Drawing.Point(237, 6)
        Me.ntxtInversionBIRED.Name = "ntxtInversionBIRED"
        Me.ntxtInversionBIRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtInversionBIRED.TabIndex = 41
        Me.lblBienesInv.Location = New System.Drawing.Point(3, 62)
        Me.lblBienesInv.Name = "lblBienesInv"
        Me.lblBienesInv.Size = New System.Drawing.Size(119, 13)
        Me.lblBienesInv.TabIndex = 40
        Me.lblBienesInv.Text = "Bienes de inversion"
        Me.Panel74.Controls.Add(Me.Label8)
        Me.Panel74.Controls.Add(Me.Label9)
        Me.Panel74.Controls.Add(Me.ntxtTotalDeducibleGastoCuotaDeducible)
        Me.Panel74.Controls.Add(Me.ntxtGastoCuotaDeducibleOtros)
        Me.Panel74.Controls.Add(Me.ntxtGastoCuotaDeducibleNOR)
        Me.Panel74.Controls.Add(Me.ntxtGastoCuotaDeducibleRED)
        Me.Panel74.Controls.Add(Me.ntxtTotalDeducibleGastoCuotaSoportada)
        Me.Panel74.Controls.Add(Me.ntxtGastoCuotaSoportadaOtros)
        Me.Panel74.Controls.Add(Me.ntxtGastoCuotaSoportadaNOR)
        Me.Panel74.Controls.Add(Me.ntxtGastoCuotaSoportadaRED)
        Me.Panel74.Controls.Add(Me.ntxtGastoCuotaDeducibleSRED)
        Me.Panel74.Controls.Add(Me.ntxtGastoCuotaSoportadaSRED)
        Me.Panel74.Controls.Add(Me.ntxtTotalDeducibleGastoBI)
        Me.Panel74.Controls.Add(Me.Label10)
        Me.Panel74.Controls.Add(Me.Label11)
        Me.Panel74.Controls.Add(Me.ntxtGastoBIOtros)
        Me.Panel74.Controls.Add(Me.ntxtGastoBINOR)
        Me.Panel74.Controls.Add(Me.ntxtGastoBIRED2)
        Me.Panel74.Controls.Add(Me.ntxtGastoBIRED)
        Me.Panel74.Controls.Add(Me.lblGastos)
        Me.Panel74.Location = New System.Drawing.Point(13, 174)
        Me.Panel74.Name = "Panel74"
        Me.Panel74.Size = New System.Drawing.Size(804, 136)
        Me.Panel74.TabIndex = 1
        'Label8
        Me.Label8.Location = New System.Drawing.Point(403, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Otros"
        Me.Label9.Location = New System.Drawing.Point(407, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "21%"
        Me.TryDataBinding(Me.ntxtTotalDeducibleGastoCuotaDeducible, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleGastoCuotaDeducible", True))
        Me.ntxtTotalDeducibleGastoCuotaDeducible.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleGastoCuotaDeducible.Location = New System.Drawing.Point(682, 109)
        Me.ntxtTotalDeducibleGastoCuotaDeducible.Name = "ntxtTotalDeducibleGastoCuotaDeducible"
        Me.ntxtTotalDeducibleGastoCuotaDeducible.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleGastoCuotaDeducible.TabIndex = 37
        Me.TryDataBinding(Me.ntxtGastoCuotaDeducibleOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoCuotaDeducibleOtros", True))
        Me.ntxtGastoCuotaDeducibleOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoCuotaDeducibleOtros.Location = New System.Drawing.Point(682, 84)
        Me.ntxtGastoCuotaDeducibleOtros.Name = "ntxtGastoCuotaDeducibleOtros"
        Me.ntxtGastoCuotaDeducibleOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoCuotaDeducibleOtros.TabIndex = 36
        Me.TryDataBinding(Me.ntxtGastoCuotaDeducibleNOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoCuotaDeducibleNOR", True))
        Me.ntxtGastoCuotaDeducibleNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoCuotaDeducibleNOR.Location = New System.Drawing.Point(682, 58)
        Me.ntxtGastoCuotaDeducibleNOR.Name = "ntxtGastoCuotaDeducibleNOR"
        Me.ntxtGastoCuotaDeducibleNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoCuotaDeducibleNOR.TabIndex = 35
        Me.TryDataBinding(Me.ntxtGastoCuotaDeducibleRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoCuotaDeducibleRED", True))
        Me.ntxtGastoCuotaDeducibleRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoCuotaDeducibleRED.Location = New System.Drawing.Point(682, 32)
        Me.ntxtGastoCuotaDeducibleRED.Name = "ntxtGastoCuotaDeducibleRED"
        Me.ntxtGastoCuotaDeducibleRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoCuotaDeducibleRED.TabIndex = 34
        Me.TryDataBinding(Me.ntxtTotalDeducibleGastoCuotaSoportada, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleGastoCuotaSoportada", True))
        Me.ntxtTotalDeducibleGastoCuotaSoportada.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleGastoCuotaSoportada.Location = New System.Drawing.Point(509, 109)
        Me.ntxtTotalDeducibleGastoCuotaSoportada.Name = "ntxtTotalDeducibleGastoCuotaSoportada"
        Me.ntxtTotalDeducibleGastoCuotaSoportada.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleGastoCuotaSoportada.TabIndex = 33
        Me.TryDataBinding(Me.ntxtGastoCuotaSoportadaOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoCuotaSoportadaOtros", True))
        Me.ntxtGastoCuotaSoportadaOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoCuotaSoportadaOtros.Location = New System.Drawing.Point(509, 84)
        Me.ntxtGastoCuotaSoportadaOtros.Name = "ntxtGastoCuotaSoportadaOtros"
        Me.ntxtGastoCuotaSoportadaOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoCuotaSoportadaOtros.TabIndex = 32
        Me.TryDataBinding(Me.ntxtGastoCuotaSoportadaNOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoCuotaSoportadaNOR", True))
        Me.ntxtGastoCuotaSoportadaNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoCuotaSoportadaNOR.Location = New System.Drawing.Point(509, 58)
        Me.ntxtGastoCuotaSoportadaNOR.Name = "ntxtGastoCuotaSoportadaNOR"
        Me.ntxtGastoCuotaSoportadaNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoCuotaSoportadaNOR.TabIndex = 31
        Me.TryDataBinding(Me.ntxtGastoCuotaSoportadaRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoCuotaSoportadaRED", True))
        Me.ntxtGastoCuotaSoportadaRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoCuotaSoportadaRED.Location = New System.Drawing.Point(509, 32)
        Me.ntxtGastoCuotaSoportadaRED.Name = "ntxtGastoCuotaSoportadaRED"
        Me.ntxtGastoCuotaSoportadaRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoCuotaSoportadaRED.TabIndex = 30
        Me.TryDataBinding(Me.ntxtGastoCuotaDeducibleSRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoCuotaDeducibleSRED", True))
        Me.ntxtGastoCuotaDeducibleSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoCuotaDeducibleSRED.Location = New System.Drawing.Point(682, 6)
        Me.ntxtGastoCuotaDeducibleSRED.Name = "ntxtGastoCuotaDeducibleSRED"
        Me.ntxtGastoCuotaDeducibleSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoCuotaDeducibleSRED.TabIndex = 29
        Me.TryDataBinding(Me.ntxtGastoCuotaSoportadaSRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoCuotaSoportadaSRED", True))
        Me.ntxtGastoCuotaSoportadaSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoCuotaSoportadaSRED.Location = New System.Drawing.Point(509, 6)
        Me.ntxtGastoCuotaSoportadaSRED.Name = "ntxtGastoCuotaSoportadaSRED"
        Me.ntxtGastoCuotaSoportadaSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoCuotaSoportadaSRED.TabIndex = 28
        Me.TryDataBinding(Me.ntxtTotalDeducibleGastoBI, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleGastoBI", True))
        Me.ntxtTotalDeducibleGastoBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleGastoBI.Location = New System.Drawing.Point(237, 109)
        Me.ntxtTotalDeducibleGastoBI.Name = "ntxtTotalDeducibleGastoBI"
        Me.ntxtTotalDeducibleGastoBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleGastoBI.TabIndex = 27
        Me.Label10.Location = New System.Drawing.Point(407, 36)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 13)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "10%"
        Me.Label11.Location = New System.Drawing.Point(410, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 13)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "4%"
        Me.TryDataBinding(Me.ntxtGastoBIOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoBIOtros", True))
        Me.ntxtGastoBIOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoBIOtros.Location = New System.Drawing.Point(237, 84)
        Me.ntxtGastoBIOtros.Name = "ntxtGastoBIOtros"
        Me.ntxtGastoBIOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoBIOtros.TabIndex = 24
        Me.TryDataBinding(Me.ntxtGastoBINOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoBINOR", True))
        Me.ntxtGastoBINOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoBINOR.Location = New System.Drawing.Point(237, 58)
        Me.ntxtGastoBINOR.Name = "ntxtGastoBINOR"
        Me.ntxtGastoBINOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoBINOR.TabIndex = 23
        Me.TryDataBinding(Me.ntxtGastoBIRED2, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoBIRED", True))
        Me.ntxtGastoBIRED2.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoBIRED2.Location = New System.Drawing.Point(237, 32)
        Me.ntxtGastoBIRED2.Name = "ntxtGastoBIRED2"
        Me.ntxtGastoBIRED2.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoBIRED2.TabIndex = 22
        Me.TryDataBinding(Me.ntxtGastoBIRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_GastoBISRED", True))
        Me.ntxtGastoBIRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGastoBIRED.Location = New System.Drawing.Point(237, 6)
        Me.ntxtGastoBIRED.Name = "ntxtGastoBIRED"
        Me.ntxtGastoBIRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtGastoBIRED.TabIndex = 21
        Me.lblGastos.Location = New System.Drawing.Point(3, 62)
        Me.lblGastos.Name = "lblGastos"
        Me.lblGastos.Size = New System.Drawing.Size(46, 13)
        Me.lblGastos.TabIndex = 20
        Me.lblGastos.Text = "Gastos"
        Me.Panel73.Controls.Add(Me.Label7)
        Me.Panel73.Controls.Add(Me.Label6)
        Me.Panel73.Controls.Add(Me.ntxtTotalDeducibleCompraCuotaDeducible)
        Me.Panel73.Controls.Add(Me.ntxtCompraCuotaDeducibleOtros)
        Me.Panel73.Controls.Add(Me.ntxtCompraCuotaDeducibleNOR)
        Me.Panel73.Controls.Add(Me.ntxtCompraCuotaDeducibleRED)
        Me.Panel73.Controls.Add(Me.ntxtTotalDeducibleCompraCuotaSoportada)
        Me.Panel73.Controls.Add(Me.ntxtCompraCuotaSoportadaOtros)
        Me.Panel73.Controls.Add(Me.ntxtCompraCuotaSoportadaNOR)
        Me.Panel73.Controls.Add(Me.ntxtCompraCuotaSoportadaRED)
        Me.Panel73.Controls.Add(Me.ntxtCompraCuotaDeducibleSRED)
        Me.Panel73.Controls.Add(Me.ntxtCompraCuotaSoportadaSRED)
        Me.Panel73.Controls.Add(Me.NumericTextBox7)
        Me.Panel73.Controls.Add(Me.Label5)
        Me.Panel73.Controls.Add(Me.Label4)
        Me.Panel73.Controls.Add(Me.ntxtCompBIOtros)
        Me.Panel73.Controls.Add(Me.ntxtCompBINOR)
        Me.Panel73.Controls.Add(Me.ntxtCompBIRED)
        Me.Panel73.Controls.Add(Me.ntxtCompBISRED)
        Me.Panel73.Controls.Add(Me.lblCompBienCorr)
        Me.Panel73.Location = New System.Drawing.Point(13, 34)
        Me.Panel73.Name = "Panel73"
        Me.Panel73.Size = New System.Drawing.Size(804, 136)
        Me.Panel73.TabIndex = 0
        'Label7
        Me.Label7.Location = New System.Drawing.Point(404, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Otros"
        Me.Label6.Location = New System.Drawing.Point(407, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "21%"
        Me.TryDataBinding(Me.ntxtTotalDeducibleCompraCuotaDeducible, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleCompraCuotaDeducible", True))
        Me.ntxtTotalDeducibleCompraCuotaDeducible.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleCompraCuotaDeducible.Location = New System.Drawing.Point(682, 109)
        Me.ntxtTotalDeducibleCompraCuotaDeducible.Name = "ntxtTotalDeducibleCompraCuotaDeducible"
        Me.ntxtTotalDeducibleCompraCuotaDeducible.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleCompraCuotaDeducible.TabIndex = 17
        Me.TryDataBinding(Me.ntxtCompraCuotaDeducibleOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraCuotaDeducibleOtros", True))
        Me.ntxtCompraCuotaDeducibleOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompraCuotaDeducibleOtros.Location = New System.Drawing.Point(682, 84)
        Me.ntxtCompraCuotaDeducibleOtros.Name = "ntxtCompraCuotaDeducibleOtros"
        Me.ntxtCompraCuotaDeducibleOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompraCuotaDeducibleOtros.TabIndex = 16
        Me.TryDataBinding(Me.ntxtCompraCuotaDeducibleNOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraCuotaDeducibleNOR", True))
        Me.ntxtCompraCuotaDeducibleNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompraCuotaDeducibleNOR.Location = New System.Drawing.Point(682, 58)
        Me.ntxtCompraCuotaDeducibleNOR.Name = "ntxtCompraCuotaDeducibleNOR"
        Me.ntxtCompraCuotaDeducibleNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompraCuotaDeducibleNOR.TabIndex = 15
        Me.TryDataBinding(Me.ntxtCompraCuotaDeducibleRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraCuotaDeducibleRED", True))
        Me.ntxtCompraCuotaDeducibleRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompraCuotaDeducibleRED.Location = New System.Drawing.Point(682, 32)
        Me.ntxtCompraCuotaDeducibleRED.Name = "ntxtCompraCuotaDeducibleRED"
        Me.ntxtCompraCuotaDeducibleRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompraCuotaDeducibleRED.TabIndex = 14
        Me.TryDataBinding(Me.ntxtTotalDeducibleCompraCuotaSoportada, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleCompraCuotaSoportada", True))
        Me.ntxtTotalDeducibleCompraCuotaSoportada.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotalDeducibleCompraCuotaSoportada.Location = New System.Drawing.Point(509, 109)
        Me.ntxtTotalDeducibleCompraCuotaSoportada.Name = "ntxtTotalDeducibleCompraCuotaSoportada"
        Me.ntxtTotalDeducibleCompraCuotaSoportada.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotalDeducibleCompraCuotaSoportada.TabIndex = 13
        Me.TryDataBinding(Me.ntxtCompraCuotaSoportadaOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraCuotaSoportadaOtros", True))
        Me.ntxtCompraCuotaSoportadaOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompraCuotaSoportadaOtros.Location = New System.Drawing.Point(509, 84)
        Me.ntxtCompraCuotaSoportadaOtros.Name = "ntxtCompraCuotaSoportadaOtros"
        Me.ntxtCompraCuotaSoportadaOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompraCuotaSoportadaOtros.TabIndex = 12
        Me.TryDataBinding(Me.ntxtCompraCuotaSoportadaNOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraCuotaSoportadaNOR", True))
        Me.ntxtCompraCuotaSoportadaNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompraCuotaSoportadaNOR.Location = New System.Drawing.Point(509, 58)
        Me.ntxtCompraCuotaSoportadaNOR.Name = "ntxtCompraCuotaSoportadaNOR"
        Me.ntxtCompraCuotaSoportadaNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompraCuotaSoportadaNOR.TabIndex = 11
        Me.TryDataBinding(Me.ntxtCompraCuotaSoportadaRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraCuotaSoportadaRED", True))
        Me.ntxtCompraCuotaSoportadaRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompraCuotaSoportadaRED.Location = New System.Drawing.Point(509, 32)
        Me.ntxtCompraCuotaSoportadaRED.Name = "ntxtCompraCuotaSoportadaRED"
        Me.ntxtCompraCuotaSoportadaRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompraCuotaSoportadaRED.TabIndex = 10
        Me.TryDataBinding(Me.ntxtCompraCuotaDeducibleSRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraCuotaDeducibleSRED", True))
        Me.ntxtCompraCuotaDeducibleSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompraCuotaDeducibleSRED.Location = New System.Drawing.Point(682, 6)
        Me.ntxtCompraCuotaDeducibleSRED.Name = "ntxtCompraCuotaDeducibleSRED"
        Me.ntxtCompraCuotaDeducibleSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompraCuotaDeducibleSRED.TabIndex = 9
        Me.TryDataBinding(Me.ntxtCompraCuotaSoportadaSRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraCuotaSoportadaSRED", True))
        Me.ntxtCompraCuotaSoportadaSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompraCuotaSoportadaSRED.Location = New System.Drawing.Point(509, 6)
        Me.ntxtCompraCuotaSoportadaSRED.Name = "ntxtCompraCuotaSoportadaSRED"
        Me.ntxtCompraCuotaSoportadaSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompraCuotaSoportadaSRED.TabIndex = 8
        Me.TryDataBinding(Me.NumericTextBox7, New System.Windows.Forms.Binding("Text", Me, "TotalDeducibleCompraBI", True))
        Me.NumericTextBox7.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox7.Location = New System.Drawing.Point(237, 109)
        Me.NumericTextBox7.Name = "NumericTextBox7"
        Me.NumericTextBox7.Size = New System.Drawing.Size(100, 21)
        Me.NumericTextBox7.TabIndex = 7
        Me.Label5.Location = New System.Drawing.Point(407, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "10%"
        Me.Label4.Location = New System.Drawing.Point(410, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "4%"
        Me.TryDataBinding(Me.ntxtCompBIOtros, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraBIOtros", True))
        Me.ntxtCompBIOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompBIOtros.Location = New System.Drawing.Point(237, 84)
        Me.ntxtCompBIOtros.Name = "ntxtCompBIOtros"
        Me.ntxtCompBIOtros.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompBIOtros.TabIndex = 4
        Me.TryDataBinding(Me.ntxtCompBINOR, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraBINOR", True))
        Me.ntxtCompBINOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtCompBINOR.Location = New System.Drawing.Point(237, 58)
        Me.ntxtCompBINOR.Name = "ntxtCompBINOR"
        Me.ntxtCompBINOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtCompBINOR.TabIndex = 3
        Me.TryDataBinding(Me.ntxtCompBIRED, New System.Windows.Forms.Binding("Text", Me, "Deducible_CompraBIRED", True))
        Me.ntxtCompBIRED.DisabledBackColor = System.Drawing.Color.White
    End Sub


End Class
End Namespace
