<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParteRechazos
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents LblFwIDesdeFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmCriterio As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FrmCriterio = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFwIDesdeFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FrmCriterio.SuspendLayout()
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(171, 26)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.FrmCriterio)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(568, 337)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(568, 337)
        '
        'FrmCriterio
        '
        Me.FrmCriterio.Controls.Add(Me.LblFechaHasta)
        Me.FrmCriterio.Controls.Add(Me.LblFwIDesdeFecha)
        Me.FrmCriterio.Controls.Add(Me.ClbFechaHasta)
        Me.FrmCriterio.Controls.Add(Me.ClbFechaDesde)
        Me.FrmCriterio.Location = New System.Drawing.Point(84, 67)
        Me.FrmCriterio.Name = "FrmCriterio"
        Me.FrmCriterio.Size = New System.Drawing.Size(400, 200)
        Me.FrmCriterio.TabIndex = 0
        Me.FrmCriterio.TabStop = False
        Me.FrmCriterio.Text = "Criterios de Selección"
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(104, 112)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(74, 17)
        Me.LblFechaHasta.TabIndex = 6
        Me.LblFechaHasta.Text = "Fecha Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFwIDesdeFecha
        '
        Me.LblFwIDesdeFecha.Location = New System.Drawing.Point(100, 64)
        Me.LblFwIDesdeFecha.Name = "LblFwIDesdeFecha"
        Me.LblFwIDesdeFecha.Size = New System.Drawing.Size(76, 17)
        Me.LblFwIDesdeFecha.TabIndex = 5
        Me.LblFwIDesdeFecha.Text = "Fecha Desde"
        Me.LblFwIDesdeFecha.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.Location = New System.Drawing.Point(192, 112)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(114, 21)
        Me.ClbFechaHasta.TabIndex = 1
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.Location = New System.Drawing.Point(192, 64)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(114, 21)
        Me.ClbFechaDesde.TabIndex = 0
        '
        'ParteRechazos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(576, 421)
        Me.Name = "ParteRechazos"
        Me.Text = "ParteRechazos40"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FrmCriterio.ResumeLayout(False)

    End Sub

End Class
