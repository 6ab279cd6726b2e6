<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIContaAV
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboContabilizado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIContaAV))
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FechaAlbaranDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FechaAlbaranHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFAlbaranHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDAlbaran = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFAlbaranDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblContabilizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboContabilizado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboContabilizado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblContabilizado)
        Me.FilterPanel.Controls.Add(Me.cboContabilizado)
        Me.FilterPanel.Controls.Add(Me.FechaAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.FechaAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.lblAlbaran)
        Me.FilterPanel.Controls.Add(Me.lblFAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.AdvIDAlbaran)
        Me.FilterPanel.Controls.Add(Me.lblFAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.lblCliente)
        Me.FilterPanel.Controls.Add(Me.AdvIdCliente)
        Me.FilterPanel.Controls.Add(Me.lblAlmacen)
        Me.FilterPanel.Controls.Add(Me.AdvIDAlmacen)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Controls.Add(Me.advArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 350)
        Me.FilterPanel.Size = New System.Drawing.Size(761, 90)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(761, 350)
        '
        'Grid
        '
        GridEX_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.Grid.EntityName = "AlbaranVentaLinea"
        Me.Grid.KeyField = "IDLineaAlbaran"
        Me.Grid.Size = New System.Drawing.Size(761, 350)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCIContabilizacionAV"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(761, 440)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(761, 440)
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(6, 30)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 112
        Me.lblArticulo.Tag = ""
        Me.lblArticulo.Text = "Artículo"
        '
        'advArticulo
        '
        Me.advArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advArticulo.EntityName = "Articulo"
        Me.advArticulo.Location = New System.Drawing.Point(65, 25)
        Me.advArticulo.Name = "advArticulo"
        Me.advArticulo.SecondaryDataFields = "IDArticulo"
        Me.advArticulo.Size = New System.Drawing.Size(108, 23)
        Me.advArticulo.TabIndex = 0
        Me.advArticulo.ViewName = "tbMaestroArticulo"
        '
        'FechaAlbaranDesde
        '
        Me.FechaAlbaranDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FechaAlbaranDesde.Location = New System.Drawing.Point(523, 25)
        Me.FechaAlbaranDesde.Name = "FechaAlbaranDesde"
        Me.FechaAlbaranDesde.Size = New System.Drawing.Size(100, 21)
        Me.FechaAlbaranDesde.TabIndex = 4
        '
        'FechaAlbaranHasta
        '
        Me.FechaAlbaranHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FechaAlbaranHasta.Location = New System.Drawing.Point(523, 53)
        Me.FechaAlbaranHasta.Name = "FechaAlbaranHasta"
        Me.FechaAlbaranHasta.Size = New System.Drawing.Size(100, 21)
        Me.FechaAlbaranHasta.TabIndex = 5
        '
        'lblAlbaran
        '
        Me.lblAlbaran.Location = New System.Drawing.Point(214, 58)
        Me.lblAlbaran.Name = "lblAlbaran"
        Me.lblAlbaran.Size = New System.Drawing.Size(69, 13)
        Me.lblAlbaran.TabIndex = 128
        Me.lblAlbaran.Tag = ""
        Me.lblAlbaran.Text = "Nº Albarán"
        '
        'lblFAlbaranHasta
        '
        Me.lblFAlbaranHasta.Location = New System.Drawing.Point(429, 57)
        Me.lblFAlbaranHasta.Name = "lblFAlbaranHasta"
        Me.lblFAlbaranHasta.Size = New System.Drawing.Size(88, 13)
        Me.lblFAlbaranHasta.TabIndex = 132
        Me.lblFAlbaranHasta.Tag = ""
        Me.lblFAlbaranHasta.Text = "Fecha Alb. <="
        '
        'AdvIDAlbaran
        '
        Me.AdvIDAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAlbaran.DisplayField = "NAlbaran"
        Me.AdvIDAlbaran.EntityName = "AlbaranVentaCabecera"
        Me.AdvIDAlbaran.Location = New System.Drawing.Point(288, 53)
        Me.AdvIDAlbaran.Name = "AdvIDAlbaran"
        Me.AdvIDAlbaran.SecondaryDataFields = "IDAlbaran"
        Me.AdvIDAlbaran.Size = New System.Drawing.Size(108, 23)
        Me.AdvIDAlbaran.TabIndex = 3
        Me.AdvIDAlbaran.ViewName = "tbAlbaranVentaCabecera"
        '
        'lblFAlbaranDesde
        '
        Me.lblFAlbaranDesde.Location = New System.Drawing.Point(429, 30)
        Me.lblFAlbaranDesde.Name = "lblFAlbaranDesde"
        Me.lblFAlbaranDesde.Size = New System.Drawing.Size(88, 13)
        Me.lblFAlbaranDesde.TabIndex = 131
        Me.lblFAlbaranDesde.Tag = ""
        Me.lblFAlbaranDesde.Text = "Fecha Alb. >="
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(214, 30)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 126
        Me.lblCliente.Tag = ""
        Me.lblCliente.Text = "Cliente"
        '
        'AdvIdCliente
        '
        Me.AdvIdCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdCliente.EntityName = "Cliente"
        Me.AdvIdCliente.Location = New System.Drawing.Point(288, 25)
        Me.AdvIdCliente.Name = "AdvIdCliente"
        Me.AdvIdCliente.SecondaryDataFields = "IDCliente"
        Me.AdvIdCliente.Size = New System.Drawing.Size(108, 23)
        Me.AdvIdCliente.TabIndex = 2
        Me.AdvIdCliente.ViewName = "tbMaestroCliente"
        '
        'lblAlmacen
        '
        Me.lblAlmacen.Location = New System.Drawing.Point(5, 58)
        Me.lblAlmacen.Name = "lblAlmacen"
        Me.lblAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblAlmacen.TabIndex = 124
        Me.lblAlmacen.Tag = ""
        Me.lblAlmacen.Text = "Almacén"
        '
        'AdvIDAlmacen
        '
        Me.AdvIDAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAlmacen.EntityName = "Almacen"
        Me.AdvIDAlmacen.Location = New System.Drawing.Point(65, 53)
        Me.AdvIDAlmacen.Name = "AdvIDAlmacen"
        Me.AdvIDAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.AdvIDAlmacen.Size = New System.Drawing.Size(108, 23)
        Me.AdvIDAlmacen.TabIndex = 1
        Me.AdvIDAlmacen.ViewName = "tbMaestroAlmacen"
        '
        'lblContabilizado
        '
        Me.lblContabilizado.Location = New System.Drawing.Point(657, 30)
        Me.lblContabilizado.Name = "lblContabilizado"
        Me.lblContabilizado.Size = New System.Drawing.Size(84, 13)
        Me.lblContabilizado.TabIndex = 134
        Me.lblContabilizado.Tag = ""
        Me.lblContabilizado.Text = "Contabilizado"
        '
        'cboContabilizado
        '
        cboContabilizado_DesignTimeLayout.LayoutString = resources.GetString("cboContabilizado_DesignTimeLayout.LayoutString")
        Me.cboContabilizado.DesignTimeLayout = cboContabilizado_DesignTimeLayout
        Me.cboContabilizado.DisabledBackColor = System.Drawing.Color.White
        Me.cboContabilizado.DisplayMember = "Text"
        Me.cboContabilizado.Location = New System.Drawing.Point(655, 53)
        Me.cboContabilizado.Name = "cboContabilizado"
        Me.cboContabilizado.SelectedIndex = -1
        Me.cboContabilizado.SelectedItem = Nothing
        Me.cboContabilizado.Size = New System.Drawing.Size(95, 21)
        Me.cboContabilizado.TabIndex = 133
        Me.cboContabilizado.ValueMember = "Value"
        '
        'CIContaAV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(769, 528)
        Me.EntityName = "AlbaranVentaLinea"
        Me.KeyField = "IDLineaAlbaran"
        Me.Name = "CIContaAV"
        Me.Text = "Contabilización de Albaranes de Venta"
        Me.UseCheck = True
        Me.ViewName = "vCIContabilizacionAV"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboContabilizado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents FechaAlbaranDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents FechaAlbaranHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFAlbaranHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDAlbaran As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFAlbaranDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIdCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblContabilizado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboContabilizado As Cyrinex.Expertis.Engine.UI.ComboBox

End Class
