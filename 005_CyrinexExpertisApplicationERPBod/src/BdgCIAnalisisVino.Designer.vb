Partial Class BdgCIAnalisisVino
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Código generado por el Diseñador de Windows Forms "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblIDDeposito As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDDeposito As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDEstadoVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEstadoVino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDVariable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDVariable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFecha1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaVinoDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaVino1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaVinoHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblNVinoAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advNVinoAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCodigoFoss As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCodigoFoss As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDSubfamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDSubfamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDTipo As Cyrinex.Expertis.Engine.UI.AdvSearch

    'Esta referencia es obligatoria para el Diseñador de Windows Forms.
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIAnalisisVino))
        Me.lblIDDeposito = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDDeposito = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDEstadoVino = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDEstadoVino = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDVariable = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDVariable = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDAnalisis = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDAnalisis = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label()
        Me.clbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFecha1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.clbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaVino = New Cyrinex.Expertis.Engine.UI.Label()
        Me.clbFechaVinoDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaVino1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.clbFechaVinoHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblNVinoAnalisis = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advNVinoAnalisis = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblCodigoFoss = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advCodigoFoss = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDTipo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDSubfamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDSubfamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advIDFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advIDTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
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
        Me.FilterPanel.Controls.Add(Me.lblIDTipo)
        Me.FilterPanel.Controls.Add(Me.lblIDFamilia)
        Me.FilterPanel.Controls.Add(Me.lblIDSubfamilia)
        Me.FilterPanel.Controls.Add(Me.advIDSubfamilia)
        Me.FilterPanel.Controls.Add(Me.advIDFamilia)
        Me.FilterPanel.Controls.Add(Me.advIDTipo)
        Me.FilterPanel.Controls.Add(Me.advCodigoFoss)
        Me.FilterPanel.Controls.Add(Me.advNVinoAnalisis)
        Me.FilterPanel.Controls.Add(Me.clbFechaVinoHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaVinoDesde)
        Me.FilterPanel.Controls.Add(Me.clbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.advIDAnalisis)
        Me.FilterPanel.Controls.Add(Me.advIDVariable)
        Me.FilterPanel.Controls.Add(Me.advIDEstadoVino)
        Me.FilterPanel.Controls.Add(Me.advIDArticulo)
        Me.FilterPanel.Controls.Add(Me.advIDDeposito)
        Me.FilterPanel.Controls.Add(Me.lblIDDeposito)
        Me.FilterPanel.Controls.Add(Me.lblIDArticulo)
        Me.FilterPanel.Controls.Add(Me.lblIDEstadoVino)
        Me.FilterPanel.Controls.Add(Me.lblIDVariable)
        Me.FilterPanel.Controls.Add(Me.lblIDAnalisis)
        Me.FilterPanel.Controls.Add(Me.lblFecha)
        Me.FilterPanel.Controls.Add(Me.lblFecha1)
        Me.FilterPanel.Controls.Add(Me.lblFechaVino)
        Me.FilterPanel.Controls.Add(Me.lblFechaVino1)
        Me.FilterPanel.Controls.Add(Me.lblNVinoAnalisis)
        Me.FilterPanel.Controls.Add(Me.lblCodigoFoss)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 181)
        Me.FilterPanel.Size = New System.Drawing.Size(728, 128)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(728, 181)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "BdgVinoAnalisis"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Size = New System.Drawing.Size(728, 181)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "frmBdgCIAnalisisVino"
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
        Me.MainPanel.Size = New System.Drawing.Size(728, 309)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(728, 309)
        '
        'lblIDDeposito
        '
        Me.lblIDDeposito.Location = New System.Drawing.Point(8, 24)
        Me.lblIDDeposito.Name = "lblIDDeposito"
        Me.lblIDDeposito.Size = New System.Drawing.Size(57, 13)
        Me.lblIDDeposito.TabIndex = 0
        Me.lblIDDeposito.Text = "Deposito"
        '
        'advIDDeposito
        '
        Me.TryDataBinding(Me.advIDDeposito, New System.Windows.Forms.Binding("Text", Me, "IDDeposito", True))
        Me.advIDDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.advIDDeposito.EntityName = "BdgDeposito"
        Me.advIDDeposito.Location = New System.Drawing.Point(80, 24)
        Me.advIDDeposito.Name = "advIDDeposito"
        Me.advIDDeposito.PrimaryDataFields = "idDeposito"
        Me.advIDDeposito.SecondaryDataFields = "IdDeposito"
        Me.advIDDeposito.Size = New System.Drawing.Size(86, 23)
        Me.advIDDeposito.TabIndex = 1
        '
        'lblIDArticulo
        '
        Me.lblIDArticulo.Location = New System.Drawing.Point(8, 48)
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Size = New System.Drawing.Size(32, 13)
        Me.lblIDArticulo.TabIndex = 2
        Me.lblIDArticulo.Text = "Vino"
        '
        'advIDArticulo
        '
        Me.TryDataBinding(Me.advIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(80, 48)
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(86, 23)
        Me.advIDArticulo.TabIndex = 3
        '
        'lblIDEstadoVino
        '
        Me.lblIDEstadoVino.Location = New System.Drawing.Point(176, 24)
        Me.lblIDEstadoVino.Name = "lblIDEstadoVino"
        Me.lblIDEstadoVino.Size = New System.Drawing.Size(74, 13)
        Me.lblIDEstadoVino.TabIndex = 4
        Me.lblIDEstadoVino.Text = "Estado Vino"
        '
        'advIDEstadoVino
        '
        Me.TryDataBinding(Me.advIDEstadoVino, New System.Windows.Forms.Binding("Text", Me, "IDEstadoVino", True))
        Me.advIDEstadoVino.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEstadoVino.EntityName = "bdgEstadoVino"
        Me.advIDEstadoVino.Location = New System.Drawing.Point(264, 24)
        Me.advIDEstadoVino.Name = "advIDEstadoVino"
        Me.advIDEstadoVino.PrimaryDataFields = "IDEstadoVino"
        Me.advIDEstadoVino.SecondaryDataFields = "IdEstadoVino"
        Me.advIDEstadoVino.Size = New System.Drawing.Size(86, 23)
        Me.advIDEstadoVino.TabIndex = 5
        '
        'lblIDVariable
        '
        Me.lblIDVariable.Location = New System.Drawing.Point(176, 48)
        Me.lblIDVariable.Name = "lblIDVariable"
        Me.lblIDVariable.Size = New System.Drawing.Size(53, 13)
        Me.lblIDVariable.TabIndex = 6
        Me.lblIDVariable.Text = "Variable"
        '
        'advIDVariable
        '
        Me.TryDataBinding(Me.advIDVariable, New System.Windows.Forms.Binding("Text", Me, "IDVariable", True))
        Me.advIDVariable.DisabledBackColor = System.Drawing.Color.White
        Me.advIDVariable.EntityName = "bdgVariable"
        Me.advIDVariable.Location = New System.Drawing.Point(264, 48)
        Me.advIDVariable.Name = "advIDVariable"
        Me.advIDVariable.PrimaryDataFields = "IDVariable"
        Me.advIDVariable.SecondaryDataFields = "IdVariable"
        Me.advIDVariable.Size = New System.Drawing.Size(86, 23)
        Me.advIDVariable.TabIndex = 7
        '
        'lblIDAnalisis
        '
        Me.lblIDAnalisis.Location = New System.Drawing.Point(8, 72)
        Me.lblIDAnalisis.Name = "lblIDAnalisis"
        Me.lblIDAnalisis.Size = New System.Drawing.Size(50, 13)
        Me.lblIDAnalisis.TabIndex = 8
        Me.lblIDAnalisis.Text = "Analisis"
        '
        'advIDAnalisis
        '
        Me.TryDataBinding(Me.advIDAnalisis, New System.Windows.Forms.Binding("Text", Me, "IDAnalisis", True))
        Me.advIDAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.advIDAnalisis.EntityName = "BdgAnalisis"
        Me.advIDAnalisis.Location = New System.Drawing.Point(80, 72)
        Me.advIDAnalisis.Name = "advIDAnalisis"
        Me.advIDAnalisis.PrimaryDataFields = "IDAnalisis"
        Me.advIDAnalisis.SecondaryDataFields = "IDAnalisis"
        Me.advIDAnalisis.Size = New System.Drawing.Size(86, 23)
        Me.advIDAnalisis.TabIndex = 9
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(360, 27)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(80, 13)
        Me.lblFecha.TabIndex = 10
        Me.lblFecha.Text = "Fecha Desde"
        '
        'clbFechaDesde
        '
        Me.TryDataBinding(Me.clbFechaDesde, New System.Windows.Forms.Binding("BindableValue", Me, "Fecha", True))
        Me.clbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDesde.Location = New System.Drawing.Point(448, 24)
        Me.clbFechaDesde.Name = "clbFechaDesde"
        Me.clbFechaDesde.Size = New System.Drawing.Size(88, 21)
        Me.clbFechaDesde.TabIndex = 11
        '
        'lblFecha1
        '
        Me.lblFecha1.Location = New System.Drawing.Point(552, 27)
        Me.lblFecha1.Name = "lblFecha1"
        Me.lblFecha1.Size = New System.Drawing.Size(76, 13)
        Me.lblFecha1.TabIndex = 12
        Me.lblFecha1.Text = "Fecha Hasta"
        '
        'clbFechaHasta
        '
        Me.TryDataBinding(Me.clbFechaHasta, New System.Windows.Forms.Binding("BindableValue", Me, "Fecha", True))
        Me.clbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaHasta.Location = New System.Drawing.Point(632, 24)
        Me.clbFechaHasta.Name = "clbFechaHasta"
        Me.clbFechaHasta.Size = New System.Drawing.Size(88, 21)
        Me.clbFechaHasta.TabIndex = 13
        '
        'lblFechaVino
        '
        Me.lblFechaVino.Location = New System.Drawing.Point(360, 51)
        Me.lblFechaVino.Name = "lblFechaVino"
        Me.lblFechaVino.Size = New System.Drawing.Size(61, 13)
        Me.lblFechaVino.TabIndex = 14
        Me.lblFechaVino.Text = "F. Vino D."
        '
        'clbFechaVinoDesde
        '
        Me.TryDataBinding(Me.clbFechaVinoDesde, New System.Windows.Forms.Binding("BindableValue", Me, "FechaVino", True))
        Me.clbFechaVinoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaVinoDesde.Location = New System.Drawing.Point(448, 48)
        Me.clbFechaVinoDesde.Name = "clbFechaVinoDesde"
        Me.clbFechaVinoDesde.Size = New System.Drawing.Size(88, 21)
        Me.clbFechaVinoDesde.TabIndex = 15
        '
        'lblFechaVino1
        '
        Me.lblFechaVino1.Location = New System.Drawing.Point(552, 51)
        Me.lblFechaVino1.Name = "lblFechaVino1"
        Me.lblFechaVino1.Size = New System.Drawing.Size(60, 13)
        Me.lblFechaVino1.TabIndex = 16
        Me.lblFechaVino1.Text = "F. Vino H."
        '
        'clbFechaVinoHasta
        '
        Me.TryDataBinding(Me.clbFechaVinoHasta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaVino", True))
        Me.clbFechaVinoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaVinoHasta.Location = New System.Drawing.Point(632, 48)
        Me.clbFechaVinoHasta.Name = "clbFechaVinoHasta"
        Me.clbFechaVinoHasta.Size = New System.Drawing.Size(88, 21)
        Me.clbFechaVinoHasta.TabIndex = 17
        '
        'lblNVinoAnalisis
        '
        Me.lblNVinoAnalisis.Location = New System.Drawing.Point(176, 72)
        Me.lblNVinoAnalisis.Name = "lblNVinoAnalisis"
        Me.lblNVinoAnalisis.Size = New System.Drawing.Size(79, 13)
        Me.lblNVinoAnalisis.TabIndex = 18
        Me.lblNVinoAnalisis.Text = "Análisis Vino"
        '
        'advNVinoAnalisis
        '
        Me.TryDataBinding(Me.advNVinoAnalisis, New System.Windows.Forms.Binding("Text", Me, "NVinoAnalisis", True))
        Me.advNVinoAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.advNVinoAnalisis.DisplayField = "NVinoAnalisis"
        Me.advNVinoAnalisis.EntityName = "bdgVinoAnalisis"
        Me.advNVinoAnalisis.Location = New System.Drawing.Point(264, 72)
        Me.advNVinoAnalisis.Name = "advNVinoAnalisis"
        Me.advNVinoAnalisis.PrimaryDataFields = "NVinoAnalisis"
        Me.advNVinoAnalisis.SecondaryDataFields = "NVinoAnalisis"
        Me.advNVinoAnalisis.Size = New System.Drawing.Size(86, 23)
        Me.advNVinoAnalisis.TabIndex = 19
        '
        'lblCodigoFoss
        '
        Me.lblCodigoFoss.Location = New System.Drawing.Point(360, 72)
        Me.lblCodigoFoss.Name = "lblCodigoFoss"
        Me.lblCodigoFoss.Size = New System.Drawing.Size(88, 13)
        Me.lblCodigoFoss.TabIndex = 20
        Me.lblCodigoFoss.Text = "Cód Foss Vino"
        '
        'advCodigoFoss
        '
        Me.TryDataBinding(Me.advCodigoFoss, New System.Windows.Forms.Binding("Text", Me, "CodigoFoss", True))
        Me.advCodigoFoss.DisabledBackColor = System.Drawing.Color.White
        Me.advCodigoFoss.DisplayField = "CodigoFoss"
        Me.advCodigoFoss.EntityName = "bdgVinoAnalisis"
        Me.advCodigoFoss.Location = New System.Drawing.Point(448, 72)
        Me.advCodigoFoss.Name = "advCodigoFoss"
        Me.advCodigoFoss.PrimaryDataFields = "CodigoFoss"
        Me.advCodigoFoss.SecondaryDataFields = "CodigoFoss"
        Me.advCodigoFoss.Size = New System.Drawing.Size(88, 23)
        Me.advCodigoFoss.TabIndex = 21
        '
        'lblIDTipo
        '
        Me.lblIDTipo.Location = New System.Drawing.Point(8, 96)
        Me.lblIDTipo.Name = "lblIDTipo"
        Me.lblIDTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblIDTipo.TabIndex = 45
        Me.lblIDTipo.Text = "Tipo"
        '
        'lblIDFamilia
        '
        Me.lblIDFamilia.Location = New System.Drawing.Point(176, 96)
        Me.lblIDFamilia.Name = "lblIDFamilia"
        Me.lblIDFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblIDFamilia.TabIndex = 46
        Me.lblIDFamilia.Text = "Familia"
        '
        'lblIDSubfamilia
        '
        Me.lblIDSubfamilia.Location = New System.Drawing.Point(360, 96)
        Me.lblIDSubfamilia.Name = "lblIDSubfamilia"
        Me.lblIDSubfamilia.Size = New System.Drawing.Size(67, 13)
        Me.lblIDSubfamilia.TabIndex = 47
        Me.lblIDSubfamilia.Text = "Subfamilia"
        '
        'advIDSubfamilia
        '
        Me.TryDataBinding(Me.advIDSubfamilia, New System.Windows.Forms.Binding("Text", Me, "IDSubfamilia", True))
        Me.advIDSubfamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSubfamilia.EntityName = "Subfamilia"
        Me.advIDSubfamilia.Location = New System.Drawing.Point(448, 96)
        Me.advIDSubfamilia.Name = "advIDSubfamilia"
        Me.advIDSubfamilia.PrimaryDataFields = "IDSubfamilia"
        Me.advIDSubfamilia.Size = New System.Drawing.Size(88, 23)
        Me.advIDSubfamilia.TabIndex = 44
        '
        'advIDFamilia
        '
        Me.TryDataBinding(Me.advIDFamilia, New System.Windows.Forms.Binding("Text", Me, "IDFamilia", True))
        Me.advIDFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFamilia.DisplayField = "IDFamilia"
        Me.advIDFamilia.EntityName = "Familia"
        Me.advIDFamilia.Location = New System.Drawing.Point(264, 96)
        Me.advIDFamilia.Name = "advIDFamilia"
        Me.advIDFamilia.PrimaryDataFields = "IDFamilia"
        Me.advIDFamilia.Size = New System.Drawing.Size(86, 23)
        Me.advIDFamilia.TabIndex = 43
        '
        'advIDTipo
        '
        Me.TryDataBinding(Me.advIDTipo, New System.Windows.Forms.Binding("Text", Me, "IDTipo", True))
        Me.advIDTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipo.DisplayField = "IDTipo"
        Me.advIDTipo.EntityName = "TipoArticulo"
        Me.advIDTipo.Location = New System.Drawing.Point(80, 96)
        Me.advIDTipo.Name = "advIDTipo"
        Me.advIDTipo.PrimaryDataFields = "IDTipo"
        Me.advIDTipo.Size = New System.Drawing.Size(86, 23)
        Me.advIDTipo.TabIndex = 42
        '
        'BdgCIAnalisisVino
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(736, 397)
        Me.EntityName = "BdgVinoAnalisis"
        Me.Name = "BdgCIAnalisisVino"
        Me.Text = "BdgCIAnalisisVino"
        Me.ViewName = "frmBdgCIAnalisisVino"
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

#End Region

End Class
