Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CILotesSinBarrica
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlVinosHistoricos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlLblVinosHistoricos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblVinosHistoricos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GridVinosHistoricos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents lblVinosSinBarrica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbUpdateVinosHistoricos As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents GridVinosActualesSinBarrica As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents cmbUpdateVinosActualesSinBarrica As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents pnlVinosActualesSinBarrica As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlLblVinosActualesSinBarrica As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents pnlVinosActualesConBarrica As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridVinosActualesConBarrica As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlLblVinosActualesConBarrica As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbUpdateVinosActualesConBarrica As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblVinosActuales As Cyrinex.Expertis.Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CILotesSinBarrica))
        Dim GridVinosActualesSinBarrica_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridVinosActualesConBarrica_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridVinosHistoricos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.pnlVinosHistoricos = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridVinosHistoricos = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlLblVinosHistoricos = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmbUpdateVinosHistoricos = New Cyrinex.Expertis.Engine.UI.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblVinosHistoricos = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pnlVinosActualesSinBarrica = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridVinosActualesSinBarrica = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlLblVinosActualesSinBarrica = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmbUpdateVinosActualesSinBarrica = New Cyrinex.Expertis.Engine.UI.Button()
        Me.lblVinosSinBarrica = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.pnlVinosActualesConBarrica = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridVinosActualesConBarrica = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlLblVinosActualesConBarrica = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmbUpdateVinosActualesConBarrica = New Cyrinex.Expertis.Engine.UI.Button()
        Me.lblVinosActuales = New Cyrinex.Expertis.Engine.UI.Label()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pnlVinosHistoricos.suspendlayout()
        CType(Me.GridVinosHistoricos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblVinosHistoricos.suspendlayout()
        Me.pnlVinosActualesSinBarrica.suspendlayout()
        CType(Me.GridVinosActualesSinBarrica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblVinosActualesSinBarrica.suspendlayout()
        Me.pnlVinosActualesConBarrica.suspendlayout()
        CType(Me.GridVinosActualesConBarrica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblVinosActualesConBarrica.suspendlayout()
        Me.SuspendLayout()
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Text = ""
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[Default]
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Text = ""
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[Default]
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Text = ""
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Text = ""
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Text = ""
        Me.ClearFilter.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Export
        '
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
        Me.MainPanel.Controls.Add(Me.pnlVinosActualesConBarrica)
        Me.MainPanel.Controls.Add(Me.Splitter2)
        Me.MainPanel.Controls.Add(Me.pnlVinosActualesSinBarrica)
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.pnlVinosHistoricos)
        Me.MainPanel.Size = New System.Drawing.Size(720, 546)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(720, 546)
        '
        'pnlVinosHistoricos
        '
        Me.pnlVinosHistoricos.Controls.Add(Me.GridVinosHistoricos)
        Me.pnlVinosHistoricos.Controls.Add(Me.pnlLblVinosHistoricos)
        Me.pnlVinosHistoricos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVinosHistoricos.Location = New System.Drawing.Point(0, 0)
        Me.pnlVinosHistoricos.Name = "pnlVinosHistoricos"
        Me.pnlVinosHistoricos.Size = New System.Drawing.Size(720, 170)
        Me.pnlVinosHistoricos.TabIndex = 0
        '
        'GridVinosHistoricos
        '
        Me.GridVinosHistoricos.AllowAddnew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridVinosHistoricos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridVinosHistoricos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridVinosHistoricos_DesignTimeLayout.LayoutString = resources.GetString("GridVinosHistoricos_DesignTimeLayout.LayoutString")
        Me.GridVinosHistoricos.DesignTimeLayout = GridVinosHistoricos_DesignTimeLayout
        Me.GridVinosHistoricos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVinosHistoricos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridVinosHistoricos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.GridVinosHistoricos.EntityName = ""
        Me.GridVinosHistoricos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridVinosHistoricos.Location = New System.Drawing.Point(0, 24)
        Me.GridVinosHistoricos.Name = "GridVinosHistoricos"
        Me.GridVinosHistoricos.PrimaryDataFields = Nothing
        Me.GridVinosHistoricos.SecondaryDataFields = Nothing
        Me.GridVinosHistoricos.Size = New System.Drawing.Size(720, 146)
        Me.GridVinosHistoricos.TabIndex = 1
        Me.GridVinosHistoricos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridVinosHistoricos.ViewName = ""
        '
        'pnlLblVinosHistoricos
        '
        Me.pnlLblVinosHistoricos.Controls.Add(Me.cmbUpdateVinosHistoricos)
        Me.pnlLblVinosHistoricos.Controls.Add(Me.lblVinosHistoricos)
        Me.pnlLblVinosHistoricos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblVinosHistoricos.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblVinosHistoricos.Name = "pnlLblVinosHistoricos"
        Me.pnlLblVinosHistoricos.Size = New System.Drawing.Size(720, 24)
        Me.pnlLblVinosHistoricos.TabIndex = 0
        '
        'cmbUpdateVinosHistoricos
        '
        Me.cmbUpdateVinosHistoricos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbUpdateVinosHistoricos.ImageIndex = 0
        Me.cmbUpdateVinosHistoricos.ImageList = Me.ImageList1
        Me.cmbUpdateVinosHistoricos.Location = New System.Drawing.Point(694, 1)
        Me.cmbUpdateVinosHistoricos.Name = "cmbUpdateVinosHistoricos"
        Me.cmbUpdateVinosHistoricos.Size = New System.Drawing.Size(22, 22)
        Me.cmbUpdateVinosHistoricos.TabIndex = 1
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'lblVinosHistoricos
        '
        Me.lblVinosHistoricos.Location = New System.Drawing.Point(4, 4)
        Me.lblVinosHistoricos.Name = "lblVinosHistoricos"
        Me.lblVinosHistoricos.Size = New System.Drawing.Size(157, 13)
        Me.lblVinosHistoricos.TabIndex = 0
        Me.lblVinosHistoricos.Text = "Actualizar Vinos Históricos"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 170)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(720, 5)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        '
        'pnlVinosActualesSinBarrica
        '
        Me.pnlVinosActualesSinBarrica.Controls.Add(Me.GridVinosActualesSinBarrica)
        Me.pnlVinosActualesSinBarrica.Controls.Add(Me.pnlLblVinosActualesSinBarrica)
        Me.pnlVinosActualesSinBarrica.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVinosActualesSinBarrica.Location = New System.Drawing.Point(0, 175)
        Me.pnlVinosActualesSinBarrica.Name = "pnlVinosActualesSinBarrica"
        Me.pnlVinosActualesSinBarrica.Size = New System.Drawing.Size(720, 170)
        Me.pnlVinosActualesSinBarrica.TabIndex = 1
        '
        'GridVinosActualesSinBarrica
        '
        Me.GridVinosActualesSinBarrica.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDBarrica", "BdgBarrica", "IDBarrica")})
        Me.GridVinosActualesSinBarrica.AllowAddnew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridVinosActualesSinBarrica.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridVinosActualesSinBarrica_DesignTimeLayout.LayoutString = resources.GetString("GridVinosActualesSinBarrica_DesignTimeLayout.LayoutString")
        Me.GridVinosActualesSinBarrica.DesignTimeLayout = GridVinosActualesSinBarrica_DesignTimeLayout
        Me.GridVinosActualesSinBarrica.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVinosActualesSinBarrica.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridVinosActualesSinBarrica.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.GridVinosActualesSinBarrica.EntityName = ""
        Me.GridVinosActualesSinBarrica.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridVinosActualesSinBarrica.Location = New System.Drawing.Point(0, 26)
        Me.GridVinosActualesSinBarrica.Name = "GridVinosActualesSinBarrica"
        Me.GridVinosActualesSinBarrica.PrimaryDataFields = Nothing
        Me.GridVinosActualesSinBarrica.SecondaryDataFields = Nothing
        Me.GridVinosActualesSinBarrica.Size = New System.Drawing.Size(720, 144)
        Me.GridVinosActualesSinBarrica.TabIndex = 1
        Me.GridVinosActualesSinBarrica.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridVinosActualesSinBarrica.ViewName = Nothing
        '
        'pnlLblVinosActualesSinBarrica
        '
        Me.pnlLblVinosActualesSinBarrica.Controls.Add(Me.cmbUpdateVinosActualesSinBarrica)
        Me.pnlLblVinosActualesSinBarrica.Controls.Add(Me.lblVinosSinBarrica)
        Me.pnlLblVinosActualesSinBarrica.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblVinosActualesSinBarrica.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblVinosActualesSinBarrica.Name = "pnlLblVinosActualesSinBarrica"
        Me.pnlLblVinosActualesSinBarrica.Size = New System.Drawing.Size(720, 26)
        Me.pnlLblVinosActualesSinBarrica.TabIndex = 1
        '
        'cmbUpdateVinosActualesSinBarrica
        '
        Me.cmbUpdateVinosActualesSinBarrica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbUpdateVinosActualesSinBarrica.ImageIndex = 0
        Me.cmbUpdateVinosActualesSinBarrica.ImageList = Me.ImageList1
        Me.cmbUpdateVinosActualesSinBarrica.Location = New System.Drawing.Point(694, 1)
        Me.cmbUpdateVinosActualesSinBarrica.Name = "cmbUpdateVinosActualesSinBarrica"
        Me.cmbUpdateVinosActualesSinBarrica.Size = New System.Drawing.Size(22, 22)
        Me.cmbUpdateVinosActualesSinBarrica.TabIndex = 1
        '
        'lblVinosSinBarrica
        '
        Me.lblVinosSinBarrica.Location = New System.Drawing.Point(4, 4)
        Me.lblVinosSinBarrica.Name = "lblVinosSinBarrica"
        Me.lblVinosSinBarrica.Size = New System.Drawing.Size(263, 13)
        Me.lblVinosSinBarrica.TabIndex = 0
        Me.lblVinosSinBarrica.Text = "Vinos actuales de Barrica sin Tipo de Barrica"
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 345)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(720, 5)
        Me.Splitter2.TabIndex = 4
        Me.Splitter2.TabStop = False
        '
        'pnlVinosActualesConBarrica
        '
        Me.pnlVinosActualesConBarrica.Controls.Add(Me.GridVinosActualesConBarrica)
        Me.pnlVinosActualesConBarrica.Controls.Add(Me.pnlLblVinosActualesConBarrica)
        Me.pnlVinosActualesConBarrica.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVinosActualesConBarrica.Location = New System.Drawing.Point(0, 350)
        Me.pnlVinosActualesConBarrica.Name = "pnlVinosActualesConBarrica"
        Me.pnlVinosActualesConBarrica.Size = New System.Drawing.Size(720, 196)
        Me.pnlVinosActualesConBarrica.TabIndex = 5
        '
        'GridVinosActualesConBarrica
        '
        Me.GridVinosActualesConBarrica.AllowAddnew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridVinosActualesConBarrica.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridVinosActualesConBarrica.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridVinosActualesConBarrica_DesignTimeLayout.LayoutString = resources.GetString("GridVinosActualesConBarrica_DesignTimeLayout.LayoutString")
        Me.GridVinosActualesConBarrica.DesignTimeLayout = GridVinosActualesConBarrica_DesignTimeLayout
        Me.GridVinosActualesConBarrica.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVinosActualesConBarrica.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.GridVinosActualesConBarrica.EntityName = Nothing
        Me.GridVinosActualesConBarrica.KeyField = "IDVino"
        Me.GridVinosActualesConBarrica.Location = New System.Drawing.Point(0, 26)
        Me.GridVinosActualesConBarrica.Name = "GridVinosActualesConBarrica"
        Me.GridVinosActualesConBarrica.PrimaryDataFields = Nothing
        Me.GridVinosActualesConBarrica.SecondaryDataFields = Nothing
        Me.GridVinosActualesConBarrica.Size = New System.Drawing.Size(720, 170)
        Me.GridVinosActualesConBarrica.TabIndex = 1
        Me.GridVinosActualesConBarrica.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridVinosActualesConBarrica.UseCheck = True
        Me.GridVinosActualesConBarrica.ViewName = Nothing
        '
        'pnlLblVinosActualesConBarrica
        '
        Me.pnlLblVinosActualesConBarrica.Controls.Add(Me.cmbUpdateVinosActualesConBarrica)
        Me.pnlLblVinosActualesConBarrica.Controls.Add(Me.lblVinosActuales)
        Me.pnlLblVinosActualesConBarrica.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblVinosActualesConBarrica.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblVinosActualesConBarrica.Name = "pnlLblVinosActualesConBarrica"
        Me.pnlLblVinosActualesConBarrica.Size = New System.Drawing.Size(720, 26)
        Me.pnlLblVinosActualesConBarrica.TabIndex = 2
        '
        'cmbUpdateVinosActualesConBarrica
        '
        Me.cmbUpdateVinosActualesConBarrica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbUpdateVinosActualesConBarrica.ImageIndex = 0
        Me.cmbUpdateVinosActualesConBarrica.ImageList = Me.ImageList1
        Me.cmbUpdateVinosActualesConBarrica.Location = New System.Drawing.Point(694, 1)
        Me.cmbUpdateVinosActualesConBarrica.Name = "cmbUpdateVinosActualesConBarrica"
        Me.cmbUpdateVinosActualesConBarrica.Size = New System.Drawing.Size(22, 22)
        Me.cmbUpdateVinosActualesConBarrica.TabIndex = 2
        '
        'lblVinosActuales
        '
        Me.lblVinosActuales.Location = New System.Drawing.Point(4, 4)
        Me.lblVinosActuales.Name = "lblVinosActuales"
        Me.lblVinosActuales.Size = New System.Drawing.Size(149, 13)
        Me.lblVinosActuales.TabIndex = 0
        Me.lblVinosActuales.Text = "Actualizar Vinos actuales"
        '
        'CILotesSinBarrica
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(728, 634)
        Me.EntityName = "BdgVino"
        Me.Name = "CILotesSinBarrica"
        Me.Text = "CILotesSinBarrica"
        Me.ViewName = "tbBdgVino"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pnlVinosHistoricos.ResumeLayout(False)
        CType(Me.GridVinosHistoricos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblVinosHistoricos.ResumeLayout(False)
        Me.pnlLblVinosHistoricos.PerformLayout()
        Me.pnlVinosActualesSinBarrica.ResumeLayout(False)
        CType(Me.GridVinosActualesSinBarrica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblVinosActualesSinBarrica.ResumeLayout(False)
        Me.pnlLblVinosActualesSinBarrica.PerformLayout()
        Me.pnlVinosActualesConBarrica.ResumeLayout(False)
        CType(Me.GridVinosActualesConBarrica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblVinosActualesConBarrica.ResumeLayout(False)
        Me.pnlLblVinosActualesConBarrica.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
