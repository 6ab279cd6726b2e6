<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfoPreFactura
    Inherits Cyrinex.Lornezo.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInfoPreFactura))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tlbMain = New System.Windows.Forms.ToolStrip
        Me.tbbExportar = New System.Windows.Forms.ToolStripButton
        Me.tbbTemplates = New System.Windows.Forms.ToolStripButton
        Me.tbbChart = New System.Windows.Forms.ToolStripSplitButton
        Me.VisualizarGraficoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tbbHTML = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tbbPrint = New System.Windows.Forms.ToolStripButton
        Me.tbbConfigPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tbbExit = New System.Windows.Forms.ToolStripButton
        Me.grdData = New Janus.Windows.GridEX.GridEX
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.tlbMain.SuspendLayout()
        CType(Me.grdData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        '
        'tlbMain
        '
        Me.tlbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbbExportar, Me.tbbTemplates, Me.tbbChart, Me.tbbHTML, Me.ToolStripSeparator2, Me.tbbPrint, Me.tbbConfigPrint, Me.ToolStripSeparator4, Me.tbbExit})
        Me.tlbMain.Location = New System.Drawing.Point(0, 0)
        Me.tlbMain.Name = "tlbMain"
        Me.tlbMain.Size = New System.Drawing.Size(880, 25)
        Me.tlbMain.TabIndex = 0
        '
        'tbbExportar
        '
        Me.tbbExportar.Image = CType(resources.GetObject("tbbExportar.Image"), System.Drawing.Image)
        Me.tbbExportar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tbbExportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbbExportar.Name = "tbbExportar"
        Me.tbbExportar.Size = New System.Drawing.Size(23, 22)
        Me.tbbExportar.Text = "Exportar"
        Me.tbbExportar.ToolTipText = "Exportar"
        '
        'tbbTemplates
        '
        Me.tbbTemplates.Image = CType(resources.GetObject("tbbTemplates.Image"), System.Drawing.Image)
        Me.tbbTemplates.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tbbTemplates.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbbTemplates.Name = "tbbTemplates"
        Me.tbbTemplates.Size = New System.Drawing.Size(23, 22)
        Me.tbbTemplates.Text = "Templates"
        Me.tbbTemplates.ToolTipText = "Templates"
        '
        'tbbChart
        '
        Me.tbbChart.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VisualizarGraficoToolStripMenuItem})
        Me.tbbChart.Image = CType(resources.GetObject("tbbChart.Image"), System.Drawing.Image)
        Me.tbbChart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbbChart.Name = "tbbChart"
        Me.tbbChart.Size = New System.Drawing.Size(32, 22)
        Me.tbbChart.Text = "Gráfico"
        Me.tbbChart.ToolTipText = "Gráfico"
        '
        'VisualizarGraficoToolStripMenuItem
        '
        Me.VisualizarGraficoToolStripMenuItem.Image = CType(resources.GetObject("VisualizarGraficoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VisualizarGraficoToolStripMenuItem.Name = "VisualizarGraficoToolStripMenuItem"
        Me.VisualizarGraficoToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.VisualizarGraficoToolStripMenuItem.Text = "Visualizar gráfico"
        '
        'tbbHTML
        '
        Me.tbbHTML.Image = CType(resources.GetObject("tbbHTML.Image"), System.Drawing.Image)
        Me.tbbHTML.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tbbHTML.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbbHTML.Name = "tbbHTML"
        Me.tbbHTML.Size = New System.Drawing.Size(23, 22)
        Me.tbbHTML.Text = "Generar HTML"
        Me.tbbHTML.ToolTipText = "Generar HTML"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tbbPrint
        '
        Me.tbbPrint.Image = CType(resources.GetObject("tbbPrint.Image"), System.Drawing.Image)
        Me.tbbPrint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tbbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbbPrint.Name = "tbbPrint"
        Me.tbbPrint.Size = New System.Drawing.Size(23, 22)
        Me.tbbPrint.Text = "Imprimir"
        Me.tbbPrint.ToolTipText = "Imprimir"
        '
        'tbbConfigPrint
        '
        Me.tbbConfigPrint.Image = CType(resources.GetObject("tbbConfigPrint.Image"), System.Drawing.Image)
        Me.tbbConfigPrint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tbbConfigPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbbConfigPrint.Name = "tbbConfigPrint"
        Me.tbbConfigPrint.Size = New System.Drawing.Size(23, 22)
        Me.tbbConfigPrint.Text = "Configurar impresora"
        Me.tbbConfigPrint.ToolTipText = "Configurar impresora"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tbbExit
        '
        Me.tbbExit.Image = CType(resources.GetObject("tbbExit.Image"), System.Drawing.Image)
        Me.tbbExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tbbExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbbExit.Name = "tbbExit"
        Me.tbbExit.Size = New System.Drawing.Size(23, 22)
        Me.tbbExit.Text = "Salir"
        Me.tbbExit.ToolTipText = "Salir"
        '
        'grdData
        '
        Me.grdData.ColumnAutoSizeMode = Janus.Windows.GridEX.ColumnAutoSizeMode.DisplayedCellsAndHeader
        Me.grdData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdData.DynamicFiltering = True
        Me.grdData.FocusStyle = Janus.Windows.GridEX.FocusStyle.None
        Me.grdData.HighlightCellsOnHeader = True
        Me.grdData.Location = New System.Drawing.Point(0, 25)
        Me.grdData.Name = "grdData"
        Me.grdData.RecordNavigator = True
        Me.grdData.SelectionFormatStyle.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdData.SelectionFormatStyle.Inherit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdData.SelectionFormatStyle.ProcessInheritedAttributes = False
        Me.grdData.TabIndex = 3
        Me.grdData.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[True]
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 25)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(880, 3)
        Me.Splitter1.TabIndex = 9
        Me.Splitter1.TabStop = False
        '
        'frmInfoPreFactura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(880, 473)
        Me.Controls.Add(Me.grdData)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.tlbMain)
        Me.Name = "frmInfoPreFactura"
        Me.Text = "Preparador de facturación"
        Me.tlbMain.ResumeLayout(False)
        Me.tlbMain.PerformLayout()
        CType(Me.grdData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents grdData As Janus.Windows.GridEX.GridEX
    Public WithEvents tlbMain As System.Windows.Forms.ToolStrip
    Public WithEvents tbbExportar As System.Windows.Forms.ToolStripButton
    Public WithEvents tbbTemplates As System.Windows.Forms.ToolStripButton
    Public WithEvents tbbHTML As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents tbbPrint As System.Windows.Forms.ToolStripButton
    Public WithEvents tbbConfigPrint As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents tbbExit As System.Windows.Forms.ToolStripButton
    Public WithEvents tbbChart As System.Windows.Forms.ToolStripSplitButton
    Public WithEvents VisualizarGraficoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents Splitter1 As System.Windows.Forms.Splitter
End Class
