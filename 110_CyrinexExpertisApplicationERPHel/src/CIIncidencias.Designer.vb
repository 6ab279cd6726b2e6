<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIIncidencias
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIIncidencias))
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxConforme_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblFechaRegistroDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaRegistroHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaRegistroDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaRegistroHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaRespuestaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaRespuestaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaRespuestaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaRespuestaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxConforme = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblConforme = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxConforme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cbxConforme)
        Me.FilterPanel.Controls.Add(Me.lblConforme)
        Me.FilterPanel.Controls.Add(Me.cbxEstado)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.lblFechaRespuestaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaRespuestaHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaRespuestaDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaRespuestaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaRegistroDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaRegistroHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaRegistroDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaRegistroHasta)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 266)
        Me.FilterPanel.Size = New System.Drawing.Size(787, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(787, 266)
        '
        'Grid
        '
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.AlternatingColors = True
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "EmpresaIncidencia"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.Size = New System.Drawing.Size(787, 266)
        Me.Grid.ViewName = ""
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
        Me.MainPanel.Size = New System.Drawing.Size(787, 346)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(787, 346)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(1, "folder_delete.ico")
        '
        'lblFechaRegistroDesde
        '
        Me.lblFechaRegistroDesde.Location = New System.Drawing.Point(367, 28)
        Me.lblFechaRegistroDesde.Name = "lblFechaRegistroDesde"
        Me.lblFechaRegistroDesde.Size = New System.Drawing.Size(131, 13)
        Me.lblFechaRegistroDesde.TabIndex = 18
        Me.lblFechaRegistroDesde.Text = "Fecha Registro Desde"
        '
        'lblFechaRegistroHasta
        '
        Me.lblFechaRegistroHasta.Location = New System.Drawing.Point(618, 28)
        Me.lblFechaRegistroHasta.Name = "lblFechaRegistroHasta"
        Me.lblFechaRegistroHasta.Size = New System.Drawing.Size(48, 13)
        Me.lblFechaRegistroHasta.TabIndex = 20
        Me.lblFechaRegistroHasta.Text = "- Hasta"
        '
        'cbxFechaRegistroDesde
        '
        Me.cbxFechaRegistroDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaRegistroDesde.Location = New System.Drawing.Point(514, 24)
        Me.cbxFechaRegistroDesde.Name = "cbxFechaRegistroDesde"
        Me.cbxFechaRegistroDesde.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaRegistroDesde.TabIndex = 2
        '
        'cbxFechaRegistroHasta
        '
        Me.cbxFechaRegistroHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaRegistroHasta.Location = New System.Drawing.Point(670, 24)
        Me.cbxFechaRegistroHasta.Name = "cbxFechaRegistroHasta"
        Me.cbxFechaRegistroHasta.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaRegistroHasta.TabIndex = 3
        '
        'lblFechaRespuestaDesde
        '
        Me.lblFechaRespuestaDesde.Location = New System.Drawing.Point(367, 52)
        Me.lblFechaRespuestaDesde.Name = "lblFechaRespuestaDesde"
        Me.lblFechaRespuestaDesde.Size = New System.Drawing.Size(143, 13)
        Me.lblFechaRespuestaDesde.TabIndex = 27
        Me.lblFechaRespuestaDesde.Text = "Fecha Respuesta Desde"
        '
        'lblFechaRespuestaHasta
        '
        Me.lblFechaRespuestaHasta.Location = New System.Drawing.Point(618, 52)
        Me.lblFechaRespuestaHasta.Name = "lblFechaRespuestaHasta"
        Me.lblFechaRespuestaHasta.Size = New System.Drawing.Size(48, 13)
        Me.lblFechaRespuestaHasta.TabIndex = 28
        Me.lblFechaRespuestaHasta.Text = "- Hasta"
        '
        'cbxFechaRespuestaDesde
        '
        Me.cbxFechaRespuestaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaRespuestaDesde.Location = New System.Drawing.Point(514, 48)
        Me.cbxFechaRespuestaDesde.Name = "cbxFechaRespuestaDesde"
        Me.cbxFechaRespuestaDesde.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaRespuestaDesde.TabIndex = 4
        '
        'cbxFechaRespuestaHasta
        '
        Me.cbxFechaRespuestaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaRespuestaHasta.Location = New System.Drawing.Point(670, 48)
        Me.cbxFechaRespuestaHasta.Name = "cbxFechaRespuestaHasta"
        Me.cbxFechaRespuestaHasta.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaRespuestaHasta.TabIndex = 5
        '
        'cbxEstado
        '
        cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.Location = New System.Drawing.Point(80, 24)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(130, 21)
        Me.cbxEstado.TabIndex = 0
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(13, 28)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 43
        Me.lblEstado.Text = "Estado"
        '
        'cbxConforme
        '
        cbxConforme_DesignTimeLayout.LayoutString = resources.GetString("cbxConforme_DesignTimeLayout.LayoutString")
        Me.cbxConforme.DesignTimeLayout = cbxConforme_DesignTimeLayout
        Me.cbxConforme.DisabledBackColor = System.Drawing.Color.White
        Me.cbxConforme.Location = New System.Drawing.Point(80, 48)
        Me.cbxConforme.Name = "cbxConforme"
        Me.cbxConforme.SelectedIndex = -1
        Me.cbxConforme.SelectedItem = Nothing
        Me.cbxConforme.Size = New System.Drawing.Size(130, 21)
        Me.cbxConforme.TabIndex = 1
        '
        'lblConforme
        '
        Me.lblConforme.Location = New System.Drawing.Point(13, 52)
        Me.lblConforme.Name = "lblConforme"
        Me.lblConforme.Size = New System.Drawing.Size(64, 13)
        Me.lblConforme.TabIndex = 45
        Me.lblConforme.Text = "Conforme"
        '
        'CIIncidencias
        '
        Me.AllowUpdate = True
        Me.ClientSize = New System.Drawing.Size(795, 434)
        Me.EntityName = "EmpresaIncidencia"
        Me.Name = "CIIncidencias"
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
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxConforme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblFechaRegistroDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaRegistroHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaRegistroDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaRegistroHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaRespuestaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaRespuestaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaRespuestaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaRespuestaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxConforme As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblConforme As Cyrinex.Expertis.Engine.UI.Label

End Class
