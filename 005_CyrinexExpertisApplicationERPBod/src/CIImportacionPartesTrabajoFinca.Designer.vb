<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIImportacionPartesTrabajoFinca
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
        Me.components = New System.ComponentModel.Container()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIImportacionPartesTrabajoFinca))
        Dim CmbTipoPlantilla_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.txtRutaPlantilla = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.CmdPlantilla = New Cyrinex.Expertis.Engine.UI.Button()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.lblPlantilla = New Cyrinex.Expertis.Engine.UI.Label()
        Me.OpenFileDiag = New System.Windows.Forms.OpenFileDialog()
        Me.LblTipoPlantilla = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbTipoPlantilla = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbTipoPlantilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.CmbTipoPlantilla)
        Me.FilterPanel.Controls.Add(Me.LblTipoPlantilla)
        Me.FilterPanel.Controls.Add(Me.txtRutaPlantilla)
        Me.FilterPanel.Controls.Add(Me.CmdPlantilla)
        Me.FilterPanel.Controls.Add(Me.lblPlantilla)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 341)
        Me.FilterPanel.Size = New System.Drawing.Size(699, 95)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(699, 341)
        '
        'Grid
        '
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImgList
        Me.Grid.Size = New System.Drawing.Size(699, 341)
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(203, 28)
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
        'txtRutaPlantilla
        '
        Me.txtRutaPlantilla.DisabledBackColor = System.Drawing.Color.White
        Me.txtRutaPlantilla.Location = New System.Drawing.Point(90, 53)
        Me.txtRutaPlantilla.Name = "txtRutaPlantilla"
        Me.txtRutaPlantilla.Size = New System.Drawing.Size(466, 21)
        Me.txtRutaPlantilla.TabIndex = 2
        '
        'CmdPlantilla
        '
        Me.CmdPlantilla.ImageIndex = 0
        Me.CmdPlantilla.ImageList = Me.ImgList
        Me.CmdPlantilla.Location = New System.Drawing.Point(63, 53)
        Me.CmdPlantilla.Name = "CmdPlantilla"
        Me.CmdPlantilla.Size = New System.Drawing.Size(21, 21)
        Me.CmdPlantilla.TabIndex = 1
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "folder_view.ico")
        Me.ImgList.Images.SetKeyName(1, "data_error.ico")
        '
        'lblPlantilla
        '
        Me.lblPlantilla.Location = New System.Drawing.Point(6, 57)
        Me.lblPlantilla.Name = "lblPlantilla"
        Me.lblPlantilla.Size = New System.Drawing.Size(51, 13)
        Me.lblPlantilla.TabIndex = 7
        Me.lblPlantilla.Text = "Plantilla"
        '
        'LblTipoPlantilla
        '
        Me.LblTipoPlantilla.Location = New System.Drawing.Point(6, 27)
        Me.LblTipoPlantilla.Name = "LblTipoPlantilla"
        Me.LblTipoPlantilla.Size = New System.Drawing.Size(79, 13)
        Me.LblTipoPlantilla.TabIndex = 8
        Me.LblTipoPlantilla.Text = "Tipo Plantilla"
        '
        'CmbTipoPlantilla
        '
        Me.CmbTipoPlantilla.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbTipoPlantilla_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoPlantilla_DesignTimeLayout.LayoutString")
        Me.CmbTipoPlantilla.DesignTimeLayout = CmbTipoPlantilla_DesignTimeLayout
        Me.CmbTipoPlantilla.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoPlantilla.DisplayMember = "Text"
        Me.CmbTipoPlantilla.Location = New System.Drawing.Point(90, 23)
        Me.CmbTipoPlantilla.Name = "CmbTipoPlantilla"
        Me.CmbTipoPlantilla.SelectedIndex = -1
        Me.CmbTipoPlantilla.SelectedItem = Nothing
        Me.CmbTipoPlantilla.Size = New System.Drawing.Size(239, 21)
        Me.CmbTipoPlantilla.TabIndex = 0
        Me.CmbTipoPlantilla.ValueMember = "Value"
        '
        'CIImportacionPartesTrabajoFinca
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 524)
        Me.Name = "CIImportacionPartesTrabajoFinca"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbTipoPlantilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtRutaPlantilla As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents CmdPlantilla As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblPlantilla As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDiag As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CmbTipoPlantilla As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblTipoPlantilla As Cyrinex.Expertis.Engine.UI.Label
End Class
