Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CICalendarioDia
#Region "Código generado por el Diseñador de Windows Forms "
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents advOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents clbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblclbFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblclbFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CICalendarioDia))
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.advOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.clbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblclbFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblclbFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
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
        Me.FilterPanel.Controls.Add(Me.lblclbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblclbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.clbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblOperario)
        Me.FilterPanel.Controls.Add(Me.advOperario)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 213)
        Me.FilterPanel.Size = New System.Drawing.Size(600, 56)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(600, 213)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "CalendarioReferenciaAno"
        Me.Grid.Size = New System.Drawing.Size(600, 213)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCPHorasOperario"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(600, 269)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(600, 269)
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(8, 26)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(57, 13)
        Me.lblOperario.TabIndex = 106
        Me.lblOperario.Tag = ""
        Me.lblOperario.Text = "Operario"
        '
        'advOperario
        '
        Me.advOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advOperario.EntityName = "RHOperario"
        Me.advOperario.Location = New System.Drawing.Point(68, 24)
        Me.advOperario.MaxLength = 25
        Me.advOperario.Name = "advOperario"
        Me.advOperario.PrimaryDataFields = "IdOperario"
        Me.advOperario.SecondaryDataFields = "IdOperario"
        Me.advOperario.Size = New System.Drawing.Size(96, 23)
        Me.advOperario.TabIndex = 105
        '
        'clbFechaDesde
        '
        Me.clbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDesde.Location = New System.Drawing.Point(273, 24)
        Me.clbFechaDesde.Name = "clbFechaDesde"
        Me.clbFechaDesde.Size = New System.Drawing.Size(104, 21)
        Me.clbFechaDesde.TabIndex = 107
        '
        'lblclbFechaDesde
        '
        Me.lblclbFechaDesde.Location = New System.Drawing.Point(190, 26)
        Me.lblclbFechaDesde.Name = "lblclbFechaDesde"
        Me.lblclbFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblclbFechaDesde.TabIndex = 108
        Me.lblclbFechaDesde.Tag = ""
        Me.lblclbFechaDesde.Text = "Fecha Desde"
        '
        'lblclbFechaHasta
        '
        Me.lblclbFechaHasta.Location = New System.Drawing.Point(406, 26)
        Me.lblclbFechaHasta.Name = "lblclbFechaHasta"
        Me.lblclbFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblclbFechaHasta.TabIndex = 110
        Me.lblclbFechaHasta.Tag = ""
        Me.lblclbFechaHasta.Text = "Fecha Hasta"
        '
        'clbFechaHasta
        '
        Me.clbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaHasta.Location = New System.Drawing.Point(487, 24)
        Me.clbFechaHasta.Name = "clbFechaHasta"
        Me.clbFechaHasta.Size = New System.Drawing.Size(104, 21)
        Me.clbFechaHasta.TabIndex = 109
        '
        'CICalendarioDia
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(608, 357)
        Me.EntityName = "CalendarioReferenciaAno"
        Me.Name = "CICalendarioDia"
        Me.Text = "Consulta de Calendario por Dia y Operario"
        Me.ViewName = "vCPHorasOperario"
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
