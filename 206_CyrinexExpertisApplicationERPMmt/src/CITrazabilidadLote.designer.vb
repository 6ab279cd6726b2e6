<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CITrazabilidadLote
    Inherits Engine.UI.CIMntoBase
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
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrdOrigen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CITrazabilidadLote))
        Dim GrdDestino_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdStock_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FilterPanel = New Engine.UI.Frame
        Me.UlblDescArticulo = New Engine.UI.UnderLineLabel
        Me.AdvLote = New Engine.UI.AdvSearch
        Me.LblLote = New Engine.UI.Label
        Me.AdvArticulo = New Engine.UI.AdvSearch
        Me.LblArticulo = New Engine.UI.Label
        Me.TabTrazabilidad = New Engine.UI.Tab
        Me.TabPageOrigen = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdOrigen = New Engine.UI.Grid
        Me.TabPageDestino = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdDestino = New Engine.UI.Grid
        Me.TabPageStock = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdStock = New Engine.UI.Grid
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.TabTrazabilidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTrazabilidad.SuspendLayout()
        Me.TabPageOrigen.SuspendLayout()
        CType(Me.GrdOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDestino.SuspendLayout()
        CType(Me.GrdDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageStock.SuspendLayout()
        CType(Me.GrdStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(256, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabTrazabilidad)
        Me.MainPanel.Controls.Add(Me.FilterPanel)
        Me.MainPanel.Size = New System.Drawing.Size(536, 318)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(536, 318)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.UlblDescArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvLote)
        Me.FilterPanel.Controls.Add(Me.LblLote)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FilterPanel.Location = New System.Drawing.Point(0, 241)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(536, 77)
        Me.FilterPanel.TabIndex = 0
        Me.FilterPanel.TabStop = False
        Me.FilterPanel.Text = "Criterios de Selección"
        '
        'UlblDescArticulo
        '
        Me.UlblDescArticulo.Location = New System.Drawing.Point(180, 24)
        Me.UlblDescArticulo.Name = "UlblDescArticulo"
        Me.UlblDescArticulo.Size = New System.Drawing.Size(225, 23)
        Me.UlblDescArticulo.TabIndex = 4
        Me.UlblDescArticulo.UseMnemonic = False
        '
        'AdvLote
        '
        Me.AdvLote.DisabledBackColor = System.Drawing.Color.White
        Me.AdvLote.EntityName = "ArticuloAlmacenLote"
        Me.AdvLote.Location = New System.Drawing.Point(74, 48)
        Me.AdvLote.Name = "AdvLote"
        Me.AdvLote.SecondaryDataFields = "Lote"
        Me.AdvLote.Size = New System.Drawing.Size(100, 23)
        Me.AdvLote.TabIndex = 3
        '
        'LblLote
        '
        Me.LblLote.Location = New System.Drawing.Point(18, 53)
        Me.LblLote.Name = "LblLote"
        Me.LblLote.Size = New System.Drawing.Size(31, 13)
        Me.LblLote.TabIndex = 2
        Me.LblLote.Text = "Lote"
        '
        'AdvArticulo
        '
        Me.AdvArticulo.ASSelectedFields = New Engine.UI.ASSelectedFields(New Engine.UI.ASSelectedField() {New Engine.UI.ASSelectedField("DescArticulo", Me.UlblDescArticulo)})
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(74, 19)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(100, 23)
        Me.AdvArticulo.TabIndex = 1
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(18, 24)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 0
        Me.LblArticulo.Text = "Artículo"
        '
        'TabTrazabilidad
        '
        Me.TabTrazabilidad.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabTrazabilidad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabTrazabilidad.Location = New System.Drawing.Point(0, 0)
        Me.TabTrazabilidad.Name = "TabTrazabilidad"
        Me.TabTrazabilidad.Size = New System.Drawing.Size(536, 241)
        Me.TabTrazabilidad.TabIndex = 1
        Me.TabTrazabilidad.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageOrigen, Me.TabPageDestino, Me.TabPageStock})
        Me.TabTrazabilidad.UseThemes = True
        '
        'TabPageOrigen
        '
        Me.TabPageOrigen.Controls.Add(Me.GrdOrigen)
        Me.TabPageOrigen.Key = "Origen"
        Me.TabPageOrigen.Location = New System.Drawing.Point(1, 21)
        Me.TabPageOrigen.Name = "TabPageOrigen"
        Me.TabPageOrigen.Size = New System.Drawing.Size(534, 219)
        Me.TabPageOrigen.TabStop = True
        Me.TabPageOrigen.Text = "Origen"
        '
        'GrdOrigen
        '
        Me.GrdOrigen.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdOrigen.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdOrigen.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GrdOrigen_DesignTimeLayout.LayoutString = resources.GetString("GrdOrigen_DesignTimeLayout.LayoutString")
        Me.GrdOrigen.DesignTimeLayout = GrdOrigen_DesignTimeLayout
        Me.GrdOrigen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOrigen.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdOrigen.EntityName = Nothing
        Me.GrdOrigen.Location = New System.Drawing.Point(0, 0)
        Me.GrdOrigen.Name = "GrdOrigen"
        Me.GrdOrigen.PrimaryDataFields = Nothing
        Me.GrdOrigen.SecondaryDataFields = Nothing
        Me.GrdOrigen.Size = New System.Drawing.Size(534, 219)
        Me.GrdOrigen.TabIndex = 0
        Me.GrdOrigen.ViewName = ""
        '
        'TabPageDestino
        '
        Me.TabPageDestino.Controls.Add(Me.GrdDestino)
        Me.TabPageDestino.Key = "Destino"
        Me.TabPageDestino.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDestino.Name = "TabPageDestino"
        Me.TabPageDestino.Size = New System.Drawing.Size(534, 219)
        Me.TabPageDestino.TabStop = True
        Me.TabPageDestino.Text = "Destino"
        '
        'GrdDestino
        '
        Me.GrdDestino.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDestino.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDestino.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GrdDestino_DesignTimeLayout.LayoutString = resources.GetString("GrdDestino_DesignTimeLayout.LayoutString")
        Me.GrdDestino.DesignTimeLayout = GrdDestino_DesignTimeLayout
        Me.GrdDestino.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdDestino.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdDestino.EntityName = Nothing
        Me.GrdDestino.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdDestino.Location = New System.Drawing.Point(0, 0)
        Me.GrdDestino.Name = "GrdDestino"
        Me.GrdDestino.PrimaryDataFields = Nothing
        Me.GrdDestino.SecondaryDataFields = Nothing
        Me.GrdDestino.Size = New System.Drawing.Size(534, 219)
        Me.GrdDestino.TabIndex = 0
        Me.GrdDestino.ViewName = Nothing
        '
        'TabPageStock
        '
        Me.TabPageStock.Controls.Add(Me.GrdStock)
        Me.TabPageStock.Key = "Stock"
        Me.TabPageStock.Location = New System.Drawing.Point(1, 21)
        Me.TabPageStock.Name = "TabPageStock"
        Me.TabPageStock.Size = New System.Drawing.Size(534, 219)
        Me.TabPageStock.TabStop = True
        Me.TabPageStock.Text = "Stock"
        '
        'GrdStock
        '
        Me.GrdStock.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdStock.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdStock.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GrdStock_DesignTimeLayout.LayoutString = resources.GetString("GrdStock_DesignTimeLayout.LayoutString")
        Me.GrdStock.DesignTimeLayout = GrdStock_DesignTimeLayout
        Me.GrdStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdStock.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdStock.EntityName = Nothing
        Me.GrdStock.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdStock.Location = New System.Drawing.Point(0, 0)
        Me.GrdStock.Name = "GrdStock"
        Me.GrdStock.PrimaryDataFields = Nothing
        Me.GrdStock.SecondaryDataFields = Nothing
        Me.GrdStock.Size = New System.Drawing.Size(534, 219)
        Me.GrdStock.TabIndex = 0
        Me.GrdStock.ViewName = Nothing
        '
        'CITrazabilidadLote
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 406)
        Me.Name = "CITrazabilidadLote"
        Me.Text = "CITrazabilidadLote"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        CType(Me.TabTrazabilidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTrazabilidad.ResumeLayout(False)
        Me.TabPageOrigen.ResumeLayout(False)
        CType(Me.GrdOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDestino.ResumeLayout(False)
        CType(Me.GrdDestino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageStock.ResumeLayout(False)
        CType(Me.GrdStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents FilterPanel As Engine.UI.Frame
    Protected WithEvents AdvLote As Engine.UI.AdvSearch
    Protected WithEvents LblLote As Engine.UI.Label
    Protected WithEvents AdvArticulo As Engine.UI.AdvSearch
    Protected WithEvents LblArticulo As Engine.UI.Label
    Protected WithEvents TabTrazabilidad As Engine.UI.Tab
    Protected WithEvents TabPageOrigen As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents TabPageDestino As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents TabPageStock As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents GrdOrigen As Engine.UI.Grid
    Protected WithEvents GrdDestino As Engine.UI.Grid
    Protected WithEvents GrdStock As Engine.UI.Grid
    Protected WithEvents UlblDescArticulo As Engine.UI.UnderLineLabel
End Class
