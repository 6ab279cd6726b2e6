Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIGestionEntradasVino
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbAnalisisPendiente_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbDepositoPendiente_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIGestionEntradasVino))
        Me.lblFwiIDProveedorH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDProveedorD = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDProveedorH = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwiIDProveedorD = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiFechaH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiFechaD = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FwiFechaD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiNEntradaH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiNEntradaD = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiNEntradaH = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiNEntradaD = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAnalisisPdte = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbAnalisisPendiente = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblDeptPdte = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbDepositoPendiente = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.AdvSYNOLORReceptor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblSYNOLOR = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cmbAnalisisPendiente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDepositoPendiente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvSYNOLORReceptor)
        Me.FilterPanel.Controls.Add(Me.lblSYNOLOR)
        Me.FilterPanel.Controls.Add(Me.lblDeptPdte)
        Me.FilterPanel.Controls.Add(Me.cmbDepositoPendiente)
        Me.FilterPanel.Controls.Add(Me.lblAnalisisPdte)
        Me.FilterPanel.Controls.Add(Me.cmbAnalisisPendiente)
        Me.FilterPanel.Controls.Add(Me.lblFwiNEntradaH)
        Me.FilterPanel.Controls.Add(Me.lblFwiNEntradaD)
        Me.FilterPanel.Controls.Add(Me.FwiNEntradaH)
        Me.FilterPanel.Controls.Add(Me.FwiNEntradaD)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaH)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaD)
        Me.FilterPanel.Controls.Add(Me.FwiFechaH)
        Me.FilterPanel.Controls.Add(Me.FwiFechaD)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDProveedorH)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDProveedorD)
        Me.FilterPanel.Controls.Add(Me.FwiIDProveedorH)
        Me.FilterPanel.Controls.Add(Me.FwiIDProveedorD)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 328)
        Me.FilterPanel.Size = New System.Drawing.Size(699, 108)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(699, 328)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "BdgEntradaVino"
        Me.Grid.KeyField = "NEntrada"
        Me.Grid.Size = New System.Drawing.Size(699, 328)
        Me.Grid.ViewName = "frmBdgCIEntradaVino"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(699, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(699, 436)
        '
        'lblFwiIDProveedorH
        '
        Me.lblFwiIDProveedorH.Location = New System.Drawing.Point(228, 51)
        Me.lblFwiIDProveedorH.Name = "lblFwiIDProveedorH"
        Me.lblFwiIDProveedorH.Size = New System.Drawing.Size(88, 13)
        Me.lblFwiIDProveedorH.TabIndex = 27
        Me.lblFwiIDProveedorH.Text = "Proveedor <="
        '
        'lblFwiIDProveedorD
        '
        Me.lblFwiIDProveedorD.Location = New System.Drawing.Point(228, 27)
        Me.lblFwiIDProveedorD.Name = "lblFwiIDProveedorD"
        Me.lblFwiIDProveedorD.Size = New System.Drawing.Size(88, 13)
        Me.lblFwiIDProveedorD.TabIndex = 28
        Me.lblFwiIDProveedorD.Text = "Proveedor >="
        '
        'FwiIDProveedorH
        '
        Me.FwiIDProveedorH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedorH.EntityName = "Proveedor"
        Me.FwiIDProveedorH.Location = New System.Drawing.Point(319, 45)
        Me.FwiIDProveedorH.Name = "FwiIDProveedorH"
        Me.FwiIDProveedorH.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedorH.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedorH.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDProveedorH.TabIndex = 5
        Me.FwiIDProveedorH.ViewName = "tbMaestroProveedor"
        '
        'FwiIDProveedorD
        '
        Me.FwiIDProveedorD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedorD.EntityName = "Proveedor"
        Me.FwiIDProveedorD.Location = New System.Drawing.Point(319, 21)
        Me.FwiIDProveedorD.Name = "FwiIDProveedorD"
        Me.FwiIDProveedorD.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedorD.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedorD.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDProveedorD.TabIndex = 4
        Me.FwiIDProveedorD.ViewName = "tbMaestroProveedor"
        '
        'lblFwiFechaH
        '
        Me.lblFwiFechaH.Location = New System.Drawing.Point(452, 51)
        Me.lblFwiFechaH.Name = "lblFwiFechaH"
        Me.lblFwiFechaH.Size = New System.Drawing.Size(62, 13)
        Me.lblFwiFechaH.TabIndex = 29
        Me.lblFwiFechaH.Text = "Fecha <="
        '
        'lblFwiFechaD
        '
        Me.lblFwiFechaD.Location = New System.Drawing.Point(452, 27)
        Me.lblFwiFechaD.Name = "lblFwiFechaD"
        Me.lblFwiFechaD.Size = New System.Drawing.Size(62, 13)
        Me.lblFwiFechaD.TabIndex = 32
        Me.lblFwiFechaD.Text = "Fecha >="
        '
        'FwiFechaH
        '
        Me.FwiFechaH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaH.Location = New System.Drawing.Point(543, 47)
        Me.FwiFechaH.Name = "FwiFechaH"
        Me.FwiFechaH.Size = New System.Drawing.Size(96, 21)
        Me.FwiFechaH.TabIndex = 8
        '
        'FwiFechaD
        '
        Me.FwiFechaD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaD.Location = New System.Drawing.Point(543, 23)
        Me.FwiFechaD.Name = "FwiFechaD"
        Me.FwiFechaD.Size = New System.Drawing.Size(96, 21)
        Me.FwiFechaD.TabIndex = 7
        Me.FwiFechaD.Tag = ""
        '
        'lblFwiNEntradaH
        '
        Me.lblFwiNEntradaH.Location = New System.Drawing.Point(27, 51)
        Me.lblFwiNEntradaH.Name = "lblFwiNEntradaH"
        Me.lblFwiNEntradaH.Size = New System.Drawing.Size(73, 13)
        Me.lblFwiNEntradaH.TabIndex = 35
        Me.lblFwiNEntradaH.Text = "Entrada <="
        '
        'lblFwiNEntradaD
        '
        Me.lblFwiNEntradaD.Location = New System.Drawing.Point(27, 27)
        Me.lblFwiNEntradaD.Name = "lblFwiNEntradaD"
        Me.lblFwiNEntradaD.Size = New System.Drawing.Size(73, 13)
        Me.lblFwiNEntradaD.TabIndex = 36
        Me.lblFwiNEntradaD.Text = "Entrada >="
        '
        'FwiNEntradaH
        '
        Me.FwiNEntradaH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNEntradaH.Location = New System.Drawing.Point(114, 47)
        Me.FwiNEntradaH.Name = "FwiNEntradaH"
        Me.FwiNEntradaH.Size = New System.Drawing.Size(88, 21)
        Me.FwiNEntradaH.TabIndex = 2
        '
        'FwiNEntradaD
        '
        Me.FwiNEntradaD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNEntradaD.Location = New System.Drawing.Point(114, 23)
        Me.FwiNEntradaD.Name = "FwiNEntradaD"
        Me.FwiNEntradaD.Size = New System.Drawing.Size(88, 21)
        Me.FwiNEntradaD.TabIndex = 1
        '
        'lblAnalisisPdte
        '
        Me.lblAnalisisPdte.Location = New System.Drawing.Point(27, 76)
        Me.lblAnalisisPdte.Name = "lblAnalisisPdte"
        Me.lblAnalisisPdte.Size = New System.Drawing.Size(83, 13)
        Me.lblAnalisisPdte.TabIndex = 40
        Me.lblAnalisisPdte.Text = "Análisis Pdte."
        '
        'cmbAnalisisPendiente
        '
        cmbAnalisisPendiente_DesignTimeLayout.LayoutString = resources.GetString("cmbAnalisisPendiente_DesignTimeLayout.LayoutString")
        Me.cmbAnalisisPendiente.DesignTimeLayout = cmbAnalisisPendiente_DesignTimeLayout
        Me.cmbAnalisisPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.cmbAnalisisPendiente.Location = New System.Drawing.Point(114, 72)
        Me.cmbAnalisisPendiente.Name = "cmbAnalisisPendiente"
        Me.cmbAnalisisPendiente.SelectedIndex = -1
        Me.cmbAnalisisPendiente.SelectedItem = Nothing
        Me.cmbAnalisisPendiente.Size = New System.Drawing.Size(88, 21)
        Me.cmbAnalisisPendiente.TabIndex = 3
        '
        'lblDeptPdte
        '
        Me.lblDeptPdte.Location = New System.Drawing.Point(228, 76)
        Me.lblDeptPdte.Name = "lblDeptPdte"
        Me.lblDeptPdte.Size = New System.Drawing.Size(90, 13)
        Me.lblDeptPdte.TabIndex = 42
        Me.lblDeptPdte.Text = "Depósito Pdte."
        '
        'cmbDepositoPendiente
        '
        cmbDepositoPendiente_DesignTimeLayout.LayoutString = resources.GetString("cmbDepositoPendiente_DesignTimeLayout.LayoutString")
        Me.cmbDepositoPendiente.DesignTimeLayout = cmbDepositoPendiente_DesignTimeLayout
        Me.cmbDepositoPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.cmbDepositoPendiente.Location = New System.Drawing.Point(319, 72)
        Me.cmbDepositoPendiente.Name = "cmbDepositoPendiente"
        Me.cmbDepositoPendiente.SelectedIndex = -1
        Me.cmbDepositoPendiente.SelectedItem = Nothing
        Me.cmbDepositoPendiente.Size = New System.Drawing.Size(96, 21)
        Me.cmbDepositoPendiente.TabIndex = 6
        '
        'AdvSYNOLORReceptor
        '
        Me.AdvSYNOLORReceptor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSYNOLORReceptor.EntityName = "EMCSCodigos"
        Me.AdvSYNOLORReceptor.Location = New System.Drawing.Point(543, 70)
        Me.AdvSYNOLORReceptor.Name = "AdvSYNOLORReceptor"
        Me.AdvSYNOLORReceptor.PrimaryDataFields = "IDCodigo"
        Me.AdvSYNOLORReceptor.SecondaryDataFields = "IDCodigo"
        Me.AdvSYNOLORReceptor.Size = New System.Drawing.Size(96, 23)
        Me.AdvSYNOLORReceptor.TabIndex = 9
        '
        'lblSYNOLOR
        '
        Me.lblSYNOLOR.Location = New System.Drawing.Point(452, 76)
        Me.lblSYNOLOR.Name = "lblSYNOLOR"
        Me.lblSYNOLOR.Size = New System.Drawing.Size(86, 13)
        Me.lblSYNOLOR.TabIndex = 56
        Me.lblSYNOLOR.Text = "SYNOLOR Receptor"
        Me.lblSYNOLOR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BdgCIGestionEntradasVino
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 524)
        Me.EntityName = "BdgEntradaVino"
        Me.KeyField = "NEntrada"
        Me.Name = "BdgCIGestionEntradasVino"
        Me.ViewName = "frmBdgCIEntradaVino"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cmbAnalisisPendiente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDepositoPendiente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblFwiIDProveedorH As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDProveedorD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDProveedorH As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiIDProveedorD As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiFechaH As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiFechaD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiFechaH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FwiFechaD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiNEntradaH As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiNEntradaD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiNEntradaH As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiNEntradaD As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblAnalisisPdte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbAnalisisPendiente As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDeptPdte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbDepositoPendiente As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents AdvSYNOLORReceptor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblSYNOLOR As Cyrinex.Expertis.Engine.UI.Label
End Class
