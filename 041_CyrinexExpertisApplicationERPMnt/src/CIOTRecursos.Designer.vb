<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIOTRecursos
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
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIOTRecursos))
        Me.LblOperario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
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
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvOperario)
        Me.FilterPanel.Controls.Add(Me.LblOperario)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 349)
        Me.FilterPanel.Size = New System.Drawing.Size(699, 87)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(699, 349)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.Size = New System.Drawing.Size(699, 349)
        Me.Grid.ViewName = "vCIOTRecursos"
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
        Me.MainPanel.Size = New System.Drawing.Size(699, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(699, 436)
        '
        'LblOperario
        '
        Me.LblOperario.Location = New System.Drawing.Point(8, 30)
        Me.LblOperario.Name = "LblOperario"
        Me.LblOperario.Size = New System.Drawing.Size(57, 13)
        Me.LblOperario.TabIndex = 0
        Me.LblOperario.Text = "Operario"
        '
        'AdvOperario
        '
        Me.AdvOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOperario.EntityName = "Operario"
        Me.AdvOperario.Location = New System.Drawing.Point(79, 28)
        Me.AdvOperario.Name = "AdvOperario"
        Me.AdvOperario.SecondaryDataFields = "IDOperario"
        Me.AdvOperario.Size = New System.Drawing.Size(120, 23)
        Me.AdvOperario.TabIndex = 0
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(231, 30)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 2
        Me.LblFechaDesde.Text = "Fecha Desde"
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(317, 27)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(125, 21)
        Me.ClbFechaDesde.TabIndex = 1
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(317, 57)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(125, 21)
        Me.ClbFechaHasta.TabIndex = 2
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(231, 60)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHasta.TabIndex = 4
        Me.LblFechaHasta.Text = "Fecha Hasta"
        '
        'CIOTRecursos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 524)
        Me.Name = "CIOTRecursos"
        Me.ViewName = "vCIOTRecursos"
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
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
End Class
