Imports Cyrinex.Expertis.Engine.UI
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Janus.Windows.GridEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIContaAC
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboContabilizado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIContaAC))
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDAlbaran = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFAlbaranDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFAlbaranHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FechaAlbaranDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FechaAlbaranHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblContabilizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboContabilizado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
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
        Me.FilterPanel.Controls.Add(Me.lblProveedor)
        Me.FilterPanel.Controls.Add(Me.AdvIdProveedor)
        Me.FilterPanel.Controls.Add(Me.lblAlmacen)
        Me.FilterPanel.Controls.Add(Me.AdvIDAlmacen)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Controls.Add(Me.advArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 332)
        Me.FilterPanel.Size = New System.Drawing.Size(773, 86)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(773, 332)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "AlbaranCompraLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDLineaAlbaran"
        Me.Grid.Size = New System.Drawing.Size(773, 332)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCIContabilizacionAC"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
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
        Me.MainPanel.Size = New System.Drawing.Size(773, 418)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(773, 418)
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(20, 25)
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
        Me.advArticulo.Location = New System.Drawing.Point(75, 20)
        Me.advArticulo.Name = "advArticulo"
        Me.advArticulo.SecondaryDataFields = "IDArticulo"
        Me.advArticulo.Size = New System.Drawing.Size(108, 23)
        Me.advArticulo.TabIndex = 0
        Me.advArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblAlmacen
        '
        Me.lblAlmacen.Location = New System.Drawing.Point(20, 54)
        Me.lblAlmacen.Name = "lblAlmacen"
        Me.lblAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblAlmacen.TabIndex = 114
        Me.lblAlmacen.Tag = ""
        Me.lblAlmacen.Text = "Almacén"
        '
        'AdvIDAlmacen
        '
        Me.AdvIDAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAlmacen.EntityName = "Almacen"
        Me.AdvIDAlmacen.Location = New System.Drawing.Point(75, 49)
        Me.AdvIDAlmacen.Name = "AdvIDAlmacen"
        Me.AdvIDAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.AdvIDAlmacen.Size = New System.Drawing.Size(108, 23)
        Me.AdvIDAlmacen.TabIndex = 1
        Me.AdvIDAlmacen.ViewName = "tbMaestroAlmacen"
        '
        'lblProveedor
        '
        Me.lblProveedor.Location = New System.Drawing.Point(214, 25)
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblProveedor.TabIndex = 116
        Me.lblProveedor.Tag = ""
        Me.lblProveedor.Text = "Proveedor"
        '
        'AdvIdProveedor
        '
        Me.AdvIdProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdProveedor.EntityName = "Proveedor"
        Me.AdvIdProveedor.Location = New System.Drawing.Point(288, 20)
        Me.AdvIdProveedor.Name = "AdvIdProveedor"
        Me.AdvIdProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvIdProveedor.Size = New System.Drawing.Size(108, 23)
        Me.AdvIdProveedor.TabIndex = 2
        Me.AdvIdProveedor.ViewName = "tbMaestroProveedor"
        '
        'lblAlbaran
        '
        Me.lblAlbaran.Location = New System.Drawing.Point(214, 54)
        Me.lblAlbaran.Name = "lblAlbaran"
        Me.lblAlbaran.Size = New System.Drawing.Size(69, 13)
        Me.lblAlbaran.TabIndex = 118
        Me.lblAlbaran.Tag = ""
        Me.lblAlbaran.Text = "Nº Albarán"
        '
        'AdvIDAlbaran
        '
        Me.AdvIDAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAlbaran.DisplayField = "NAlbaran"
        Me.AdvIDAlbaran.EntityName = "AlbaranCompraCabecera"
        Me.AdvIDAlbaran.Location = New System.Drawing.Point(288, 49)
        Me.AdvIDAlbaran.Name = "AdvIDAlbaran"
        Me.AdvIDAlbaran.SecondaryDataFields = "IDAlbaran"
        Me.AdvIDAlbaran.Size = New System.Drawing.Size(108, 23)
        Me.AdvIDAlbaran.TabIndex = 3
        Me.AdvIDAlbaran.ViewName = "tbAlbaranCompraCabecera"
        '
        'lblFAlbaranDesde
        '
        Me.lblFAlbaranDesde.Location = New System.Drawing.Point(425, 25)
        Me.lblFAlbaranDesde.Name = "lblFAlbaranDesde"
        Me.lblFAlbaranDesde.Size = New System.Drawing.Size(88, 13)
        Me.lblFAlbaranDesde.TabIndex = 121
        Me.lblFAlbaranDesde.Tag = ""
        Me.lblFAlbaranDesde.Text = "Fecha Alb. >="
        '
        'lblFAlbaranHasta
        '
        Me.lblFAlbaranHasta.Location = New System.Drawing.Point(425, 54)
        Me.lblFAlbaranHasta.Name = "lblFAlbaranHasta"
        Me.lblFAlbaranHasta.Size = New System.Drawing.Size(88, 13)
        Me.lblFAlbaranHasta.TabIndex = 122
        Me.lblFAlbaranHasta.Tag = ""
        Me.lblFAlbaranHasta.Text = "Fecha Alb. <="
        '
        'FechaAlbaranDesde
        '
        Me.FechaAlbaranDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FechaAlbaranDesde.Location = New System.Drawing.Point(519, 20)
        Me.FechaAlbaranDesde.Name = "FechaAlbaranDesde"
        Me.FechaAlbaranDesde.Size = New System.Drawing.Size(100, 21)
        Me.FechaAlbaranDesde.TabIndex = 4
        '
        'FechaAlbaranHasta
        '
        Me.FechaAlbaranHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FechaAlbaranHasta.Location = New System.Drawing.Point(519, 49)
        Me.FechaAlbaranHasta.Name = "FechaAlbaranHasta"
        Me.FechaAlbaranHasta.Size = New System.Drawing.Size(100, 21)
        Me.FechaAlbaranHasta.TabIndex = 120
        '
        'lblContabilizado
        '
        Me.lblContabilizado.Location = New System.Drawing.Point(660, 25)
        Me.lblContabilizado.Name = "lblContabilizado"
        Me.lblContabilizado.Size = New System.Drawing.Size(84, 13)
        Me.lblContabilizado.TabIndex = 124
        Me.lblContabilizado.Tag = ""
        Me.lblContabilizado.Text = "Contabilizado"
        '
        'cboContabilizado
        '
        cboContabilizado_DesignTimeLayout.LayoutString = resources.GetString("cboContabilizado_DesignTimeLayout.LayoutString")
        Me.cboContabilizado.DesignTimeLayout = cboContabilizado_DesignTimeLayout
        Me.cboContabilizado.DisabledBackColor = System.Drawing.Color.White
        Me.cboContabilizado.DisplayMember = "Text"
        Me.cboContabilizado.Location = New System.Drawing.Point(657, 49)
        Me.cboContabilizado.Name = "cboContabilizado"
        Me.cboContabilizado.SelectedIndex = -1
        Me.cboContabilizado.SelectedItem = Nothing
        Me.cboContabilizado.Size = New System.Drawing.Size(110, 21)
        Me.cboContabilizado.TabIndex = 123
        Me.cboContabilizado.ValueMember = "Value"
        '
        'CIContaAC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(781, 506)
        Me.EntityName = "AlbaranCompraLinea"
        Me.KeyField = "IDLineaAlbaran"
        Me.Name = "CIContaAC"
        Me.Text = "Contabilización de Albaranes de Compra"
        Me.UseCheck = True
        Me.ViewName = "vCIContabilizacionAC"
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
    Public WithEvents lblAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDAlbaran As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIdProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents FechaAlbaranDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents FechaAlbaranHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFAlbaranHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFAlbaranDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblContabilizado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboContabilizado As Cyrinex.Expertis.Engine.UI.ComboBox

  End Class
