Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoOT

    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    'NOTA: el siguiente procedimiento es exigido por el Diseñador de Windows Forms
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()

        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoOT))
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column4.ButtonImage")
        Dim JanusLayoutReference2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column6.ButtonImage")
        Dim JanusLayoutReference3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column8.ButtonImage")
        Dim JanusLayoutReference4 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim JanusLayoutReference5 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.ButtonImage")
        Dim JanusLayoutReference6 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.ButtonImage")
        Dim JanusLayoutReference7 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        '
        'FraEstadoFactura
        '
        Me.FraEstadoFactura.Controls.Add(Me.chkFacturable)
        Me.FraEstadoFactura.Location = New System.Drawing.Point(568, 81)
        Me.FraEstadoFactura.Name = "FraEstadoFactura"
        Me.FraEstadoFactura.Size = New System.Drawing.Size(240, 72)
        Me.FraEstadoFactura.TabIndex = 37
        Me.FraEstadoFactura.TabStop = False

        '
        'cboEstadoFactura
        '
        Me.TryDataBinding(Me.cboEstadoFactura, New System.Windows.Forms.Binding("Value", Me, "EstadoFactura", True))
        GridEXLayout1.LayoutString = resources.GetString("cboEstadoFactura_DesignTimeLayout.LayoutString")
        Me.cboEstadoFactura.DesignTimeLayout = GridEXLayout1
        Me.cboEstadoFactura.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstadoFactura.Location = New System.Drawing.Point(104, 43)
        Me.cboEstadoFactura.Name = "cboEstadoFactura"
        Me.cboEstadoFactura.SelectedIndex = -1
        Me.cboEstadoFactura.SelectedItem = Nothing
        Me.cboEstadoFactura.Size = New System.Drawing.Size(128, 21)
        Me.cboEstadoFactura.TabIndex = 39
        '
        'lblEstadoFactura
        '
        Me.lblEstadoFactura.Location = New System.Drawing.Point(11, 44)
        Me.lblEstadoFactura.Name = "lblEstadoFactura"
        Me.lblEstadoFactura.Size = New System.Drawing.Size(90, 13)
        Me.lblEstadoFactura.TabIndex = 1
        Me.lblEstadoFactura.Text = "Estado Factura"
        '
        'chkFacturable
        '
        Me.TryDataBinding(Me.chkFacturable, New System.Windows.Forms.Binding("BindableValue", Me, "Facturable", True))
        Me.chkFacturable.Location = New System.Drawing.Point(11, 16)
        Me.chkFacturable.Name = "chkFacturable"
        Me.chkFacturable.Size = New System.Drawing.Size(104, 16)
        Me.chkFacturable.TabIndex = 38
        Me.chkFacturable.Text = "Facturable"
        '
        'TabPageResumen
        '
        Me.TabPageResumen.Controls.Add(Me.LblPrev)
        Me.TabPageResumen.Controls.Add(Me.LblImpReal)
        Me.TabPageResumen.Controls.Add(Me.lblHorasReal)
        Me.TabPageResumen.Controls.Add(Me.lblTotalParadaImpRes)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalGastosReal)
        Me.TabPageResumen.Controls.Add(Me.lblTotalMatRes)
        Me.TabPageResumen.Controls.Add(Me.LblReal)
        Me.TabPageResumen.Controls.Add(Me.Line1)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalMODPrev)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalMODHorasPrev)
        Me.TabPageResumen.Controls.Add(Me.lblTotalGastosRes)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalParadaHorasReal)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalParadaReal)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalContrataHorasReal)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalPrev)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalHorasPrev)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalParadaPrev)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalParadaHorasPrev)
        Me.TabPageResumen.Controls.Add(Me.lblTotalRes)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalReal)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalHorasReal)
        Me.TabPageResumen.Controls.Add(Me.lblHorasPrev)
        Me.TabPageResumen.Controls.Add(Me.lblImpPrev)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalContrataHorasPrev)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalContrataPrev)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalMatPrev)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalMatReal)
        Me.TabPageResumen.Controls.Add(Me.lblTotalContrataRes)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalGastosPrev)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalMODHorasReal)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalMODReal)
        Me.TabPageResumen.Controls.Add(Me.nbxTotalContrataReal)
        Me.TabPageResumen.Controls.Add(Me.lblTotalMODRes)
        Me.TabPageResumen.Key = "Resumen"
        Me.TabPageResumen.Location = New System.Drawing.Point(1, 21)
        Me.TabPageResumen.Name = "TabPageResumen"
        Me.TabPageResumen.Size = New System.Drawing.Size(819, 378)
        Me.TabPageResumen.TabStop = True
        Me.TabPageResumen.Text = "Resumen"
        '
        'LblPrev
        '
        Me.LblPrev.AutoSize = False
        Me.LblPrev.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPrev.Location = New System.Drawing.Point(220, 84)
        Me.LblPrev.Name = "LblPrev"
        Me.LblPrev.Size = New System.Drawing.Size(217, 21)
        Me.LblPrev.TabIndex = 89
        Me.LblPrev.Text = "Previsto"
        Me.LblPrev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblImpReal
        '
        Me.LblImpReal.AutoSize = False
        Me.LblImpReal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblImpReal.Location = New System.Drawing.Point(460, 108)
        Me.LblImpReal.Name = "LblImpReal"
        Me.LblImpReal.Size = New System.Drawing.Size(105, 21)
        Me.LblImpReal.TabIndex = 88
        Me.LblImpReal.Text = "Importe"
        Me.LblImpReal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHorasReal
        '
        Me.lblHorasReal.AutoSize = False
        Me.lblHorasReal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHorasReal.Location = New System.Drawing.Point(572, 108)
        Me.lblHorasReal.Name = "lblHorasReal"
        Me.lblHorasReal.Size = New System.Drawing.Size(105, 21)
        Me.lblHorasReal.TabIndex = 87
        Me.lblHorasReal.Text = "Horas"
        Me.lblHorasReal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalParadaImpRes
        '
        Me.lblTotalParadaImpRes.Location = New System.Drawing.Point(141, 232)
        Me.lblTotalParadaImpRes.Name = "lblTotalParadaImpRes"
        Me.lblTotalParadaImpRes.Size = New System.Drawing.Size(47, 13)
        Me.lblTotalParadaImpRes.TabIndex = 114
        Me.lblTotalParadaImpRes.Text = "Parada"
        '
        'nbxTotalGastosReal
        '
        Me.nbxTotalGastosReal.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalGastosReal.Enabled = False
        Me.nbxTotalGastosReal.Location = New System.Drawing.Point(460, 205)
        Me.nbxTotalGastosReal.Name = "nbxTotalGastosReal"
        Me.nbxTotalGastosReal.ReadOnly = True
        Me.nbxTotalGastosReal.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalGastosReal.TabIndex = 95
        Me.nbxTotalGastosReal.TabStop = False
        '
        'lblTotalMatRes
        '
        Me.lblTotalMatRes.Location = New System.Drawing.Point(141, 184)
        Me.lblTotalMatRes.Name = "lblTotalMatRes"
        Me.lblTotalMatRes.Size = New System.Drawing.Size(52, 13)
        Me.lblTotalMatRes.TabIndex = 116
        Me.lblTotalMatRes.Text = "Material"
        '
        'LblReal
        '
        Me.LblReal.AutoSize = False
        Me.LblReal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblReal.Location = New System.Drawing.Point(460, 84)
        Me.LblReal.Name = "LblReal"
        Me.LblReal.Size = New System.Drawing.Size(217, 21)
        Me.LblReal.TabIndex = 90
        Me.LblReal.Text = "Real"
        Me.LblReal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Line1
        '
        Me.Line1.Location = New System.Drawing.Point(140, 253)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(536, 3)
        Me.Line1.TabIndex = 91
        '
        'nbxTotalMODPrev
        '
        Me.nbxTotalMODPrev.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalMODPrev.Enabled = False
        Me.nbxTotalMODPrev.Location = New System.Drawing.Point(220, 133)
        Me.nbxTotalMODPrev.Name = "nbxTotalMODPrev"
        Me.nbxTotalMODPrev.ReadOnly = True
        Me.nbxTotalMODPrev.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalMODPrev.TabIndex = 111
        Me.nbxTotalMODPrev.TabStop = False
        '
        'nbxTotalMODHorasPrev
        '
        Me.nbxTotalMODHorasPrev.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalMODHorasPrev.Enabled = False
        Me.nbxTotalMODHorasPrev.Location = New System.Drawing.Point(332, 133)
        Me.nbxTotalMODHorasPrev.Name = "nbxTotalMODHorasPrev"
        Me.nbxTotalMODHorasPrev.ReadOnly = True
        Me.nbxTotalMODHorasPrev.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalMODHorasPrev.TabIndex = 110
        Me.nbxTotalMODHorasPrev.TabStop = False
        '
        'lblTotalGastosRes
        '
        Me.lblTotalGastosRes.Location = New System.Drawing.Point(141, 208)
        Me.lblTotalGastosRes.Name = "lblTotalGastosRes"
        Me.lblTotalGastosRes.Size = New System.Drawing.Size(46, 13)
        Me.lblTotalGastosRes.TabIndex = 115
        Me.lblTotalGastosRes.Text = "Gastos"
        '
        'nbxTotalParadaHorasReal
        '
        Me.nbxTotalParadaHorasReal.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalParadaHorasReal.Enabled = False
        Me.nbxTotalParadaHorasReal.Location = New System.Drawing.Point(572, 229)
        Me.nbxTotalParadaHorasReal.Name = "nbxTotalParadaHorasReal"
        Me.nbxTotalParadaHorasReal.ReadOnly = True
        Me.nbxTotalParadaHorasReal.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalParadaHorasReal.TabIndex = 96
        Me.nbxTotalParadaHorasReal.TabStop = False
        '
        'nbxTotalParadaReal
        '
        Me.nbxTotalParadaReal.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalParadaReal.Enabled = False
        Me.nbxTotalParadaReal.Location = New System.Drawing.Point(460, 229)
        Me.nbxTotalParadaReal.Name = "nbxTotalParadaReal"
        Me.nbxTotalParadaReal.ReadOnly = True
        Me.nbxTotalParadaReal.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalParadaReal.TabIndex = 97
        Me.nbxTotalParadaReal.TabStop = False
        '
        'nbxTotalContrataHorasReal
        '
        Me.nbxTotalContrataHorasReal.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalContrataHorasReal.Enabled = False
        Me.nbxTotalContrataHorasReal.Location = New System.Drawing.Point(572, 157)
        Me.nbxTotalContrataHorasReal.Name = "nbxTotalContrataHorasReal"
        Me.nbxTotalContrataHorasReal.ReadOnly = True
        Me.nbxTotalContrataHorasReal.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalContrataHorasReal.TabIndex = 92
        Me.nbxTotalContrataHorasReal.TabStop = False
        '
        'nbxTotalPrev
        '
        Me.nbxTotalPrev.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalPrev.Enabled = False
        Me.nbxTotalPrev.ForeColor = System.Drawing.Color.Red
        Me.nbxTotalPrev.Location = New System.Drawing.Point(220, 261)
        Me.nbxTotalPrev.Name = "nbxTotalPrev"
        Me.nbxTotalPrev.ReadOnly = True
        Me.nbxTotalPrev.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalPrev.TabIndex = 107
        Me.nbxTotalPrev.TabStop = False
        '
        'nbxTotalHorasPrev
        '
        Me.nbxTotalHorasPrev.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalHorasPrev.Enabled = False
        Me.nbxTotalHorasPrev.ForeColor = System.Drawing.Color.Red
        Me.nbxTotalHorasPrev.Location = New System.Drawing.Point(332, 261)
        Me.nbxTotalHorasPrev.Name = "nbxTotalHorasPrev"
        Me.nbxTotalHorasPrev.ReadOnly = True
        Me.nbxTotalHorasPrev.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalHorasPrev.TabIndex = 106
        Me.nbxTotalHorasPrev.TabStop = False
        '
        'nbxTotalParadaPrev
        '
        Me.nbxTotalParadaPrev.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalParadaPrev.Enabled = False
        Me.nbxTotalParadaPrev.Location = New System.Drawing.Point(220, 229)
        Me.nbxTotalParadaPrev.Name = "nbxTotalParadaPrev"
        Me.nbxTotalParadaPrev.ReadOnly = True
        Me.nbxTotalParadaPrev.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalParadaPrev.TabIndex = 105
        Me.nbxTotalParadaPrev.TabStop = False
        '
        'nbxTotalParadaHorasPrev
        '
        Me.nbxTotalParadaHorasPrev.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalParadaHorasPrev.Enabled = False
        Me.nbxTotalParadaHorasPrev.Location = New System.Drawing.Point(332, 229)
        Me.nbxTotalParadaHorasPrev.Name = "nbxTotalParadaHorasPrev"
        Me.nbxTotalParadaHorasPrev.ReadOnly = True
        Me.nbxTotalParadaHorasPrev.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalParadaHorasPrev.TabIndex = 104
        Me.nbxTotalParadaHorasPrev.TabStop = False
        '
        'lblTotalRes
        '
        Me.lblTotalRes.Location = New System.Drawing.Point(141, 264)
        Me.lblTotalRes.Name = "lblTotalRes"
        Me.lblTotalRes.Size = New System.Drawing.Size(34, 13)
        Me.lblTotalRes.TabIndex = 113
        Me.lblTotalRes.Text = "Total"
        '
        'nbxTotalReal
        '
        Me.nbxTotalReal.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalReal.Enabled = False
        Me.nbxTotalReal.ForeColor = System.Drawing.Color.Red
        Me.nbxTotalReal.Location = New System.Drawing.Point(460, 261)
        Me.nbxTotalReal.Name = "nbxTotalReal"
        Me.nbxTotalReal.ReadOnly = True
        Me.nbxTotalReal.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalReal.TabIndex = 99
        Me.nbxTotalReal.TabStop = False
        '
        'nbxTotalHorasReal
        '
        Me.nbxTotalHorasReal.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalHorasReal.Enabled = False
        Me.nbxTotalHorasReal.ForeColor = System.Drawing.Color.Red
        Me.nbxTotalHorasReal.Location = New System.Drawing.Point(572, 261)
        Me.nbxTotalHorasReal.Name = "nbxTotalHorasReal"
        Me.nbxTotalHorasReal.ReadOnly = True
        Me.nbxTotalHorasReal.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalHorasReal.TabIndex = 98
        Me.nbxTotalHorasReal.TabStop = False
        '
        'lblHorasPrev
        '
        Me.lblHorasPrev.AutoSize = False
        Me.lblHorasPrev.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHorasPrev.Location = New System.Drawing.Point(332, 108)
        Me.lblHorasPrev.Name = "lblHorasPrev"
        Me.lblHorasPrev.Size = New System.Drawing.Size(105, 21)
        Me.lblHorasPrev.TabIndex = 85
        Me.lblHorasPrev.Text = "Horas"
        Me.lblHorasPrev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblImpPrev
        '
        Me.lblImpPrev.AutoSize = False
        Me.lblImpPrev.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblImpPrev.Location = New System.Drawing.Point(220, 108)
        Me.lblImpPrev.Name = "lblImpPrev"
        Me.lblImpPrev.Size = New System.Drawing.Size(105, 21)
        Me.lblImpPrev.TabIndex = 86
        Me.lblImpPrev.Text = "Importe"
        Me.lblImpPrev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'nbxTotalContrataHorasPrev
        '
        Me.nbxTotalContrataHorasPrev.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalContrataHorasPrev.Enabled = False
        Me.nbxTotalContrataHorasPrev.Location = New System.Drawing.Point(332, 157)
        Me.nbxTotalContrataHorasPrev.Name = "nbxTotalContrataHorasPrev"
        Me.nbxTotalContrataHorasPrev.ReadOnly = True
        Me.nbxTotalContrataHorasPrev.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalContrataHorasPrev.TabIndex = 100
        Me.nbxTotalContrataHorasPrev.TabStop = False
        '
        'nbxTotalContrataPrev
        '
        Me.nbxTotalContrataPrev.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalContrataPrev.Enabled = False
        Me.nbxTotalContrataPrev.Location = New System.Drawing.Point(220, 157)
        Me.nbxTotalContrataPrev.Name = "nbxTotalContrataPrev"
        Me.nbxTotalContrataPrev.ReadOnly = True
        Me.nbxTotalContrataPrev.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalContrataPrev.TabIndex = 101
        Me.nbxTotalContrataPrev.TabStop = False
        '
        'nbxTotalMatPrev
        '
        Me.nbxTotalMatPrev.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalMatPrev.Enabled = False
        Me.nbxTotalMatPrev.Location = New System.Drawing.Point(220, 181)
        Me.nbxTotalMatPrev.Name = "nbxTotalMatPrev"
        Me.nbxTotalMatPrev.ReadOnly = True
        Me.nbxTotalMatPrev.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalMatPrev.TabIndex = 102
        Me.nbxTotalMatPrev.TabStop = False
        '
        'nbxTotalMatReal
        '
        Me.nbxTotalMatReal.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalMatReal.Enabled = False
        Me.nbxTotalMatReal.Location = New System.Drawing.Point(460, 181)
        Me.nbxTotalMatReal.Name = "nbxTotalMatReal"
        Me.nbxTotalMatReal.ReadOnly = True
        Me.nbxTotalMatReal.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalMatReal.TabIndex = 94
        Me.nbxTotalMatReal.TabStop = False
        '
        'lblTotalContrataRes
        '
        Me.lblTotalContrataRes.Location = New System.Drawing.Point(141, 160)
        Me.lblTotalContrataRes.Name = "lblTotalContrataRes"
        Me.lblTotalContrataRes.Size = New System.Drawing.Size(57, 13)
        Me.lblTotalContrataRes.TabIndex = 117
        Me.lblTotalContrataRes.Text = "Contrata"
        '
        'nbxTotalGastosPrev
        '
        Me.nbxTotalGastosPrev.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalGastosPrev.Enabled = False
        Me.nbxTotalGastosPrev.Location = New System.Drawing.Point(220, 205)
        Me.nbxTotalGastosPrev.Name = "nbxTotalGastosPrev"
        Me.nbxTotalGastosPrev.ReadOnly = True
        Me.nbxTotalGastosPrev.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalGastosPrev.TabIndex = 103
        Me.nbxTotalGastosPrev.TabStop = False
        '
        'nbxTotalMODHorasReal
        '
        Me.nbxTotalMODHorasReal.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalMODHorasReal.Enabled = False
        Me.nbxTotalMODHorasReal.Location = New System.Drawing.Point(572, 133)
        Me.nbxTotalMODHorasReal.Name = "nbxTotalMODHorasReal"
        Me.nbxTotalMODHorasReal.ReadOnly = True
        Me.nbxTotalMODHorasReal.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalMODHorasReal.TabIndex = 108
        Me.nbxTotalMODHorasReal.TabStop = False
        '
        'nbxTotalMODReal
        '
        Me.nbxTotalMODReal.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalMODReal.Enabled = False
        Me.nbxTotalMODReal.Location = New System.Drawing.Point(460, 133)
        Me.nbxTotalMODReal.Name = "nbxTotalMODReal"
        Me.nbxTotalMODReal.ReadOnly = True
        Me.nbxTotalMODReal.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalMODReal.TabIndex = 109
        Me.nbxTotalMODReal.TabStop = False
        '
        'nbxTotalContrataReal
        '
        Me.nbxTotalContrataReal.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalContrataReal.Enabled = False
        Me.nbxTotalContrataReal.Location = New System.Drawing.Point(460, 157)
        Me.nbxTotalContrataReal.Name = "nbxTotalContrataReal"
        Me.nbxTotalContrataReal.ReadOnly = True
        Me.nbxTotalContrataReal.Size = New System.Drawing.Size(105, 21)
        Me.nbxTotalContrataReal.TabIndex = 93
        Me.nbxTotalContrataReal.TabStop = False
        '
        'lblTotalMODRes
        '
        Me.lblTotalMODRes.Location = New System.Drawing.Point(141, 136)
        Me.lblTotalMODRes.Name = "lblTotalMODRes"
        Me.lblTotalMODRes.Size = New System.Drawing.Size(69, 13)
        Me.lblTotalMODRes.TabIndex = 112
        Me.lblTotalMODRes.Text = "Mano Obra"
        '
        'TabPagePrevistos
        '
        Me.TabPagePrevistos.Controls.Add(Me.TabPrevistos)
        Me.TabPagePrevistos.Key = "Previstos"
        Me.TabPagePrevistos.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePrevistos.Name = "TabPagePrevistos"
        Me.TabPagePrevistos.Size = New System.Drawing.Size(819, 378)
        Me.TabPagePrevistos.TabStop = True
        Me.TabPagePrevistos.Text = "Previstos"
        '
        'TabPrevistos
        '
        Me.TabPrevistos.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabPrevistos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPrevistos.Location = New System.Drawing.Point(0, 0)
        Me.TabPrevistos.Name = "TabPrevistos"
        Me.TabPrevistos.Size = New System.Drawing.Size(819, 378)
        Me.TabPrevistos.TabIndex = 0
        Me.TabPrevistos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagePrevistoMOD, Me.TabPagePrevistoMaterial, Me.TabPagePrevistoContrata, Me.TabPagePrevistoGasto})
        Me.TabPrevistos.TabStripAlignment = CType(2, Janus.Windows.UI.Tab.TabStripAlignment)
        Me.TabPrevistos.UseThemes = True
        '
        'TabPagePrevistoMOD
        '
        Me.TabPagePrevistoMOD.Controls.Add(Me.GridManoObra)
        Me.TabPagePrevistoMOD.Controls.Add(Me.FraTotalMOD)
        Me.TabPagePrevistoMOD.Key = "PrevistosMOD"
        Me.TabPagePrevistoMOD.Location = New System.Drawing.Point(1, 1)
        Me.TabPagePrevistoMOD.Name = "TabPagePrevistoMOD"
        Me.TabPagePrevistoMOD.Size = New System.Drawing.Size(796, 376)
        Me.TabPagePrevistoMOD.TabStop = True
        Me.TabPagePrevistoMOD.Text = "M.O.D."
        '
        'GridManoObra
        '
        Me.GridManoObra.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCategoria", "Categoria", "IDCategoria", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDCategoria", "IDCategoria"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCategoria", "DescCategoria")}), "tbMaestroCategoria"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOficio", "Oficio", "IDOficio", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOficio", "IDOficio"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOficio", "DescOficio")}), "tbMaestroOficio"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDHora", "Hora", "IDHora", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDHora", "IDHora"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescHora", "DescHora")}), "tbMaestroHora")})
        GridEXLayout3.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1, JanusLayoutReference2, JanusLayoutReference3, JanusLayoutReference4})
        JanusLayoutReference1.Instance = CType(resources.GetObject("GridManoObra_DesignTimeLayout_Reference_0.Instance"), Object)
        JanusLayoutReference2.Instance = CType(resources.GetObject("GridManoObra_DesignTimeLayout_Reference_1.Instance"), Object)
        JanusLayoutReference3.Instance = CType(resources.GetObject("GridManoObra_DesignTimeLayout_Reference_2.Instance"), Object)
        JanusLayoutReference4.Instance = CType(resources.GetObject("GridManoObra_DesignTimeLayout_Reference_3.Instance"), Object)
        GridEXLayout3.LayoutString = resources.GetString("GridManoObra_DesignTimeLayout.LayoutString")
        Me.GridManoObra.DesignTimeLayout = GridEXLayout3
        Me.GridManoObra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridManoObra.EnterKeyBehavior = CType(1, Janus.Windows.GridEX.EnterKeyBehavior)
        Me.GridManoObra.EntityName = "MntoOTPrevLinea"
        Me.GridManoObra.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridManoObra.FrozenColumns = 4
        Me.GridManoObra.ImageList = Me.ImageList1
        Me.GridManoObra.Location = New System.Drawing.Point(0, 0)
        Me.GridManoObra.Name = "GridManoObra"
        Me.GridManoObra.PrimaryDataFields = "IDOT"
        Me.GridManoObra.SecondaryDataFields = "IDOT"
        Me.GridManoObra.Size = New System.Drawing.Size(796, 312)
        Me.GridManoObra.TabIndex = 41
        Me.GridManoObra.ViewName = "vFrmMntoOTMod"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(1, "users3_preferences.ico")
        Me.ImageList1.Images.SetKeyName(2, "BarCode.ico")
        Me.ImageList1.Images.SetKeyName(3, "cubes_yellow.ico")
        '
        'FraTotalMOD
        '
        Me.FraTotalMOD.Controls.Add(Me.nbxGridMODImp)
        Me.FraTotalMOD.Controls.Add(Me.nbxGridMODImpParada)
        Me.FraTotalMOD.Controls.Add(Me.nbxGridMODHoras)
        Me.FraTotalMOD.Controls.Add(Me.nbxGridMOD)
        Me.FraTotalMOD.Controls.Add(Me.nbxGridMODParada)
        Me.FraTotalMOD.Controls.Add(Me.lblTotalOperario)
        Me.FraTotalMOD.Controls.Add(Me.lblTotalParada)
        Me.FraTotalMOD.Controls.Add(Me.lblTotalImpParada)
        Me.FraTotalMOD.Controls.Add(Me.lblTotalMODImp)
        Me.FraTotalMOD.Controls.Add(Me.lblTotalMOD)
        Me.FraTotalMOD.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraTotalMOD.Location = New System.Drawing.Point(0, 312)
        Me.FraTotalMOD.Name = "FraTotalMOD"
        Me.FraTotalMOD.Size = New System.Drawing.Size(796, 64)
        Me.FraTotalMOD.TabIndex = 40
        Me.FraTotalMOD.TabStop = False
        Me.FraTotalMOD.Text = "Totales"
        '
        'nbxGridMODImp
        '
        Me.nbxGridMODImp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nbxGridMODImp.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridMODImp.Enabled = False
        Me.nbxGridMODImp.Location = New System.Drawing.Point(568, 35)
        Me.nbxGridMODImp.Name = "nbxGridMODImp"
        Me.nbxGridMODImp.ReadOnly = True
        Me.nbxGridMODImp.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridMODImp.TabIndex = 37
        Me.nbxGridMODImp.TabStop = False
        '
        'nbxGridMODImpParada
        '
        Me.nbxGridMODImpParada.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nbxGridMODImpParada.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridMODImpParada.Enabled = False
        Me.nbxGridMODImpParada.Location = New System.Drawing.Point(456, 35)
        Me.nbxGridMODImpParada.Name = "nbxGridMODImpParada"
        Me.nbxGridMODImpParada.ReadOnly = True
        Me.nbxGridMODImpParada.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridMODImpParada.TabIndex = 35
        Me.nbxGridMODImpParada.TabStop = False
        '
        'nbxGridMODHoras
        '
        Me.nbxGridMODHoras.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nbxGridMODHoras.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridMODHoras.Enabled = False
        Me.nbxGridMODHoras.Location = New System.Drawing.Point(232, 35)
        Me.nbxGridMODHoras.Name = "nbxGridMODHoras"
        Me.nbxGridMODHoras.ReadOnly = True
        Me.nbxGridMODHoras.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridMODHoras.TabIndex = 32
        Me.nbxGridMODHoras.TabStop = False
        '
        'nbxGridMOD
        '
        Me.nbxGridMOD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nbxGridMOD.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridMOD.Enabled = False
        Me.nbxGridMOD.Location = New System.Drawing.Point(680, 35)
        Me.nbxGridMOD.Name = "nbxGridMOD"
        Me.nbxGridMOD.ReadOnly = True
        Me.nbxGridMOD.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridMOD.TabIndex = 22
        Me.nbxGridMOD.TabStop = False
        '
        'nbxGridMODParada
        '
        Me.nbxGridMODParada.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nbxGridMODParada.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridMODParada.Enabled = False
        Me.nbxGridMODParada.Location = New System.Drawing.Point(344, 35)
        Me.nbxGridMODParada.Name = "nbxGridMODParada"
        Me.nbxGridMODParada.ReadOnly = True
        Me.nbxGridMODParada.Size = New System.Drawing.Size(109, 21)
        Me.nbxGridMODParada.TabIndex = 31
        Me.nbxGridMODParada.TabStop = False
        '
        'lblTotalOperario
        '
        Me.lblTotalOperario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalOperario.AutoSize = False
        Me.lblTotalOperario.Location = New System.Drawing.Point(232, 16)
        Me.lblTotalOperario.Name = "lblTotalOperario"
        Me.lblTotalOperario.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalOperario.TabIndex = 22
        Me.lblTotalOperario.Text = "Tiempo Operario"
        Me.lblTotalOperario.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalParada
        '
        Me.lblTotalParada.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalParada.AutoSize = False
        Me.lblTotalParada.Location = New System.Drawing.Point(344, 16)
        Me.lblTotalParada.Name = "lblTotalParada"
        Me.lblTotalParada.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalParada.TabIndex = 33
        Me.lblTotalParada.Text = "Tiempo Parada"
        Me.lblTotalParada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalImpParada
        '
        Me.lblTotalImpParada.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalImpParada.AutoSize = False
        Me.lblTotalImpParada.Location = New System.Drawing.Point(456, 16)
        Me.lblTotalImpParada.Name = "lblTotalImpParada"
        Me.lblTotalImpParada.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalImpParada.TabIndex = 36
        Me.lblTotalImpParada.Text = "Importe Parada"
        Me.lblTotalImpParada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalMODImp
        '
        Me.lblTotalMODImp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalMODImp.AutoSize = False
        Me.lblTotalMODImp.Location = New System.Drawing.Point(568, 16)
        Me.lblTotalMODImp.Name = "lblTotalMODImp"
        Me.lblTotalMODImp.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalMODImp.TabIndex = 38
        Me.lblTotalMODImp.Text = "Mano Obra"
        Me.lblTotalMODImp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalMOD
        '
        Me.lblTotalMOD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalMOD.AutoSize = False
        Me.lblTotalMOD.Location = New System.Drawing.Point(680, 16)
        Me.lblTotalMOD.Name = "lblTotalMOD"
        Me.lblTotalMOD.Size = New System.Drawing.Size(109, 17)
        Me.lblTotalMOD.TabIndex = 34
        Me.lblTotalMOD.Text = "Total"
        Me.lblTotalMOD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPagePrevistoMaterial
        '
        Me.TabPagePrevistoMaterial.Controls.Add(Me.GridMateriales)
        Me.TabPagePrevistoMaterial.Controls.Add(Me.FraTotalMaterial)
        Me.TabPagePrevistoMaterial.Key = "PrevistosMateriales"
        Me.TabPagePrevistoMaterial.Location = New System.Drawing.Point(1, 1)
        Me.TabPagePrevistoMaterial.Name = "TabPagePrevistoMaterial"
        Me.TabPagePrevistoMaterial.Size = New System.Drawing.Size(796, 376)
        Me.TabPagePrevistoMaterial.TabStop = True
        Me.TabPagePrevistoMaterial.Text = "Materiales"
        '
        'GridMateriales
        '
        Me.GridMateriales.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDArticulo", "IDArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("PrecioEstandarA", "TasaPrevMatA"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("PrecioEstandarB", "TasaPrevMatB")}), "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdProveedor", "Proveedor", "IdProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDProveedor", "IdProveedor"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor")}), "tbMaestroProveedor")})
        GridEXLayout2.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference5, JanusLayoutReference6, JanusLayoutReference7})
        JanusLayoutReference5.Instance = CType(resources.GetObject("GridMateriales_DesignTimeLayout_Reference_0.Instance"), Object)
        JanusLayoutReference6.Instance = CType(resources.GetObject("GridMateriales_DesignTimeLayout_Reference_1.Instance"), Object)
        JanusLayoutReference7.Instance = CType(resources.GetObject("GridMateriales_DesignTimeLayout_Reference_2.Instance"), Object)
        GridEXLayout2.LayoutString = resources.GetString("GridMateriales_DesignTimeLayout.LayoutString")
        Me.GridMateriales.DesignTimeLayout = GridEXLayout2
        Me.GridMateriales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMateriales.EditorsControlStyle.ButtonAppearance = CType(0, Janus.Windows.GridEX.ButtonAppearance)
        Me.GridMateriales.EnterKeyBehavior = CType(1, Janus.Windows.GridEX.EnterKeyBehavior)
        Me.GridMateriales.EntityName = "MntoOTPrevLinea"
        Me.GridMateriales.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridMateriales.FrozenColumns = 4
        Me.GridMateriales.ImageList = Me.ImageList1
        Me.GridMateriales.Location = New System.Drawing.Point(0, 0)
        Me.GridMateriales.Name = "GridMateriales"
        Me.GridMateriales.PrimaryDataFields = "IDOT"

    End Sub

#End Region

End Class
