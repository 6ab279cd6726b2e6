<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CIAjustesOrigenesPlanif
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'UserControl1 reemplaza a Dispose para limpiar la lista de componentes.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbOrigen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIAjustesOrigenesPlanif))
        Me.pnlPEC = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblPEC = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPEC = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.AdvSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.CmbOrigen = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDocumento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pnlPEC.suspendlayout()
        CType(Me.CmbOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.TxtDocumento)
        Me.FilterPanel.Controls.Add(Me.LblDocumento)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvSubFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.CmbOrigen)
        Me.FilterPanel.Controls.Add(Me.LblOrigen)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblSubFamilia)
        Me.FilterPanel.Controls.Add(Me.LblFamilia)
        Me.FilterPanel.Controls.Add(Me.LblTipo)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 207)
        Me.FilterPanel.Size = New System.Drawing.Size(660, 123)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlPEC)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(660, 207)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlPEC, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Size = New System.Drawing.Size(660, 172)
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
        Me.MainPanel.Size = New System.Drawing.Size(660, 330)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(660, 330)
        '
        'pnlPEC
        '
        Me.pnlPEC.Controls.Add(Me.lblPEC)
        Me.pnlPEC.Controls.Add(Me.txtPEC)
        Me.pnlPEC.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlPEC.Location = New System.Drawing.Point(0, 172)
        Me.pnlPEC.Name = "pnlPEC"
        Me.pnlPEC.Size = New System.Drawing.Size(660, 35)
        Me.pnlPEC.TabIndex = 1
        '
        'lblPEC
        '
        Me.lblPEC.Location = New System.Drawing.Point(562, 11)
        Me.lblPEC.Name = "lblPEC"
        Me.lblPEC.Size = New System.Drawing.Size(30, 13)
        Me.lblPEC.TabIndex = 1
        Me.lblPEC.Text = "PEC"
        '
        'txtPEC
        '
        Me.txtPEC.DisabledBackColor = System.Drawing.Color.White
        Me.txtPEC.Enabled = False
        Me.txtPEC.Location = New System.Drawing.Point(598, 7)
        Me.txtPEC.Name = "txtPEC"
        Me.txtPEC.Size = New System.Drawing.Size(54, 21)
        Me.txtPEC.TabIndex = 0
        Me.txtPEC.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(459, 94)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaHasta.TabIndex = 7
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(339, 94)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaDesde.TabIndex = 6
        '
        'AdvSubFamilia
        '
        Me.AdvSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSubFamilia.DisplayField = "IDSubFamilia"
        Me.AdvSubFamilia.EntityName = "SubFamilia"
        Me.AdvSubFamilia.Location = New System.Drawing.Point(89, 94)
        Me.AdvSubFamilia.Name = "AdvSubFamilia"
        Me.AdvSubFamilia.SecondaryDataFields = "IDSubFamilia"
        Me.AdvSubFamilia.Size = New System.Drawing.Size(96, 23)
        Me.AdvSubFamilia.TabIndex = 3
        Me.AdvSubFamilia.ViewName = "tbMaestroSubFamilia"
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.DisplayField = "IDFamilia"
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(89, 70)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(96, 23)
        Me.AdvFamilia.TabIndex = 2
        Me.AdvFamilia.ViewName = "tbMaestroFamilia"
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.DisplayField = "IDTipo"
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(89, 46)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(96, 23)
        Me.AdvTipo.TabIndex = 1
        Me.AdvTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.DisplayField = "IDArticulo"
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(89, 22)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(96, 23)
        Me.AdvArticulo.TabIndex = 0
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'CmbOrigen
        '
        CmbOrigen_DesignTimeLayout.LayoutString = resources.GetString("CmbOrigen_DesignTimeLayout.LayoutString")
        Me.CmbOrigen.DesignTimeLayout = CmbOrigen_DesignTimeLayout
        Me.CmbOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.CmbOrigen.DisplayMember = "Text"
        Me.CmbOrigen.Location = New System.Drawing.Point(339, 22)
        Me.CmbOrigen.Name = "CmbOrigen"
        Me.CmbOrigen.SelectedIndex = -1
        Me.CmbOrigen.SelectedItem = Nothing
        Me.CmbOrigen.Size = New System.Drawing.Size(128, 21)
        Me.CmbOrigen.TabIndex = 4
        Me.CmbOrigen.ValueMember = "Value"
        '
        'LblOrigen
        '
        Me.LblOrigen.Location = New System.Drawing.Point(234, 26)
        Me.LblOrigen.Name = "LblOrigen"
        Me.LblOrigen.Size = New System.Drawing.Size(45, 13)
        Me.LblOrigen.TabIndex = 21
        Me.LblOrigen.Text = "Origen"
        Me.LblOrigen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(443, 98)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(12, 13)
        Me.LblFechaHasta.TabIndex = 19
        Me.LblFechaHasta.Text = "-"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(234, 98)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(102, 13)
        Me.LblFechaDesde.TabIndex = 17
        Me.LblFechaDesde.Text = "Fecha Necesidad"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSubFamilia
        '
        Me.LblSubFamilia.Location = New System.Drawing.Point(14, 99)
        Me.LblSubFamilia.Name = "LblSubFamilia"
        Me.LblSubFamilia.Size = New System.Drawing.Size(69, 13)
        Me.LblSubFamilia.TabIndex = 15
        Me.LblSubFamilia.Text = "SubFamilia"
        Me.LblSubFamilia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(14, 75)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(47, 13)
        Me.LblFamilia.TabIndex = 13
        Me.LblFamilia.Text = "Familia"
        Me.LblFamilia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(14, 51)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(31, 13)
        Me.LblTipo.TabIndex = 12
        Me.LblTipo.Text = "Tipo"
        Me.LblTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(14, 27)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 10
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDocumento
        '
        Me.TxtDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDocumento.Location = New System.Drawing.Point(339, 46)
        Me.TxtDocumento.Name = "TxtDocumento"
        Me.TxtDocumento.Size = New System.Drawing.Size(96, 21)
        Me.TxtDocumento.TabIndex = 5
        '
        'LblDocumento
        '
        Me.LblDocumento.Location = New System.Drawing.Point(234, 50)
        Me.LblDocumento.Name = "LblDocumento"
        Me.LblDocumento.Size = New System.Drawing.Size(80, 13)
        Me.LblDocumento.TabIndex = 23
        Me.LblDocumento.Text = "NDocumento"
        Me.LblDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CIAjustesOrigenesPlanif
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(668, 418)
        Me.Name = "CIAjustesOrigenesPlanif"
        Me.Text = "Ajustes de Orígenes en el MRP de Producción"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pnlPEC.ResumeLayout(False)
        Me.pnlPEC.PerformLayout()
        CType(Me.CmbOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlPEC As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblPEC As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPEC As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents CmbOrigen As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDocumento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDocumento As Cyrinex.Expertis.Engine.UI.Label
End Class
