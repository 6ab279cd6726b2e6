Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Regularizacion8y9
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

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
    Friend WithEvents pnlCriterios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbEjercicio As Cyrinex.Expertis.Engine.UI.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmbFecha As Cyrinex.Expertis.Engine.UI.CalendarBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Regularizacion8y9))
        Dim cmbEjercicio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.pnlCriterios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbEjercicio = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblIDEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pnlCriterios.suspendlayout()
        Me.FraCriterios.SuspendLayout()
        CType(Me.cmbEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Text = ""
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Text = ""
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Text = ""
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Text = ""
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Text = ""
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Me.Export.Text = ""
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Grid)
        Me.MainPanel.Controls.Add(Me.pnlCriterios)
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'pnlCriterios
        '
        Me.pnlCriterios.Controls.Add(Me.FraCriterios)
        Me.pnlCriterios.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCriterios.Location = New System.Drawing.Point(0, 0)
        Me.pnlCriterios.Name = "pnlCriterios"
        Me.pnlCriterios.Size = New System.Drawing.Size(688, 56)
        Me.pnlCriterios.TabIndex = 1
        '
        'FraCriterios
        '
        Me.FraCriterios.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.FraCriterios.Controls.Add(Me.cmbEjercicio)
        Me.FraCriterios.Controls.Add(Me.lblFecha)
        Me.FraCriterios.Controls.Add(Me.cmbFecha)
        Me.FraCriterios.Controls.Add(Me.lblIDEjercicio)
        Me.FraCriterios.Location = New System.Drawing.Point(6, 2)
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Size = New System.Drawing.Size(679, 47)
        Me.FraCriterios.TabIndex = 0
        Me.FraCriterios.TabStop = False
        '
        'cmbEjercicio
        '
        Me.TryDataBinding(Me.cmbEjercicio, New System.Windows.Forms.Binding("Value", Me, "IDEjercicio", True))
        cmbEjercicio_DesignTimeLayout.LayoutString = resources.GetString("cmbEjercicio_DesignTimeLayout.LayoutString")
        Me.cmbEjercicio.DesignTimeLayout = cmbEjercicio_DesignTimeLayout
        Me.cmbEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEjercicio.EntityName = "EjercicioContable"
        Me.cmbEjercicio.Location = New System.Drawing.Point(72, 16)
        Me.cmbEjercicio.Name = "cmbEjercicio"
        Me.cmbEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.cmbEjercicio.SelectedIndex = -1
        Me.cmbEjercicio.SelectedItem = Nothing
        Me.cmbEjercicio.Size = New System.Drawing.Size(88, 21)
        Me.cmbEjercicio.TabIndex = 11
        Me.cmbEjercicio.ValueMember = "IDEjercicio"
        Me.cmbEjercicio.ViewName = "tbMaestroEjercicio"
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(176, 16)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(86, 13)
        Me.lblFecha.TabIndex = 1
        Me.lblFecha.Text = "Fecha Asiento"
        '
        'cmbFecha
        '
        Me.cmbFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cmbFecha.Location = New System.Drawing.Point(264, 16)
        Me.cmbFecha.Name = "cmbFecha"
        Me.cmbFecha.Size = New System.Drawing.Size(88, 21)
        Me.cmbFecha.TabIndex = 0
        '
        'lblIDEjercicio
        '
        Me.lblIDEjercicio.Location = New System.Drawing.Point(14, 16)
        Me.lblIDEjercicio.Name = "lblIDEjercicio"
        Me.lblIDEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblIDEjercicio.TabIndex = 10
        Me.lblIDEjercicio.Text = "Ejercicio"
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCCOrigen", "PlanContable", "IDCContable"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCCDestino", "PlanContable", "IDCContable")})
        Grid_DesignTimeLayout_Reference_0.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.Grid.EntityName = "Regularizacion8y9"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.Location = New System.Drawing.Point(0, 56)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(688, 365)
        Me.Grid.TabIndex = 2
        Me.Grid.ViewName = "tbRegularizacion8y9"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder.ico")
        Me.ImageList1.Images.SetKeyName(1, "folder_view.ico")
        Me.ImageList1.Images.SetKeyName(2, "folder_delete.ico")
        '
        'Regularizacion8y9
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = ""
        Me.Name = "Regularizacion8y9"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pnlCriterios.ResumeLayout(False)
        Me.FraCriterios.ResumeLayout(False)
        Me.FraCriterios.PerformLayout()
        CType(Me.cmbEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

End Namespace
