Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIEcoVidrio
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cblFechaAlbaranDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cblFechaAlbaranHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvZonaCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvMercadoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    'Requerido por el Diseñador de Windows Forms
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIEcoVidrio))
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cblFechaAlbaranDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cblFechaAlbaranHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvZonaCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvMercadoCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipoCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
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
        Me.FilterPanel.Controls.Add(Me.Frame1)
        Me.FilterPanel.Controls.Add(Me.Label6)
        Me.FilterPanel.Controls.Add(Me.Label4)
        Me.FilterPanel.Controls.Add(Me.Label9)
        Me.FilterPanel.Controls.Add(Me.Label8)
        Me.FilterPanel.Controls.Add(Me.Label7)
        Me.FilterPanel.Controls.Add(Me.AdvTipoCliente)
        Me.FilterPanel.Controls.Add(Me.AdvMercadoCliente)
        Me.FilterPanel.Controls.Add(Me.AdvZonaCliente)
        Me.FilterPanel.Controls.Add(Me.Label5)
        Me.FilterPanel.Controls.Add(Me.cblFechaAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.cblFechaAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.AdvSubFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 262)
        Me.FilterPanel.Size = New System.Drawing.Size(1000, 168)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(1000, 262)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.RequeryManually = True
        Me.Grid.Size = New System.Drawing.Size(1000, 262)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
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
        Me.MainPanel.Size = New System.Drawing.Size(1000, 430)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(1000, 430)
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(88, 48)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(104, 23)
        Me.AdvArticulo.TabIndex = 0
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(88, 93)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.PrimaryDataFields = "IDTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(104, 23)
        Me.AdvTipo.TabIndex = 1
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(296, 48)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.PrimaryDataFields = "IDFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(104, 23)
        Me.AdvFamilia.TabIndex = 2
        '
        'AdvSubFamilia
        '
        Me.AdvSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSubFamilia.EntityName = "Subfamilia"
        Me.AdvSubFamilia.Location = New System.Drawing.Point(296, 93)
        Me.AdvSubFamilia.Name = "AdvSubFamilia"
        Me.AdvSubFamilia.PrimaryDataFields = "IDSubFamilia"
        Me.AdvSubFamilia.SecondaryDataFields = "IDSubFamilia"
        Me.AdvSubFamilia.Size = New System.Drawing.Size(104, 23)
        Me.AdvSubFamilia.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Articulo"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Tipo"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(208, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Familia"
        '
        'cblFechaAlbaranDesde
        '
        Me.cblFechaAlbaranDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cblFechaAlbaranDesde.Location = New System.Drawing.Point(592, 48)
        Me.cblFechaAlbaranDesde.Name = "cblFechaAlbaranDesde"
        Me.cblFechaAlbaranDesde.Size = New System.Drawing.Size(144, 21)
        Me.cblFechaAlbaranDesde.TabIndex = 8
        '
        'cblFechaAlbaranHasta
        '
        Me.cblFechaAlbaranHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cblFechaAlbaranHasta.Location = New System.Drawing.Point(592, 88)
        Me.cblFechaAlbaranHasta.Name = "cblFechaAlbaranHasta"
        Me.cblFechaAlbaranHasta.Size = New System.Drawing.Size(144, 21)
        Me.cblFechaAlbaranHasta.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(496, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Fecha hasta"
        '
        'AdvZonaCliente
        '
        Me.AdvZonaCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvZonaCliente.EntityName = "Zona"
        Me.AdvZonaCliente.Location = New System.Drawing.Point(848, 32)
        Me.AdvZonaCliente.Name = "AdvZonaCliente"
        Me.AdvZonaCliente.PrimaryDataFields = "IDZona"
        Me.AdvZonaCliente.SecondaryDataFields = "IDZona"
        Me.AdvZonaCliente.Size = New System.Drawing.Size(120, 23)
        Me.AdvZonaCliente.TabIndex = 12
        '
        'AdvMercadoCliente
        '
        Me.AdvMercadoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvMercadoCliente.EntityName = "Mercado"
        Me.AdvMercadoCliente.Location = New System.Drawing.Point(848, 72)
        Me.AdvMercadoCliente.Name = "AdvMercadoCliente"
        Me.AdvMercadoCliente.PrimaryDataFields = "IDMercado"
        Me.AdvMercadoCliente.SecondaryDataFields = "IDMercado"
        Me.AdvMercadoCliente.Size = New System.Drawing.Size(120, 23)
        Me.AdvMercadoCliente.TabIndex = 13
        '
        'AdvTipoCliente
        '
        Me.AdvTipoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoCliente.EntityName = "TipoCliente"
        Me.AdvTipoCliente.Location = New System.Drawing.Point(848, 112)
        Me.AdvTipoCliente.Name = "AdvTipoCliente"
        Me.AdvTipoCliente.PrimaryDataFields = "IDTipoCliente"
        Me.AdvTipoCliente.SecondaryDataFields = "IDTipoCliente"
        Me.AdvTipoCliente.Size = New System.Drawing.Size(120, 23)
        Me.AdvTipoCliente.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(752, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Tipo"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(752, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Mercado"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(752, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Zona"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(496, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Fecha desde"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(208, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "SubFamilia"
        '
        'Frame1
        '
        Me.Frame1.Location = New System.Drawing.Point(448, 32)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(8, 120)
        Me.Frame1.TabIndex = 20
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Frame1"
        '
        'CIEcoVidrio
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1008, 518)
        Me.EntityName = ""
        Me.KeyField = ""
        Me.Name = "CIEcoVidrio"
        Me.Text = "CIEcoVidrio"
        Me.ViewName = ""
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

End Class
