Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIDiarioAnalitico
    Inherits Cyrinex.Expertis.Application.ERP.DiarioContable.CIDiarioContBase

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

    Friend WithEvents PanelObra As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FwiIDObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PanelAnalitica As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrameAnalitica As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fwiCentroGHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiCentroGHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCentroGDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiCentroHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiCentroHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCentroDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiApunteAnalitico As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents fwiCuentaAnalitica As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiCentroDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiCentroGDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiApunteAnalitico As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiCuentaAnalitica As Cyrinex.Expertis.Engine.UI.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIDiarioAnalitico))
        Dim fwiTipoGeneracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiIDTipoApunte_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiMoneda_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim fwiApunteAnalitico_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiCuentaAnalitica_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.PanelObra = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FwiIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiIDObra = New Cyrinex.Expertis.Engine.UI.Label()
        Me.PanelAnalitica = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FrameAnalitica = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiCentroGHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiCentroGHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiCentroGDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.fwiCentroHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiCentroHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiCentroDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.fwiApunteAnalitico = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.fwiCuentaAnalitica = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblfwiCentroDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblfwiCentroGDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblfwiApunteAnalitico = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblfwiCuentaAnalitica = New Cyrinex.Expertis.Engine.UI.Label()
        Me.PanelCuentaAsiento.SuspendLayout()
        Me.PanelPic.SuspendLayout()
        CType(Me.tbsEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbsEjercicio.SuspendLayout()
        Me.PanelTipoAutoMoneda.SuspendLayout()
        CType(Me.fwiTipoGeneracion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiIDTipoApunte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiMoneda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDescApunte.SuspendLayout()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PanelObra.SuspendLayout()
        Me.PanelAnalitica.SuspendLayout()
        Me.FrameAnalitica.SuspendLayout()
        CType(Me.fwiApunteAnalitico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiCuentaAnalitica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelPic
        '
        Me.PanelPic.Location = New System.Drawing.Point(0, 212)
        '
        'ToggleDiario
        '
        Me.ToggleDiario.Icon = CType(resources.GetObject("ToggleDiario.Icon"), System.Drawing.Icon)
        '
        'fwiTipoGeneracion
        '
        fwiTipoGeneracion_DesignTimeLayout.LayoutString = resources.GetString("fwiTipoGeneracion_DesignTimeLayout.LayoutString")
        Me.fwiTipoGeneracion.DesignTimeLayout = fwiTipoGeneracion_DesignTimeLayout
        '
        'fwiIDTipoApunte
        '
        fwiIDTipoApunte_DesignTimeLayout.LayoutString = resources.GetString("fwiIDTipoApunte_DesignTimeLayout.LayoutString")
        Me.fwiIDTipoApunte.DesignTimeLayout = fwiIDTipoApunte_DesignTimeLayout
        '
        'fwiMoneda
        '
        fwiMoneda_DesignTimeLayout.LayoutString = resources.GetString("fwiMoneda_DesignTimeLayout.LayoutString")
        Me.fwiMoneda.DesignTimeLayout = fwiMoneda_DesignTimeLayout
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.Images.SetKeyName(0, "folder.ico")
        Me.ImageList1.Images.SetKeyName(1, "folder_view.ico")
        Me.ImageList1.Images.SetKeyName(2, "folder_delete.ico")
        Me.ImageList1.Images.SetKeyName(3, "xContratosComer.ico")
        Me.ImageList1.Images.SetKeyName(4, "document.ico")
        Me.ImageList1.Images.SetKeyName(5, "document_check.ico")
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.PanelAnalitica)
        Me.FilterPanel.Controls.Add(Me.PanelObra)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 250)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelCuentaAsiento, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelDescApunte, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelTipoAutoMoneda, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelObra, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelAnalitica, 0)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 250)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        JanusLayoutReference1.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Size = New System.Drawing.Size(688, 212)
        Me.Grid.ViewName = "vCtlCIDiarioContAnalitica"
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
        Me.Toolbar.Size = New System.Drawing.Size(356, 28)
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
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'PanelObra
        '
        Me.PanelObra.Controls.Add(Me.FwiIDObra)
        Me.PanelObra.Controls.Add(Me.lblFwiIDObra)
        Me.PanelObra.Location = New System.Drawing.Point(348, 17)
        Me.PanelObra.Name = "PanelObra"
        Me.PanelObra.Size = New System.Drawing.Size(116, 26)
        Me.PanelObra.TabIndex = 70
        '
        'FwiIDObra
        '
        Me.FwiIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDObra.DisplayField = "NObra"
        Me.FwiIDObra.EntityName = "ObraCabecera"
        Me.FwiIDObra.Location = New System.Drawing.Point(40, 2)
        Me.FwiIDObra.Name = "FwiIDObra"
        Me.FwiIDObra.PrimaryDataFields = "IDObra"
        Me.FwiIDObra.SecondaryDataFields = "IDObra"
        Me.FwiIDObra.Size = New System.Drawing.Size(70, 23)
        Me.FwiIDObra.TabIndex = 52
        Me.FwiIDObra.ViewName = "tbObraCabecera"
        '
        'lblFwiIDObra
        '
        Me.lblFwiIDObra.Location = New System.Drawing.Point(3, 2)
        Me.lblFwiIDObra.Name = "lblFwiIDObra"
        Me.lblFwiIDObra.Size = New System.Drawing.Size(35, 13)
        Me.lblFwiIDObra.TabIndex = 50
        Me.lblFwiIDObra.Text = "Obra"
        '
        'PanelAnalitica
        '
        Me.PanelAnalitica.Controls.Add(Me.FrameAnalitica)
        Me.PanelAnalitica.Location = New System.Drawing.Point(465, 13)
        Me.PanelAnalitica.Name = "PanelAnalitica"
        Me.PanelAnalitica.Size = New System.Drawing.Size(221, 108)
        Me.PanelAnalitica.TabIndex = 75
        '
        'FrameAnalitica
        '
        Me.FrameAnalitica.Controls.Add(Me.fwiCentroGHasta)
        Me.FrameAnalitica.Controls.Add(Me.lblfwiCentroGHasta)
        Me.FrameAnalitica.Controls.Add(Me.fwiCentroGDesde)
        Me.FrameAnalitica.Controls.Add(Me.fwiCentroHasta)
        Me.FrameAnalitica.Controls.Add(Me.lblfwiCentroHasta)
        Me.FrameAnalitica.Controls.Add(Me.fwiCentroDesde)
        Me.FrameAnalitica.Controls.Add(Me.fwiApunteAnalitico)
        Me.FrameAnalitica.Controls.Add(Me.fwiCuentaAnalitica)
        Me.FrameAnalitica.Controls.Add(Me.lblfwiCentroDesde)
        Me.FrameAnalitica.Controls.Add(Me.lblfwiCentroGDesde)
        Me.FrameAnalitica.Controls.Add(Me.lblfwiApunteAnalitico)
        Me.FrameAnalitica.Controls.Add(Me.lblfwiCuentaAnalitica)
        Me.FrameAnalitica.Location = New System.Drawing.Point(3, -5)
        Me.FrameAnalitica.Name = "FrameAnalitica"
        Me.FrameAnalitica.Size = New System.Drawing.Size(218, 112)
        Me.FrameAnalitica.TabIndex = 59
        Me.FrameAnalitica.TabStop = False
        '
        'fwiCentroGHasta
        '
        Me.fwiCentroGHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCentroGHasta.EntityName = "CentroGestion"
        Me.fwiCentroGHasta.Location = New System.Drawing.Point(158, 84)
        Me.fwiCentroGHasta.Name = "fwiCentroGHasta"
        Me.fwiCentroGHasta.PrimaryDataFields = "IDCentroGestion"
        Me.fwiCentroGHasta.SecondaryDataFields = "IDCentroGestion"
        Me.fwiCentroGHasta.Size = New System.Drawing.Size(57, 23)
        Me.fwiCentroGHasta.TabIndex = 65
        Me.fwiCentroGHasta.ViewName = "tbMaestroCentroGestion"
        '
        'lblfwiCentroGHasta
        '
        Me.lblfwiCentroGHasta.Location = New System.Drawing.Point(141, 84)
        Me.lblfwiCentroGHasta.Name = "lblfwiCentroGHasta"
        Me.lblfwiCentroGHasta.Size = New System.Drawing.Size(16, 13)
        Me.lblfwiCentroGHasta.TabIndex = 64
        Me.lblfwiCentroGHasta.Text = "<"
        '
        'fwiCentroGDesde
        '
        Me.fwiCentroGDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCentroGDesde.EntityName = "CentroGestion"
        Me.fwiCentroGDesde.Location = New System.Drawing.Point(79, 84)
        Me.fwiCentroGDesde.Name = "fwiCentroGDesde"
        Me.fwiCentroGDesde.PrimaryDataFields = "IDCentroGestion"
        Me.fwiCentroGDesde.SecondaryDataFields = "IDCentroGestion"
        Me.fwiCentroGDesde.Size = New System.Drawing.Size(59, 23)
        Me.fwiCentroGDesde.TabIndex = 63
        Me.fwiCentroGDesde.ViewName = "tbMaestroCentroGestion"
        '
        'fwiCentroHasta
        '
        Me.fwiCentroHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCentroHasta.EntityName = "CentroCosteAnalitica"
        Me.fwiCentroHasta.Location = New System.Drawing.Point(158, 60)
        Me.fwiCentroHasta.Name = "fwiCentroHasta"
        Me.fwiCentroHasta.PrimaryDataFields = "IDCentroCoste"
        Me.fwiCentroHasta.SecondaryDataFields = "IDCentroCoste"
        Me.fwiCentroHasta.Size = New System.Drawing.Size(57, 23)
        Me.fwiCentroHasta.TabIndex = 62
        Me.fwiCentroHasta.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'lblfwiCentroHasta
        '
        Me.lblfwiCentroHasta.Location = New System.Drawing.Point(141, 60)
        Me.lblfwiCentroHasta.Name = "lblfwiCentroHasta"
        Me.lblfwiCentroHasta.Size = New System.Drawing.Size(16, 13)
        Me.lblfwiCentroHasta.TabIndex = 61
        Me.lblfwiCentroHasta.Text = "<"
        '
        'fwiCentroDesde
        '
        Me.fwiCentroDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCentroDesde.EntityName = "CentroCosteAnalitica"
        Me.fwiCentroDesde.Location = New System.Drawing.Point(79, 60)
        Me.fwiCentroDesde.Name = "fwiCentroDesde"
        Me.fwiCentroDesde.PrimaryDataFields = "IDCentroCoste"
        Me.fwiCentroDesde.SecondaryDataFields = "IDCentroCoste"
        Me.fwiCentroDesde.Size = New System.Drawing.Size(59, 23)
        Me.fwiCentroDesde.TabIndex = 60
        Me.fwiCentroDesde.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'fwiApunteAnalitico
        '
        fwiApunteAnalitico_DesignTimeLayout.LayoutString = resources.GetString("fwiApunteAnalitico_DesignTimeLayout.LayoutString")
        Me.fwiApunteAnalitico.DesignTimeLayout = fwiApunteAnalitico_DesignTimeLayout
        Me.fwiApunteAnalitico.DisabledBackColor = System.Drawing.Color.White
        Me.fwiApunteAnalitico.Location = New System.Drawing.Point(98, 36)
        Me.fwiApunteAnalitico.Name = "fwiApunteAnalitico"
        Me.fwiApunteAnalitico.SelectedIndex = -1
        Me.fwiApunteAnalitico.SelectedItem = Nothing
        Me.fwiApunteAnalitico.Size = New System.Drawing.Size(117, 21)
        Me.fwiApunteAnalitico.TabIndex = 58
        '
        'fwiCuentaAnalitica
        '
        fwiCuentaAnalitica_DesignTimeLayout.LayoutString = resources.GetString("fwiCuentaAnalitica_DesignTimeLayout.LayoutString")
        Me.fwiCuentaAnalitica.DesignTimeLayout = fwiCuentaAnalitica_DesignTimeLayout
        Me.fwiCuentaAnalitica.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCuentaAnalitica.Location = New System.Drawing.Point(98, 12)
        Me.fwiCuentaAnalitica.Name = "fwiCuentaAnalitica"
        Me.fwiCuentaAnalitica.SelectedIndex = -1
        Me.fwiCuentaAnalitica.SelectedItem = Nothing
        Me.fwiCuentaAnalitica.Size = New System.Drawing.Size(117, 21)
        Me.fwiCuentaAnalitica.TabIndex = 56
        '
        'lblfwiCentroDesde
        '
        Me.lblfwiCentroDesde.Location = New System.Drawing.Point(2, 60)
        Me.lblfwiCentroDesde.Name = "lblfwiCentroDesde"
        Me.lblfwiCentroDesde.Size = New System.Drawing.Size(59, 13)
        Me.lblfwiCentroDesde.TabIndex = 55
        Me.lblfwiCentroDesde.Text = "Centro >"
        '
        'lblfwiCentroGDesde
        '
        Me.lblfwiCentroGDesde.Location = New System.Drawing.Point(2, 84)
        Me.lblfwiCentroGDesde.Name = "lblfwiCentroGDesde"
        Me.lblfwiCentroGDesde.Size = New System.Drawing.Size(76, 13)
        Me.lblfwiCentroGDesde.TabIndex = 54
        Me.lblfwiCentroGDesde.Text = "Centro G. >"
        '
        'lblfwiApunteAnalitico
        '
        Me.lblfwiApunteAnalitico.Location = New System.Drawing.Point(2, 36)
        Me.lblfwiApunteAnalitico.Name = "lblfwiApunteAnalitico"
        Me.lblfwiApunteAnalitico.Size = New System.Drawing.Size(99, 13)
        Me.lblfwiApunteAnalitico.TabIndex = 53
        Me.lblfwiApunteAnalitico.Text = "Apunte Analítico"
        '
        'lblfwiCuentaAnalitica
        '
        Me.lblfwiCuentaAnalitica.Location = New System.Drawing.Point(2, 12)
        Me.lblfwiCuentaAnalitica.Name = "lblfwiCuentaAnalitica"
        Me.lblfwiCuentaAnalitica.Size = New System.Drawing.Size(81, 13)
        Me.lblfwiCuentaAnalitica.TabIndex = 52
        Me.lblfwiCuentaAnalitica.Text = "C.C.Analítica"
        '
        'CIDiarioAnalitico
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "CIDiarioAnalitico"
        Me.ViewName = "vCtlCIDiarioContAnalitica"
        Me.PanelCuentaAsiento.ResumeLayout(False)
        Me.PanelCuentaAsiento.PerformLayout()
        Me.PanelPic.ResumeLayout(False)
        Me.PanelPic.PerformLayout()
        CType(Me.tbsEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbsEjercicio.ResumeLayout(False)
        Me.PanelTipoAutoMoneda.ResumeLayout(False)
        Me.PanelTipoAutoMoneda.PerformLayout()
        CType(Me.fwiTipoGeneracion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiIDTipoApunte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiMoneda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDescApunte.ResumeLayout(False)
        Me.PanelDescApunte.PerformLayout()
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.PanelObra.ResumeLayout(False)
        Me.PanelObra.PerformLayout()
        Me.PanelAnalitica.ResumeLayout(False)
        Me.FrameAnalitica.ResumeLayout(False)
        Me.FrameAnalitica.PerformLayout()
        CType(Me.fwiApunteAnalitico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiCuentaAnalitica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
