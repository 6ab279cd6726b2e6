<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIGestionVacaciones
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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
        Me.components = New System.ComponentModel.Container()
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIGestionVacaciones))
        Me.advIDSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblSeccion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.advIDSeccion)
        Me.FilterPanel.Controls.Add(Me.lblSeccion)
        Me.FilterPanel.Controls.Add(Me.advIDEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblIDEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblOperario)
        Me.FilterPanel.Controls.Add(Me.advIDOperario)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 217)
        Me.FilterPanel.Size = New System.Drawing.Size(575, 71)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(575, 217)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCalendario", "CalendarioReferencia", "IDCalendario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCalendario", "DescCalendario")}))})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEX_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.Grid.EntityName = "RHOperario"
        Me.Grid.FrozenColumns = 2
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.Size = New System.Drawing.Size(575, 217)
        Me.Grid.ViewName = "vRHCIGestionVacaciones"
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        '
        'Toolbar
        '
        Me.Toolbar.Location = New System.Drawing.Point(49, 0)
        Me.Toolbar.Size = New System.Drawing.Size(293, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(575, 288)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(575, 288)
        '
        'advIDSeccion
        '
        Me.advIDSeccion.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSeccion.EntityName = "RHSeccion"
        Me.advIDSeccion.Location = New System.Drawing.Point(265, 31)
        Me.advIDSeccion.Name = "advIDSeccion"
        Me.advIDSeccion.PrimaryDataFields = "IdSeccion"
        Me.advIDSeccion.SecondaryDataFields = "IdSeccion"
        Me.advIDSeccion.Size = New System.Drawing.Size(94, 23)
        Me.advIDSeccion.TabIndex = 1
        '
        'lblSeccion
        '
        Me.lblSeccion.Location = New System.Drawing.Point(208, 36)
        Me.lblSeccion.Name = "lblSeccion"
        Me.lblSeccion.Size = New System.Drawing.Size(51, 13)
        Me.lblSeccion.TabIndex = 102
        Me.lblSeccion.Text = "Sección"
        '
        'advIDEmpresa
        '
        Me.advIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEmpresa.EntityName = "RHEmpresa"
        Me.advIDEmpresa.Location = New System.Drawing.Point(81, 31)
        Me.advIDEmpresa.Name = "advIDEmpresa"
        Me.advIDEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.Size = New System.Drawing.Size(94, 23)
        Me.advIDEmpresa.TabIndex = 0
        '
        'lblIDEmpresa
        '
        Me.lblIDEmpresa.Location = New System.Drawing.Point(18, 36)
        Me.lblIDEmpresa.Name = "lblIDEmpresa"
        Me.lblIDEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblIDEmpresa.TabIndex = 101
        Me.lblIDEmpresa.Text = "Empresa"
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(401, 36)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(57, 13)
        Me.lblOperario.TabIndex = 100
        Me.lblOperario.Text = "Operario"
        '
        'advIDOperario
        '
        Me.advIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperario.EntityName = "RHOperario"
        Me.advIDOperario.Location = New System.Drawing.Point(464, 31)
        Me.advIDOperario.Name = "advIDOperario"
        Me.advIDOperario.SecondaryDataFields = "IDOperario"
        Me.advIDOperario.Size = New System.Drawing.Size(94, 23)
        Me.advIDOperario.TabIndex = 2
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        '
        'CIGestionVacaciones
        '
        Me.AllowUpdate = True
        Me.ClientSize = New System.Drawing.Size(583, 376)
        Me.EntityName = "RHOperario"
        Me.Name = "CIGestionVacaciones"
        Me.ShowInTaskbar = True
        Me.ViewName = "vRHCIGestionVacaciones"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents advIDSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

End Class
