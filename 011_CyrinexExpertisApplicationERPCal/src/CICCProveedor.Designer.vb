Option Compare Text
Option Explicit On

Partial Class CICCProveedor

#Region "Fields"

    Friend WithEvents LblFechaValidezHomologacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvReferencial As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblReferencial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbHomologable As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblHomologable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ClbFechaValidezHomologacion As Cyrinex.Expertis.Engine.UI.CalendarBox

#End Region

#Region " Windows Form Designer generated code "

    'Component overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayoutData_ImageList_ImageStream As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim CmbHomologable_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CICCProveedor))
        Me.LblFechaValidezHomologacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvReferencial = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblReferencial = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbHomologable = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblHomologable = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaValidezHomologacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbHomologable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.ClbFechaValidezHomologacion)
        Me.FilterPanel.Controls.Add(Me.LblFechaValidezHomologacion)
        Me.FilterPanel.Controls.Add(Me.LblReferencial)
        Me.FilterPanel.Controls.Add(Me.LblHomologable)
        Me.FilterPanel.Controls.Add(Me.LblProveedor)
        Me.FilterPanel.Controls.Add(Me.AdvReferencial)
        Me.FilterPanel.Controls.Add(Me.CmbHomologable)
        Me.FilterPanel.Controls.Add(Me.AdvProveedor)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 349)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 72)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 349)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDReferencial", "Referencial", "IDReferencial", "tbMaestroReferencial"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAuditor", "Auditor", "IDAuditor", "tbMaestroAuditor")})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEXLayoutData_ImageList_ImageStream.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayoutData_ImageList_ImageStream})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "Proveedor"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "IDProveedor"
        Me.Grid.Size = New System.Drawing.Size(688, 349)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VfrmCICCProveedor"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'LblFechaValidezHomologacion
        '
        Me.LblFechaValidezHomologacion.Location = New System.Drawing.Point(390, 18)
        Me.LblFechaValidezHomologacion.Name = "LblFechaValidezHomologacion"
        Me.LblFechaValidezHomologacion.Size = New System.Drawing.Size(181, 13)
        Me.LblFechaValidezHomologacion.TabIndex = 0
        Me.LblFechaValidezHomologacion.Text = "Fecha Validez Homologacion >"
        Me.LblFechaValidezHomologacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvReferencial
        '
        Me.AdvReferencial.DisabledBackColor = System.Drawing.Color.White
        Me.AdvReferencial.DisplayField = "IDReferencial"
        Me.AdvReferencial.EntityName = "Referencial"
        Me.AdvReferencial.Location = New System.Drawing.Point(104, 42)
        Me.AdvReferencial.Name = "AdvReferencial"
        Me.AdvReferencial.PrimaryDataFields = "IDReferencial"
        Me.AdvReferencial.SecondaryDataFields = "IDReferencial"
        Me.AdvReferencial.Size = New System.Drawing.Size(112, 23)
        Me.AdvReferencial.TabIndex = 2
        Me.AdvReferencial.ViewName = "tbMaestroReferencial"
        '
        'LblReferencial
        '
        Me.LblReferencial.Location = New System.Drawing.Point(13, 42)
        Me.LblReferencial.Name = "LblReferencial"
        Me.LblReferencial.Size = New System.Drawing.Size(71, 13)
        Me.LblReferencial.TabIndex = 4
        Me.LblReferencial.Text = "Referencial"
        Me.LblReferencial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbHomologable
        '
        CmbHomologable_DesignTimeLayout.LayoutString = resources.GetString("CmbHomologable_DesignTimeLayout.LayoutString")
        Me.CmbHomologable.DesignTimeLayout = CmbHomologable_DesignTimeLayout
        Me.CmbHomologable.DisabledBackColor = System.Drawing.Color.White
        Me.CmbHomologable.DisplayMember = "Text"
        Me.CmbHomologable.Location = New System.Drawing.Point(576, 42)
        Me.CmbHomologable.Name = "CmbHomologable"
        Me.CmbHomologable.SelectedIndex = -1
        Me.CmbHomologable.SelectedItem = Nothing
        Me.CmbHomologable.Size = New System.Drawing.Size(104, 21)
        Me.CmbHomologable.TabIndex = 1
        Me.CmbHomologable.ValueMember = "Value"
        '
        'LblHomologable
        '
        Me.LblHomologable.Location = New System.Drawing.Point(390, 42)
        Me.LblHomologable.Name = "LblHomologable"
        Me.LblHomologable.Size = New System.Drawing.Size(81, 13)
        Me.LblHomologable.TabIndex = 6
        Me.LblHomologable.Text = "Homologable"
        Me.LblHomologable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvProveedor
        '
        Me.AdvProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvProveedor.DisplayField = "IDProveedor"
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(104, 18)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.PrimaryDataFields = "IDProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(112, 23)
        Me.AdvProveedor.TabIndex = 0
        Me.AdvProveedor.ViewName = "tbMaestroProveedor"
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(13, 18)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.LblProveedor.TabIndex = 7
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaValidezHomologacion
        '
        Me.ClbFechaValidezHomologacion.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaValidezHomologacion.Location = New System.Drawing.Point(576, 18)
        Me.ClbFechaValidezHomologacion.Name = "ClbFechaValidezHomologacion"
        Me.ClbFechaValidezHomologacion.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaValidezHomologacion.TabIndex = 3
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "certificate_information.ico")
        '
        'CICCProveedor
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "Proveedor"
        Me.KeyField = "IDProveedor"
        Me.Name = "CICCProveedor"
        Me.ViewName = "VfrmCICCProveedor"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbHomologable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
