Imports Cyrinex.Expertis.Application.ERP.RH
Namespace Global.Cyrinex.Lornezo.Application.ERP.RH
Partial Class CIPlanifEncuestaTrabajador
    Inherits Cyrinex.Lornezo.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblOperario As Cyrinex.Lornezo.Engine.UI.Label
    Friend WithEvents advIDOperario As Cyrinex.Lornezo.Engine.UI.AdvSearch
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents lblFechaHasta As Engine.UI.Label
    Friend WithEvents lblFechaDesde As Engine.UI.Label
    Friend WithEvents cbxFechaInicioHasta As Engine.UI.CalendarBox
    Friend WithEvents cbxFechaInicioDesde As Engine.UI.CalendarBox
    Friend WithEvents lblEstado As Engine.UI.Label
    Friend WithEvents cbxEstado As Engine.UI.ComboBox
    Friend WithEvents cbxTipo As Engine.UI.ComboBox
    Friend WithEvents AdvIDAccion As Engine.UI.AdvSearch
    Friend WithEvents lblTipoEncuesta As Engine.UI.Label
    Friend WithEvents lblAccionFormativa As Engine.UI.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIPlanifEncuestaTrabajador))
        Me.lblOperario = New Cyrinex.Lornezo.Engine.UI.Label
        Me.advIDOperario = New Cyrinex.Lornezo.Engine.UI.AdvSearch
        Me.lblFechaHasta = New Cyrinex.Lornezo.Engine.UI.Label
        Me.lblFechaDesde = New Cyrinex.Lornezo.Engine.UI.Label
        Me.cbxFechaInicioHasta = New Cyrinex.Lornezo.Engine.UI.CalendarBox
        Me.cbxFechaInicioDesde = New Cyrinex.Lornezo.Engine.UI.CalendarBox
        Me.lblEstado = New Cyrinex.Lornezo.Engine.UI.Label
        Me.cbxEstado = New Cyrinex.Lornezo.Engine.UI.ComboBox
        Me.cbxTipo = New Cyrinex.Lornezo.Engine.UI.ComboBox
        Me.lblTipoEncuesta = New Cyrinex.Lornezo.Engine.UI.Label
        Me.lblAccionFormativa = New Cyrinex.Lornezo.Engine.UI.Label
        Me.AdvIDAccion = New Cyrinex.Lornezo.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblAccionFormativa)
        Me.FilterPanel.Controls.Add(Me.AdvIDAccion)
        Me.FilterPanel.Controls.Add(Me.cbxTipo)
        Me.FilterPanel.Controls.Add(Me.lblTipoEncuesta)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.cbxEstado)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaInicioHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaInicioDesde)
        Me.FilterPanel.Controls.Add(Me.lblOperario)
        Me.FilterPanel.Controls.Add(Me.advIDOperario)
        Me.FilterPanel.Size = New System.Drawing.Size(640, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(640, 189)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "RHEncuesta"
        Me.Grid.Size = New System.Drawing.Size(640, 189)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vRHCIPlanifEncuestaTrabajador"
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
        Me.MainPanel.Size = New System.Drawing.Size(640, 269)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(640, 269)
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(16, 25)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(57, 13)
        Me.lblOperario.TabIndex = 14
        Me.lblOperario.Text = "Operario"
        '
        'advIDOperario
        '
        Me.advIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperario.EntityName = "RHOperario"
        Me.advIDOperario.Location = New System.Drawing.Point(80, 22)
        Me.advIDOperario.Name = "advIDOperario"
        Me.advIDOperario.SecondaryDataFields = "IDOperario"
        Me.advIDOperario.Size = New System.Drawing.Size(94, 23)
        Me.advIDOperario.TabIndex = 0
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(208, 50)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaHasta.TabIndex = 18
        Me.lblFechaHasta.Text = "Fecha hasta"
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(208, 27)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(78, 13)
        Me.lblFechaDesde.TabIndex = 17
        Me.lblFechaDesde.Text = "Fecha desde"
        '
        'cbxFechaInicioHasta
        '
        Me.cbxFechaInicioHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicioHasta.Location = New System.Drawing.Point(296, 48)
        Me.cbxFechaInicioHasta.Name = "cbxFechaInicioHasta"
        Me.cbxFechaInicioHasta.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaInicioHasta.TabIndex = 3
        '
        'cbxFechaInicioDesde
        '
        Me.cbxFechaInicioDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicioDesde.Location = New System.Drawing.Point(296, 24)
        Me.cbxFechaInicioDesde.Name = "cbxFechaInicioDesde"
        Me.cbxFechaInicioDesde.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaInicioDesde.TabIndex = 2
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(16, 50)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 23
        Me.lblEstado.Text = "Estado"
        '
        'cbxEstado
        '
        GridEXLayout2.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = GridEXLayout2
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.Location = New System.Drawing.Point(80, 48)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(94, 21)
        Me.cbxEstado.TabIndex = 1
        '
        'cbxTipo
        '
        Me.TryDataBinding(Me.cbxTipo, New System.Windows.Forms.Binding("Value", Me, "Tipo", True))
        GridEXLayout3.LayoutString = resources.GetString("cbxTipo_DesignTimeLayout.LayoutString")
        Me.cbxTipo.DesignTimeLayout = GridEXLayout3
        Me.cbxTipo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipo.Location = New System.Drawing.Point(528, 24)
        Me.cbxTipo.Name = "cbxTipo"
        Me.cbxTipo.SelectedIndex = -1
        Me.cbxTipo.SelectedItem = Nothing
        Me.cbxTipo.Size = New System.Drawing.Size(94, 21)
        Me.cbxTipo.TabIndex = 4
        '
        'lblTipoEncuesta
        '
        Me.lblTipoEncuesta.Location = New System.Drawing.Point(416, 26)
        Me.lblTipoEncuesta.Name = "lblTipoEncuesta"
        Me.lblTipoEncuesta.Size = New System.Drawing.Size(86, 13)
        Me.lblTipoEncuesta.TabIndex = 25
        Me.lblTipoEncuesta.Text = "Tipo Encuesta"
        '
        'lblAccionFormativa
        '
        Me.lblAccionFormativa.Location = New System.Drawing.Point(416, 51)
        Me.lblAccionFormativa.Name = "lblAccionFormativa"
        Me.lblAccionFormativa.Size = New System.Drawing.Size(105, 13)
        Me.lblAccionFormativa.TabIndex = 27
        Me.lblAccionFormativa.Text = "Acción Formativa"
        '
        'AdvIDAccion
        '
        Me.AdvIDAccion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAccion.DisplayField = "CodAccion"
        Me.AdvIDAccion.EntityName = "RHAccionFormacion"
        Me.AdvIDAccion.Location = New System.Drawing.Point(528, 48)
        Me.AdvIDAccion.Name = "AdvIDAccion"
        Me.AdvIDAccion.SecondaryDataFields = "IDAccion"
        Me.AdvIDAccion.Size = New System.Drawing.Size(94, 23)
        Me.AdvIDAccion.TabIndex = 5
        '
        'CIPlanifEncuestaTrabajador
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(648, 357)
        Me.EntityName = "RHEncuesta"
        Me.Name = "CIPlanifEncuestaTrabajador"
        Me.Text = "CIPlanifEncuestaTrabajador"
        Me.ViewName = "vRHCIPlanifEncuestaTrabajador"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
