Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIDepositosNave
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cbxIDNave As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblNave As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDDepositoDesde As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDepositoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDepositoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDDepositoHasta As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxTipoDeposito As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTipoDeposito As Cyrinex.Expertis.Engine.UI.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxIDNave_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxIDDepositoDesde_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxIDDepositoHasta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxTipoDeposito_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIDepositosNave))
        Me.cbxIDNave = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblNave = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDDepositoDesde = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblDepositoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDepositoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDDepositoHasta = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxTipoDeposito = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoDeposito = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxIDNave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDDepositoDesde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDDepositoHasta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTipoDeposito, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblTipoDeposito)
        Me.FilterPanel.Controls.Add(Me.cbxTipoDeposito)
        Me.FilterPanel.Controls.Add(Me.lblDepositoHasta)
        Me.FilterPanel.Controls.Add(Me.cbxIDDepositoHasta)
        Me.FilterPanel.Controls.Add(Me.lblDepositoDesde)
        Me.FilterPanel.Controls.Add(Me.cbxIDDepositoDesde)
        Me.FilterPanel.Controls.Add(Me.lblNave)
        Me.FilterPanel.Controls.Add(Me.cbxIDNave)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 317)
        Me.FilterPanel.Size = New System.Drawing.Size(848, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(848, 317)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDNave", "bdgNave", "IDNave")})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "BdgDeposito"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 3
        Me.Grid.KeyField = "IDDeposito"
        Me.Grid.Size = New System.Drawing.Size(848, 317)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vBdgCIDepositosNave"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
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
        Me.MainPanel.Size = New System.Drawing.Size(848, 421)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(848, 421)
        '
        'cbxIDNave
        '
        cbxIDNave_DesignTimeLayout.LayoutString = resources.GetString("cbxIDNave_DesignTimeLayout.LayoutString")
        Me.cbxIDNave.DesignTimeLayout = cbxIDNave_DesignTimeLayout
        Me.cbxIDNave.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDNave.DisplayMember = "IDNave"
        Me.cbxIDNave.EntityName = "BdgNave"
        Me.cbxIDNave.Location = New System.Drawing.Point(81, 24)
        Me.cbxIDNave.Name = "cbxIDNave"
        Me.cbxIDNave.PrimaryDataFields = "IDNave"
        Me.cbxIDNave.SecondaryDataFields = "IDNave"
        Me.cbxIDNave.SelectedIndex = -1
        Me.cbxIDNave.SelectedItem = Nothing
        Me.cbxIDNave.Size = New System.Drawing.Size(111, 21)
        Me.cbxIDNave.TabIndex = 1
        Me.cbxIDNave.ValueMember = "IDNave"
        Me.cbxIDNave.ViewName = "tbBdgNave"
        '
        'lblNave
        '
        Me.lblNave.Location = New System.Drawing.Point(7, 26)
        Me.lblNave.Name = "lblNave"
        Me.lblNave.Size = New System.Drawing.Size(36, 13)
        Me.lblNave.TabIndex = 4
        Me.lblNave.Text = "Nave"
        '
        'cbxIDDepositoDesde
        '
        cbxIDDepositoDesde_DesignTimeLayout.LayoutString = resources.GetString("cbxIDDepositoDesde_DesignTimeLayout.LayoutString")
        Me.cbxIDDepositoDesde.DesignTimeLayout = cbxIDDepositoDesde_DesignTimeLayout
        Me.cbxIDDepositoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDDepositoDesde.DisplayMember = "IDDeposito"
        Me.cbxIDDepositoDesde.EntityName = "BdgDeposito"
        Me.cbxIDDepositoDesde.Location = New System.Drawing.Point(296, 24)
        Me.cbxIDDepositoDesde.Name = "cbxIDDepositoDesde"
        Me.cbxIDDepositoDesde.PrimaryDataFields = "IDDeposito"
        Me.cbxIDDepositoDesde.SecondaryDataFields = "IDDeposito"
        Me.cbxIDDepositoDesde.SelectedIndex = -1
        Me.cbxIDDepositoDesde.SelectedItem = Nothing
        Me.cbxIDDepositoDesde.Size = New System.Drawing.Size(113, 21)
        Me.cbxIDDepositoDesde.TabIndex = 2
        Me.cbxIDDepositoDesde.ValueMember = "IDDeposito"
        Me.cbxIDDepositoDesde.ViewName = "tbBdgdeposito"
        '
        'lblDepositoDesde
        '
        Me.lblDepositoDesde.Location = New System.Drawing.Point(208, 26)
        Me.lblDepositoDesde.Name = "lblDepositoDesde"
        Me.lblDepositoDesde.Size = New System.Drawing.Size(83, 13)
        Me.lblDepositoDesde.TabIndex = 6
        Me.lblDepositoDesde.Text = "Deposito > ="
        '
        'lblDepositoHasta
        '
        Me.lblDepositoHasta.Location = New System.Drawing.Point(424, 26)
        Me.lblDepositoHasta.Name = "lblDepositoHasta"
        Me.lblDepositoHasta.Size = New System.Drawing.Size(83, 13)
        Me.lblDepositoHasta.TabIndex = 8
        Me.lblDepositoHasta.Text = "Deposito < ="
        '
        'cbxIDDepositoHasta
        '
        cbxIDDepositoHasta_DesignTimeLayout.LayoutString = resources.GetString("cbxIDDepositoHasta_DesignTimeLayout.LayoutString")
        Me.cbxIDDepositoHasta.DesignTimeLayout = cbxIDDepositoHasta_DesignTimeLayout
        Me.cbxIDDepositoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDDepositoHasta.DisplayMember = "IDDeposito"
        Me.cbxIDDepositoHasta.EntityName = "BdgDeposito"
        Me.cbxIDDepositoHasta.Location = New System.Drawing.Point(512, 24)
        Me.cbxIDDepositoHasta.Name = "cbxIDDepositoHasta"
        Me.cbxIDDepositoHasta.PrimaryDataFields = "IDDeposito"
        Me.cbxIDDepositoHasta.SecondaryDataFields = "IDDeposito"
        Me.cbxIDDepositoHasta.SelectedIndex = -1
        Me.cbxIDDepositoHasta.SelectedItem = Nothing
        Me.cbxIDDepositoHasta.Size = New System.Drawing.Size(113, 21)
        Me.cbxIDDepositoHasta.TabIndex = 3
        Me.cbxIDDepositoHasta.ValueMember = "IDDeposito"
        Me.cbxIDDepositoHasta.ViewName = "tbBdgdeposito"
        '
        'cbxTipoDeposito
        '
        cbxTipoDeposito_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoDeposito_DesignTimeLayout.LayoutString")
        Me.cbxTipoDeposito.DesignTimeLayout = cbxTipoDeposito_DesignTimeLayout
        Me.cbxTipoDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoDeposito.Location = New System.Drawing.Point(730, 24)
        Me.cbxTipoDeposito.Name = "cbxTipoDeposito"
        Me.cbxTipoDeposito.SelectedIndex = -1
        Me.cbxTipoDeposito.SelectedItem = Nothing
        Me.cbxTipoDeposito.Size = New System.Drawing.Size(112, 21)
        Me.cbxTipoDeposito.TabIndex = 4
        '
        'lblTipoDeposito
        '
        Me.lblTipoDeposito.Location = New System.Drawing.Point(640, 26)
        Me.lblTipoDeposito.Name = "lblTipoDeposito"
        Me.lblTipoDeposito.Size = New System.Drawing.Size(85, 13)
        Me.lblTipoDeposito.TabIndex = 11
        Me.lblTipoDeposito.Text = "Tipo Depósito"
        '
        'BdgCIDepositosNave
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(856, 509)
        Me.EntityName = "BdgDeposito"
        Me.KeyField = "IDDeposito"
        Me.Name = "BdgCIDepositosNave"
        Me.ViewName = "vBdgCIDepositosNave"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxIDNave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDDepositoDesde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDDepositoHasta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTipoDeposito, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
