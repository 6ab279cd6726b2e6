Partial Class CIFichDUA
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents AdvFactura As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFactura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GrdFactCompLinea As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GrdFactCompBI As Cyrinex.Expertis.Engine.UI.Grid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIFichDUA))
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GrdFactCompLinea_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GrdFactCompBI_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.LblFactura = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvFactura = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.GrdFactCompLinea = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.GrdFactCompBI = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.GrdFactCompLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdFactCompBI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvFactura)
        Me.FilterPanel.Controls.Add(Me.LblFactura)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 418)
        Me.FilterPanel.Size = New System.Drawing.Size(672, 56)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.GrdFactCompLinea)
        Me.CIMntoGridPanel.Controls.Add(Me.GrdFactCompBI)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(672, 418)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.GrdFactCompBI, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.GrdFactCompLinea, 0)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Grid.AlternatingColors = True
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Top
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(672, 104)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'UiCommandManager1
        '
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(316, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(672, 474)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(672, 474)
        '
        'LblFactura
        '
        Me.LblFactura.Location = New System.Drawing.Point(8, 24)
        Me.LblFactura.Name = "LblFactura"
        Me.LblFactura.Size = New System.Drawing.Size(48, 13)
        Me.LblFactura.TabIndex = 0
        Me.LblFactura.Text = "Factura"
        Me.LblFactura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvFactura
        '
        Me.AdvFactura.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFactura.DisplayField = "NFactura"
        Me.AdvFactura.EntityName = "FacturaCompraCabecera"
        Me.AdvFactura.Location = New System.Drawing.Point(64, 24)
        Me.AdvFactura.Name = "AdvFactura"
        Me.AdvFactura.SecondaryDataFields = "IDFactura"
        Me.AdvFactura.Size = New System.Drawing.Size(168, 23)
        Me.AdvFactura.TabIndex = 1
        '
        'GrdFactCompLinea
        '
        Me.GrdFactCompLinea.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdFactCompLinea.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdFactCompLinea.AlternatingColors = True
        GrdFactCompLinea_DesignTimeLayout.LayoutString = resources.GetString("GrdFactCompLinea_DesignTimeLayout.LayoutString")
        Me.GrdFactCompLinea.DesignTimeLayout = GrdFactCompLinea_DesignTimeLayout
        Me.GrdFactCompLinea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdFactCompLinea.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdFactCompLinea.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdFactCompLinea.EntityName = Nothing
        Me.GrdFactCompLinea.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdFactCompLinea.Location = New System.Drawing.Point(0, 104)
        Me.GrdFactCompLinea.Name = "GrdFactCompLinea"
        Me.GrdFactCompLinea.PrimaryDataFields = Nothing
        Me.GrdFactCompLinea.SecondaryDataFields = Nothing
        Me.GrdFactCompLinea.Size = New System.Drawing.Size(672, 146)
        Me.GrdFactCompLinea.TabIndex = 1
        Me.GrdFactCompLinea.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdFactCompLinea.ViewName = Nothing
        '
        'GrdFactCompBI
        '
        Me.GrdFactCompBI.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NFacturaImportacion", "FacturaCompraCabecera", "NFactura", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFactura", "IDFacturaImportacion")}), "AdvFacturaCompraImportacion")})
        Me.GrdFactCompBI.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdFactCompBI.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdFactCompBI.AlternatingColors = True
        GrdFactCompBI_DesignTimeLayout.LayoutString = resources.GetString("GrdFactCompBI_DesignTimeLayout.LayoutString")
        Me.GrdFactCompBI.DesignTimeLayout = GrdFactCompBI_DesignTimeLayout
        Me.GrdFactCompBI.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GrdFactCompBI.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdFactCompBI.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdFactCompBI.EntityName = ""
        Me.GrdFactCompBI.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdFactCompBI.Location = New System.Drawing.Point(0, 250)
        Me.GrdFactCompBI.Name = "GrdFactCompBI"
        Me.GrdFactCompBI.PrimaryDataFields = Nothing
        Me.GrdFactCompBI.SecondaryDataFields = Nothing
        Me.GrdFactCompBI.Size = New System.Drawing.Size(672, 168)
        Me.GrdFactCompBI.TabIndex = 2
        Me.GrdFactCompBI.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdFactCompBI.ViewName = Nothing
        '
        'CIFichDUA
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(680, 562)
        Me.Name = "CIFichDUA"
        Me.Text = "CIFichDUA"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.GrdFactCompLinea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdFactCompBI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
