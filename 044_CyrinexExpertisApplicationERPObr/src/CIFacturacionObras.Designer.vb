Option Strict Off
Option Explicit On
Partial Class CIFacturacionObras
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
    Friend WithEvents advIDObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDObra As Cyrinex.Expertis.Engine.UI.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIFacturacionObras))
        Me.advIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDObra = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblIDObra)
        Me.FilterPanel.Controls.Add(Me.advIDObra)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 263)
        Me.FilterPanel.Size = New System.Drawing.Size(568, 40)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(568, 263)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "ObraTrabajoFacturacion"
        Me.Grid.KeyField = "IDVencimiento"
        Me.Grid.Size = New System.Drawing.Size(568, 263)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCIFacturacionObras"
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(568, 303)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(568, 303)
        '
        'advIDObra
        '
        Me.advIDObra.DisplayField = "NObra"
        Me.advIDObra.EntityName = "ObraCabecera"
        Me.advIDObra.Location = New System.Drawing.Point(76, 9)
        Me.advIDObra.Name = "advIDObra"
        Me.advIDObra.SecondaryDataFields = "IDObra"
        Me.advIDObra.Size = New System.Drawing.Size(100, 23)
        Me.advIDObra.TabIndex = 0
        Me.advIDObra.ViewName = "tbObraCabecera"
        '
        'lblIDObra
        '
        Me.lblIDObra.Location = New System.Drawing.Point(10, 13)
        Me.lblIDObra.Name = "lblIDObra"
        Me.lblIDObra.Size = New System.Drawing.Size(60, 13)
        Me.lblIDObra.TabIndex = 1
        Me.lblIDObra.Text = "Proyecto"
        '
        'CIFacturacionObras
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(576, 391)
        Me.EntityName = "ObraTrabajoFacturacion"
        Me.KeyField = "IDVencimiento"
        Me.Name = "CIFacturacionObras"
        Me.Text = "Facturación de proyectos"
        Me.UseCheck = True
        Me.ViewName = "vCIFacturacionObras"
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
        Me.ResumeLayout(False)

    End Sub

End Class
