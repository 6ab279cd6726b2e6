Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgMntoAgriculturaCentro
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoAgriculturaCentro))
        Me.txtNumInscripcionROMA = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNumInscripcionROMA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblCentro = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDCentro = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFechaAdquisicion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaUltInspeccion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.clbFechaAdquisicionDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.clbFechaAdquisicionHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblSep = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblSep2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.clbFechaUltInspeccionHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.clbFechaUltInspeccionDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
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
        Me.FilterPanel.Controls.Add(Me.lblSep2)
        Me.FilterPanel.Controls.Add(Me.clbFechaUltInspeccionHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaUltInspeccionDesde)
        Me.FilterPanel.Controls.Add(Me.lblSep)
        Me.FilterPanel.Controls.Add(Me.clbFechaAdquisicionHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaAdquisicionDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaUltInspeccion)
        Me.FilterPanel.Controls.Add(Me.lblFechaAdquisicion)
        Me.FilterPanel.Controls.Add(Me.txtNumInscripcionROMA)
        Me.FilterPanel.Controls.Add(Me.lblNumInscripcionROMA)
        Me.FilterPanel.Controls.Add(Me.lblCentro)
        Me.FilterPanel.Controls.Add(Me.AdvIDCentro)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 368)
        Me.FilterPanel.Size = New System.Drawing.Size(742, 89)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(742, 368)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "Centro"
        Me.Grid.KeyField = "IDCentro"
        Me.Grid.Size = New System.Drawing.Size(742, 368)
        Me.Grid.ViewName = "frmBdgAgriculturaCentro"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(316, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(742, 457)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(742, 457)
        '
        'txtNumInscripcionROMA
        '
        Me.txtNumInscripcionROMA.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumInscripcionROMA.Location = New System.Drawing.Point(142, 56)
        Me.txtNumInscripcionROMA.Name = "txtNumInscripcionROMA"
        Me.txtNumInscripcionROMA.Size = New System.Drawing.Size(108, 21)
        Me.txtNumInscripcionROMA.TabIndex = 1
        '
        'lblNumInscripcionROMA
        '
        Me.lblNumInscripcionROMA.Location = New System.Drawing.Point(15, 60)
        Me.lblNumInscripcionROMA.Name = "lblNumInscripcionROMA"
        Me.lblNumInscripcionROMA.Size = New System.Drawing.Size(125, 13)
        Me.lblNumInscripcionROMA.TabIndex = 6
        Me.lblNumInscripcionROMA.Text = "Nº Inscripción ROMA"
        '
        'lblCentro
        '
        Me.lblCentro.Location = New System.Drawing.Point(15, 30)
        Me.lblCentro.Name = "lblCentro"
        Me.lblCentro.Size = New System.Drawing.Size(46, 13)
        Me.lblCentro.TabIndex = 4
        Me.lblCentro.Text = "Centro"
        '
        'AdvIDCentro
        '
        Me.AdvIDCentro.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCentro.EntityName = "Centro"
        Me.AdvIDCentro.Location = New System.Drawing.Point(142, 25)
        Me.AdvIDCentro.Name = "AdvIDCentro"
        Me.AdvIDCentro.SecondaryDataFields = "IDCentro"
        Me.AdvIDCentro.Size = New System.Drawing.Size(108, 23)
        Me.AdvIDCentro.TabIndex = 0
        '
        'lblFechaAdquisicion
        '
        Me.lblFechaAdquisicion.Location = New System.Drawing.Point(339, 30)
        Me.lblFechaAdquisicion.Name = "lblFechaAdquisicion"
        Me.lblFechaAdquisicion.Size = New System.Drawing.Size(108, 13)
        Me.lblFechaAdquisicion.TabIndex = 7
        Me.lblFechaAdquisicion.Text = "Fecha Adquisición"
        '
        'lblFechaUltInspeccion
        '
        Me.lblFechaUltInspeccion.Location = New System.Drawing.Point(339, 60)
        Me.lblFechaUltInspeccion.Name = "lblFechaUltInspeccion"
        Me.lblFechaUltInspeccion.Size = New System.Drawing.Size(128, 13)
        Me.lblFechaUltInspeccion.TabIndex = 8
        Me.lblFechaUltInspeccion.Text = "Fecha Ult. Inspección"
        '
        'clbFechaAdquisicionDesde
        '
        Me.clbFechaAdquisicionDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaAdquisicionDesde.Location = New System.Drawing.Point(471, 25)
        Me.clbFechaAdquisicionDesde.Name = "clbFechaAdquisicionDesde"
        Me.clbFechaAdquisicionDesde.Size = New System.Drawing.Size(107, 21)
        Me.clbFechaAdquisicionDesde.TabIndex = 2
        '
        'clbFechaAdquisicionHasta
        '
        Me.clbFechaAdquisicionHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaAdquisicionHasta.Location = New System.Drawing.Point(604, 25)
        Me.clbFechaAdquisicionHasta.Name = "clbFechaAdquisicionHasta"
        Me.clbFechaAdquisicionHasta.Size = New System.Drawing.Size(107, 21)
        Me.clbFechaAdquisicionHasta.TabIndex = 3
        '
        'lblSep
        '
        Me.lblSep.Location = New System.Drawing.Point(583, 30)
        Me.lblSep.Name = "lblSep"
        Me.lblSep.Size = New System.Drawing.Size(12, 13)
        Me.lblSep.TabIndex = 11
        Me.lblSep.Text = "-"
        '
        'lblSep2
        '
        Me.lblSep2.Location = New System.Drawing.Point(583, 60)
        Me.lblSep2.Name = "lblSep2"
        Me.lblSep2.Size = New System.Drawing.Size(12, 13)
        Me.lblSep2.TabIndex = 14
        Me.lblSep2.Text = "-"
        '
        'clbFechaUltInspeccionHasta
        '
        Me.clbFechaUltInspeccionHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaUltInspeccionHasta.Location = New System.Drawing.Point(604, 56)
        Me.clbFechaUltInspeccionHasta.Name = "clbFechaUltInspeccionHasta"
        Me.clbFechaUltInspeccionHasta.Size = New System.Drawing.Size(107, 21)
        Me.clbFechaUltInspeccionHasta.TabIndex = 5
        '
        'clbFechaUltInspeccionDesde
        '
        Me.clbFechaUltInspeccionDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaUltInspeccionDesde.Location = New System.Drawing.Point(471, 56)
        Me.clbFechaUltInspeccionDesde.Name = "clbFechaUltInspeccionDesde"
        Me.clbFechaUltInspeccionDesde.Size = New System.Drawing.Size(107, 21)
        Me.clbFechaUltInspeccionDesde.TabIndex = 4
        '
        'BdgMntoAgriculturaCentro
        '
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(750, 545)
        Me.EntityName = "Centro"
        Me.KeyField = "IDCentro"
        Me.Name = "BdgMntoAgriculturaCentro"
        Me.Text = "Mantenimiento de Datos de Agricultura  de Centro"
        Me.ViewName = "frmBdgAgriculturaCentro"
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
    Public WithEvents txtNumInscripcionROMA As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblNumInscripcionROMA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCentro As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDCentro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFechaUltInspeccion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaAdquisicion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSep2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaUltInspeccionHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaUltInspeccionDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblSep As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaAdquisicionHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaAdquisicionDesde As Cyrinex.Expertis.Engine.UI.CalendarBox

End Class
