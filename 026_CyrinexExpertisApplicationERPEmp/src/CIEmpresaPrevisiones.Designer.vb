<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIEmpresaPrevisiones
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIEmpresaPrevisiones))
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaMayor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaMenor = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.TabConsulta = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagePorResponsable = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPagePorEstadosVenta = New Janus.Windows.UI.Tab.UITabPage
        Me.Grid1 = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FraCriterios.SuspendLayout()
        CType(Me.TabConsulta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Toolbar.Location = New System.Drawing.Point(47, 0)
        Me.Toolbar.Size = New System.Drawing.Size(157, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(6, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Grid1)
        Me.MainPanel.Controls.Add(Me.TabConsulta)
        Me.MainPanel.Controls.Add(Me.FraCriterios)
        Me.MainPanel.Size = New System.Drawing.Size(536, 370)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(536, 370)
        '
        'FraCriterios
        '
        Me.FraCriterios.Controls.Add(Me.lblOperario)
        Me.FraCriterios.Controls.Add(Me.lblFechaMayor)
        Me.FraCriterios.Controls.Add(Me.lblFechaMenor)
        Me.FraCriterios.Controls.Add(Me.AdvIDOperario)
        Me.FraCriterios.Controls.Add(Me.cbxFechaDesde)
        Me.FraCriterios.Controls.Add(Me.cbxFechaHasta)
        Me.FraCriterios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraCriterios.Location = New System.Drawing.Point(0, 293)
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Size = New System.Drawing.Size(536, 77)
        Me.FraCriterios.TabIndex = 3
        Me.FraCriterios.TabStop = False
        Me.FraCriterios.Text = "Criterios de Selección"
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(10, 23)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(62, 13)
        Me.lblOperario.TabIndex = 26
        Me.lblOperario.Text = "Vendedor"
        '
        'lblFechaMayor
        '
        Me.lblFechaMayor.Location = New System.Drawing.Point(337, 28)
        Me.lblFechaMayor.Name = "lblFechaMayor"
        Me.lblFechaMayor.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaMayor.TabIndex = 27
        Me.lblFechaMayor.Text = "Fecha Desde"
        '
        'lblFechaMenor
        '
        Me.lblFechaMenor.Location = New System.Drawing.Point(337, 54)
        Me.lblFechaMenor.Name = "lblFechaMenor"
        Me.lblFechaMenor.Size = New System.Drawing.Size(76, 13)
        Me.lblFechaMenor.TabIndex = 28
        Me.lblFechaMenor.Text = "Fecha Hasta"
        '
        'AdvIDOperario
        '
        Me.AdvIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOperario.EntityName = "Operario"
        Me.AdvIDOperario.Location = New System.Drawing.Point(90, 23)
        Me.AdvIDOperario.Name = "AdvIDOperario"
        Me.AdvIDOperario.PrimaryDataFields = "IDOperario"
        Me.AdvIDOperario.SecondaryDataFields = "IDOperario"
        Me.AdvIDOperario.Size = New System.Drawing.Size(115, 23)
        Me.AdvIDOperario.TabIndex = 23
        Me.AdvIDOperario.ViewName = "tbMaestroOperario"
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(423, 25)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaDesde.TabIndex = 24
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(423, 50)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaHasta.TabIndex = 25
        '
        'TabConsulta
        '
        Me.TabConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabConsulta.Dock = System.Windows.Forms.DockStyle.Right
        Me.TabConsulta.Location = New System.Drawing.Point(516, 0)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Size = New System.Drawing.Size(20, 293)
        Me.TabConsulta.TabIndex = 4
        Me.TabConsulta.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagePorResponsable, Me.TabPagePorEstadosVenta})
        Me.TabConsulta.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Left
        Me.TabConsulta.UseThemes = True
        '
        'TabPagePorResponsable
        '
        Me.TabPagePorResponsable.Key = "PorVendedor"
        Me.TabPagePorResponsable.Location = New System.Drawing.Point(1, 1)
        Me.TabPagePorResponsable.Name = "TabPagePorResponsable"
        Me.TabPagePorResponsable.Size = New System.Drawing.Size(0, 291)
        Me.TabPagePorResponsable.TabStop = True
        Me.TabPagePorResponsable.Text = "Por Vendedor"
        '
        'TabPagePorEstadosVenta
        '
        Me.TabPagePorEstadosVenta.Key = "PorEstadosVenta"
        Me.TabPagePorEstadosVenta.Location = New System.Drawing.Point(1, 1)
        Me.TabPagePorEstadosVenta.Name = "TabPagePorEstadosVenta"
        Me.TabPagePorEstadosVenta.Size = New System.Drawing.Size(0, 291)
        Me.TabPagePorEstadosVenta.TabStop = True
        Me.TabPagePorEstadosVenta.Text = "Por Estados Venta"
        '
        'Grid1
        '
        Me.Grid1.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid1.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid1.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.Grid1.DesignTimeLayout = GridEXLayout3
        Me.Grid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid1.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid1.EntityName = Nothing
        Me.Grid1.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid1.Location = New System.Drawing.Point(0, 0)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.PrimaryDataFields = Nothing
        Me.Grid1.RelationMode = Cyrinex.Expertis.Engine.RelationMode.OneToMany
        Me.Grid1.SecondaryDataFields = Nothing
        Me.Grid1.Size = New System.Drawing.Size(516, 293)
        Me.Grid1.TabIndex = 6
        Me.Grid1.ViewName = Nothing
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "nav_up_green.ico")
        Me.ImageList1.Images.SetKeyName(1, "nav_down_red.ico")
        '
        'CIEmpresaPrevisiones
        '
        Me.AllowDynamicFilter = False
        Me.ClientSize = New System.Drawing.Size(544, 458)
        Me.Name = "CIEmpresaPrevisiones"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FraCriterios.ResumeLayout(False)
        Me.FraCriterios.PerformLayout()
        CType(Me.TabConsulta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabConsulta As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPagePorResponsable As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPagePorEstadosVenta As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Grid1 As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaMayor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaMenor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList


End Class
