<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIRecuperarDatos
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
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTabla_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIRecuperarDatos))
        Me.cbxTabla = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTabla = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPlantilla = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbPlantilla = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtRutaPlantilla = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.pnlColorCampoObligatorio = New System.Windows.Forms.Panel
        Me.lblObligatorio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDatosIncorrectos = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlColorDatosIncorrectos = New System.Windows.Forms.Panel
        Me.chkVerErrores = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxTabla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.chkVerErrores)
        Me.FilterPanel.Controls.Add(Me.lblDatosIncorrectos)
        Me.FilterPanel.Controls.Add(Me.pnlColorDatosIncorrectos)
        Me.FilterPanel.Controls.Add(Me.lblObligatorio)
        Me.FilterPanel.Controls.Add(Me.pnlColorCampoObligatorio)
        Me.FilterPanel.Controls.Add(Me.txtRutaPlantilla)
        Me.FilterPanel.Controls.Add(Me.cmbPlantilla)
        Me.FilterPanel.Controls.Add(Me.lblPlantilla)
        Me.FilterPanel.Controls.Add(Me.cbxTabla)
        Me.FilterPanel.Controls.Add(Me.lblTabla)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 190)
        Me.FilterPanel.Size = New System.Drawing.Size(710, 79)
        Me.FilterPanel.TabIndex = 1
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(710, 190)
        '
        'Grid
        '
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(710, 190)
        '
        'UiCommandManager1
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        '
        'Toolbar
        '
        Me.Toolbar.Location = New System.Drawing.Point(53, 0)
        Me.Toolbar.Size = New System.Drawing.Size(268, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(11, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(710, 269)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(710, 269)
        '
        'cbxTabla
        '
        cbxTabla_DesignTimeLayout.LayoutString = resources.GetString("cbxTabla_DesignTimeLayout.LayoutString")
        Me.cbxTabla.DesignTimeLayout = cbxTabla_DesignTimeLayout
        Me.cbxTabla.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTabla.EntityName = "TablasImportacionDatos"
        Me.cbxTabla.Location = New System.Drawing.Point(60, 23)
        Me.cbxTabla.Name = "cbxTabla"
        Me.cbxTabla.PrimaryDataFields = "Tabla"
        Me.cbxTabla.SecondaryDataFields = "Tabla"
        Me.cbxTabla.SelectedIndex = -1
        Me.cbxTabla.SelectedItem = Nothing
        Me.cbxTabla.Size = New System.Drawing.Size(284, 21)
        Me.cbxTabla.TabIndex = 0
        '
        'lblTabla
        '
        Me.lblTabla.Location = New System.Drawing.Point(5, 26)
        Me.lblTabla.Name = "lblTabla"
        Me.lblTabla.Size = New System.Drawing.Size(37, 13)
        Me.lblTabla.TabIndex = 3
        Me.lblTabla.Text = "Tabla"
        '
        'lblPlantilla
        '
        Me.lblPlantilla.Location = New System.Drawing.Point(5, 51)
        Me.lblPlantilla.Name = "lblPlantilla"
        Me.lblPlantilla.Size = New System.Drawing.Size(51, 13)
        Me.lblPlantilla.TabIndex = 4
        Me.lblPlantilla.Text = "Plantilla"
        '
        'cmbPlantilla
        '
        Me.cmbPlantilla.ImageIndex = 0
        Me.cmbPlantilla.ImageList = Me.ImageList1
        Me.cmbPlantilla.Location = New System.Drawing.Point(60, 47)
        Me.cmbPlantilla.Name = "cmbPlantilla"
        Me.cmbPlantilla.Size = New System.Drawing.Size(21, 21)
        Me.cmbPlantilla.TabIndex = 2
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_view.ico")
        Me.ImageList1.Images.SetKeyName(1, "data_error.ico")
        '
        'txtRutaPlantilla
        '
        Me.txtRutaPlantilla.DisabledBackColor = System.Drawing.Color.White
        Me.txtRutaPlantilla.Location = New System.Drawing.Point(84, 47)
        Me.txtRutaPlantilla.Name = "txtRutaPlantilla"
        Me.txtRutaPlantilla.Size = New System.Drawing.Size(466, 21)
        Me.txtRutaPlantilla.TabIndex = 3
        '
        'pnlColorCampoObligatorio
        '
        Me.pnlColorCampoObligatorio.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlColorCampoObligatorio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlColorCampoObligatorio.Location = New System.Drawing.Point(556, 23)
        Me.pnlColorCampoObligatorio.Name = "pnlColorCampoObligatorio"
        Me.pnlColorCampoObligatorio.Size = New System.Drawing.Size(21, 21)
        Me.pnlColorCampoObligatorio.TabIndex = 7
        '
        'lblObligatorio
        '
        Me.lblObligatorio.Location = New System.Drawing.Point(581, 27)
        Me.lblObligatorio.Name = "lblObligatorio"
        Me.lblObligatorio.Size = New System.Drawing.Size(100, 13)
        Me.lblObligatorio.TabIndex = 8
        Me.lblObligatorio.Text = "Dato Obligatorio"
        '
        'lblDatosIncorrectos
        '
        Me.lblDatosIncorrectos.Location = New System.Drawing.Point(581, 51)
        Me.lblDatosIncorrectos.Name = "lblDatosIncorrectos"
        Me.lblDatosIncorrectos.Size = New System.Drawing.Size(107, 13)
        Me.lblDatosIncorrectos.TabIndex = 12
        Me.lblDatosIncorrectos.Text = "Datos incorrectos"
        '
        'pnlColorDatosIncorrectos
        '
        Me.pnlColorDatosIncorrectos.BackColor = System.Drawing.Color.Tomato
        Me.pnlColorDatosIncorrectos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlColorDatosIncorrectos.Location = New System.Drawing.Point(556, 47)
        Me.pnlColorDatosIncorrectos.Name = "pnlColorDatosIncorrectos"
        Me.pnlColorDatosIncorrectos.Size = New System.Drawing.Size(21, 21)
        Me.pnlColorDatosIncorrectos.TabIndex = 11
        '
        'chkVerErrores
        '
        Me.chkVerErrores.Location = New System.Drawing.Point(365, 21)
        Me.chkVerErrores.Name = "chkVerErrores"
        Me.chkVerErrores.Size = New System.Drawing.Size(182, 23)
        Me.chkVerErrores.TabIndex = 1
        Me.chkVerErrores.Text = "Ver líneas con errores"
        '
        'CIRecuperarDatos
        '
        Me.AllowDynamicFilter = False
        Me.AllowUpdate = True
        Me.ClientSize = New System.Drawing.Size(718, 357)
        Me.Name = "CIRecuperarDatos"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxTabla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblPlantilla As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTabla As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTabla As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtRutaPlantilla As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmbPlantilla As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblObligatorio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlColorCampoObligatorio As System.Windows.Forms.Panel
    Friend WithEvents lblDatosIncorrectos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlColorDatosIncorrectos As System.Windows.Forms.Panel
    Friend WithEvents chkVerErrores As Cyrinex.Expertis.Engine.UI.CheckBox
End Class
