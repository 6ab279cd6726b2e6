Partial Class ArticuloEstructura
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblToolTip As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents _lblArt_0 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PaintPnl As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents IDArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents DescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents mnuContext As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents mnuOpenArt1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenDisponib1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenPV1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenAV1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenFV1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenPC1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenAC1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenFC1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator6 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenOF1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator8 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenPautaFinal1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenPautaProc1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenPautaRecep1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenArt As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenDisponib As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenPV As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenAV As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenFV As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenPC As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenAC As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenFC As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenOF As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenPautaFinal As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenPautaProc As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpenPautaRecep As Janus.Windows.UI.CommandBars.UICommand

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ArticuloEstructura))
        Me.PaintPnl = New System.Windows.Forms.Panel
        Me.lblToolTip = New Cyrinex.Expertis.Engine.UI.Label
        Me._lblArt_0 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.IDArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.mnuOpenArt = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenArt")
        Me.mnuOpenDisponib = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenDisponib")
        Me.mnuOpenPV = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenPV")
        Me.mnuOpenAV = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenAV")
        Me.mnuOpenFV = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenFV")
        Me.mnuOpenPC = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenPC")
        Me.mnuOpenAC = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenAC")
        Me.mnuOpenFC = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenFC")
        Me.mnuOpenOF = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenOF")
        Me.mnuOpenPautaFinal = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenPautaFinal")
        Me.mnuOpenPautaProc = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenPautaProc")
        Me.mnuOpenPautaRecep = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenPautaRecep")
        Me.mnuContext = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.mnuOpenArt1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenArt")
        Me.mnuOpenDisponib1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenDisponib")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuOpenPV1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenPV")
        Me.mnuOpenAV1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenAV")
        Me.mnuOpenFV1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenFV")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuOpenPC1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenPC")
        Me.mnuOpenAC1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenAC")
        Me.mnuOpenFC1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenFC")
        Me.Separator6 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuOpenOF1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenOF")
        Me.Separator8 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuOpenPautaFinal1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenPautaFinal")
        Me.mnuOpenPautaProc1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenPautaProc")
        Me.mnuOpenPautaRecep1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOpenPautaRecep")
        Me.MainPanel.SuspendLayout()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PaintPnl.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.mnuContext, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Controls.Add(Me.PaintPnl)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(705, 352)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(713, 24)
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(651, 42)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuOpenArt, Me.mnuOpenDisponib, Me.mnuOpenPV, Me.mnuOpenAV, Me.mnuOpenFV, Me.mnuOpenPC, Me.mnuOpenAC, Me.mnuOpenFC, Me.mnuOpenOF, Me.mnuOpenPautaFinal, Me.mnuOpenPautaProc, Me.mnuOpenPautaRecep})
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.mnuContext})
        '
        'PaintPnl
        '
        Me.PaintPnl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PaintPnl.AutoScroll = True
        Me.PaintPnl.BackColor = System.Drawing.SystemColors.Window
        Me.PaintPnl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PaintPnl.Controls.Add(Me.lblToolTip)
        Me.PaintPnl.Controls.Add(Me._lblArt_0)
        Me.PaintPnl.Cursor = System.Windows.Forms.Cursors.Default
        Me.PaintPnl.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaintPnl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PaintPnl.Location = New System.Drawing.Point(0, 32)
        Me.PaintPnl.Name = "PaintPnl"
        Me.PaintPnl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PaintPnl.Size = New System.Drawing.Size(704, 320)
        Me.PaintPnl.TabIndex = 1
        Me.PaintPnl.TabStop = True
        '
        'lblToolTip
        '
        Me.lblToolTip.BackColor = System.Drawing.SystemColors.Info
        Me.lblToolTip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblToolTip.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblToolTip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblToolTip.Location = New System.Drawing.Point(184, 96)
        Me.lblToolTip.Name = "lblToolTip"
        Me.lblToolTip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblToolTip.Size = New System.Drawing.Size(133, 71)
        Me.lblToolTip.TabIndex = 3
        Me.lblToolTip.Text = "<ToolTip>"
        Me.lblToolTip.Visible = False
        '
        '_lblArt_0
        '
        Me._lblArt_0.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        Me._lblArt_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblArt_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblArt_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblArt_0.Location = New System.Drawing.Point(16, 8)
        Me._lblArt_0.Name = "_lblArt_0"
        Me._lblArt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblArt_0.Size = New System.Drawing.Size(89, 49)
        Me._lblArt_0.TabIndex = 2
        Me._lblArt_0.Text = "Label1"
        Me._lblArt_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblArt_0.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DescArticulo)
        Me.Panel1.Controls.Add(Me.IDArticulo)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(705, 32)
        Me.Panel1.TabIndex = 2
        '
        'DescArticulo
        '
        Me.TryDataBinding(Me.DescArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticulo"))
        Me.DescArticulo.Location = New System.Drawing.Point(200, 8)
        Me.DescArticulo.Name = "DescArticulo"
        Me.DescArticulo.Size = New System.Drawing.Size(480, 16)
        Me.DescArticulo.TabIndex = 1
        '
        'IDArticulo
        '
        Me.TryDataBinding(Me.IDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo"))
        Me.IDArticulo.Location = New System.Drawing.Point(8, 8)
        Me.IDArticulo.Name = "IDArticulo"
        Me.IDArticulo.Size = New System.Drawing.Size(176, 16)
        Me.IDArticulo.TabIndex = 0
        '
        'mnuOpenArt
        '
        Me.mnuOpenArt.Icon = CType(resources.GetObject("mnuOpenArt.Icon"), System.Drawing.Icon)
        Me.mnuOpenArt.Key = "mnuOpenArt"
        Me.mnuOpenArt.Name = "mnuOpenArt"
        Me.mnuOpenArt.Text = "Ver Artículo"
        '
        'mnuOpenDisponib
        '
        Me.mnuOpenDisponib.Icon = CType(resources.GetObject("mnuOpenDisponib.Icon"), System.Drawing.Icon)
        Me.mnuOpenDisponib.Key = "mnuOpenDisponib"
        Me.mnuOpenDisponib.Name = "mnuOpenDisponib"
        Me.mnuOpenDisponib.Text = "Disponibilidad"
        '
        'mnuOpenPV
        '
        Me.mnuOpenPV.Icon = CType(resources.GetObject("mnuOpenPV.Icon"), System.Drawing.Icon)
        Me.mnuOpenPV.Key = "mnuOpenPV"
        Me.mnuOpenPV.Name = "mnuOpenPV"
        Me.mnuOpenPV.Text = "Pedido de Venta"
        '
        'mnuOpenAV
        '
        Me.mnuOpenAV.Icon = CType(resources.GetObject("mnuOpenAV.Icon"), System.Drawing.Icon)
        Me.mnuOpenAV.Key = "mnuOpenAV"
        Me.mnuOpenAV.Name = "mnuOpenAV"
        Me.mnuOpenAV.Text = "Albarán de Venta"
        '
        'mnuOpenFV
        '
        Me.mnuOpenFV.Icon = CType(resources.GetObject("mnuOpenFV.Icon"), System.Drawing.Icon)
        Me.mnuOpenFV.Key = "mnuOpenFV"
        Me.mnuOpenFV.Name = "mnuOpenFV"
        Me.mnuOpenFV.Text = "Factura de Venta"
        '
        'mnuOpenPC
        '
        Me.mnuOpenPC.Icon = CType(resources.GetObject("mnuOpenPC.Icon"), System.Drawing.Icon)
        Me.mnuOpenPC.Key = "mnuOpenPC"
        Me.mnuOpenPC.Name = "mnuOpenPC"
        Me.mnuOpenPC.Text = "Pedido de Compra"
        '
        'mnuOpenAC
        '
        Me.mnuOpenAC.Icon = CType(resources.GetObject("mnuOpenAC.Icon"), System.Drawing.Icon)
        Me.mnuOpenAC.Key = "mnuOpenAC"
        Me.mnuOpenAC.Name = "mnuOpenAC"
        Me.mnuOpenAC.Text = "Albarán de Compra"
        '
        'mnuOpenFC
        '
        Me.mnuOpenFC.Icon = CType(resources.GetObject("mnuOpenFC.Icon"), System.Drawing.Icon)
        Me.mnuOpenFC.Key = "mnuOpenFC"
        Me.mnuOpenFC.Name = "mnuOpenFC"
        Me.mnuOpenFC.Text = "Factura de Compra"
        '
        'mnuOpenOF
        '
        Me.mnuOpenOF.Icon = CType(resources.GetObject("mnuOpenOF.Icon"), System.Drawing.Icon)
        Me.mnuOpenOF.Key = "mnuOpenOF"
        Me.mnuOpenOF.Name = "mnuOpenOF"
        Me.mnuOpenOF.Text = "Ordenes de Fabricación"
        '
        'mnuOpenPautaFinal
        '
        Me.mnuOpenPautaFinal.Icon = CType(resources.GetObject("mnuOpenPautaFinal.Icon"), System.Drawing.Icon)
        Me.mnuOpenPautaFinal.Key = "mnuOpenPautaFinal"
        Me.mnuOpenPautaFinal.Name = "mnuOpenPautaFinal"
        Me.mnuOpenPautaFinal.Text = "Pauta de Control Final"
        '
        'mnuOpenPautaProc
        '
        Me.mnuOpenPautaProc.Icon = CType(resources.GetObject("mnuOpenPautaProc.Icon"), System.Drawing.Icon)
        Me.mnuOpenPautaProc.Key = "mnuOpenPautaProc"
        Me.mnuOpenPautaProc.Name = "mnuOpenPautaProc"
        Me.mnuOpenPautaProc.Text = "Pauta de Proceso"
        '
        'mnuOpenPautaRecep
        '
        Me.mnuOpenPautaRecep.Icon = CType(resources.GetObject("mnuOpenPautaRecep.Icon"), System.Drawing.Icon)
        Me.mnuOpenPautaRecep.Key = "mnuOpenPautaRecep"
        Me.mnuOpenPautaRecep.Name = "mnuOpenPautaRecep"
        Me.mnuOpenPautaRecep.Text = "Pauta de Recepción"
        '
        'mnuContext
        '
        Me.mnuContext.CommandManager = Me.UiCommandManager1
        Me.mnuContext.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuOpenArt1, Me.mnuOpenDisponib1, Me.Separator4, Me.mnuOpenPV1, Me.mnuOpenAV1, Me.mnuOpenFV1, Me.Separator5, Me.mnuOpenPC1, Me.mnuOpenAC1, Me.mnuOpenFC1, Me.Separator6, Me.mnuOpenOF1, Me.Separator8, Me.mnuOpenPautaFinal1, Me.mnuOpenPautaProc1, Me.mnuOpenPautaRecep1})
        Me.mnuContext.Key = "mnuContext"
        '
        'mnuOpenArt1
        '
        Me.mnuOpenArt1.Key = "mnuOpenArt"
        Me.mnuOpenArt1.Name = "mnuOpenArt1"
        '
        'mnuOpenDisponib1
        '
        Me.mnuOpenDisponib1.Key = "mnuOpenDisponib"
        Me.mnuOpenDisponib1.Name = "mnuOpenDisponib1"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'mnuOpenPV1
        '
        Me.mnuOpenPV1.Key = "mnuOpenPV"
        Me.mnuOpenPV1.Name = "mnuOpenPV1"
        '
        'mnuOpenAV1
        '
        Me.mnuOpenAV1.Key = "mnuOpenAV"
        Me.mnuOpenAV1.Name = "mnuOpenAV1"
        '
        'mnuOpenFV1
        '
        Me.mnuOpenFV1.Key = "mnuOpenFV"
        Me.mnuOpenFV1.Name = "mnuOpenFV1"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator5.Key = "Separator"
        Me.Separator5.Name = "Separator5"
        '
        'mnuOpenPC1
        '
        Me.mnuOpenPC1.Key = "mnuOpenPC"
        Me.mnuOpenPC1.Name = "mnuOpenPC1"
        '
        'mnuOpenAC1
        '
        Me.mnuOpenAC1.Key = "mnuOpenAC"
        Me.mnuOpenAC1.Name = "mnuOpenAC1"
        '
        'mnuOpenFC1
        '
        Me.mnuOpenFC1.Key = "mnuOpenFC"
        Me.mnuOpenFC1.Name = "mnuOpenFC1"
        '
        'Separator6
        '
        Me.Separator6.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator6.Key = "Separator"
        Me.Separator6.Name = "Separator6"
        '
        'mnuOpenOF1
        '
        Me.mnuOpenOF1.Key = "mnuOpenOF"
        Me.mnuOpenOF1.Name = "mnuOpenOF1"
        '
        'Separator8
        '
        Me.Separator8.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator8.Key = "Separator"
        Me.Separator8.Name = "Separator8"
        '
        'mnuOpenPautaFinal1
        '
        Me.mnuOpenPautaFinal1.Key = "mnuOpenPautaFinal"
        Me.mnuOpenPautaFinal1.Name = "mnuOpenPautaFinal1"
        '
        'mnuOpenPautaProc1
        '
        Me.mnuOpenPautaProc1.Key = "mnuOpenPautaProc"
        Me.mnuOpenPautaProc1.Name = "mnuOpenPautaProc1"
        '
        'mnuOpenPautaRecep1
        '
        Me.mnuOpenPautaRecep1.Key = "mnuOpenPautaRecep"
        Me.mnuOpenPautaRecep1.Name = "mnuOpenPautaRecep1"
        '
        'ArticuloEstructura
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(713, 452)
        Me.EntityName = "Articulo"
        Me.Name = "ArticuloEstructura"
        Me.NavigationFields = "IDArticulo"
        Me.ViewName = "tbMaestroArticulo"
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PaintPnl.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.mnuContext, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
