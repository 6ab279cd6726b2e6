<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoTablasMigracion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cbxCampoRelacion2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoTablasMigracion))
        Dim cbxCampoRelacion1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTablaHija_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTabla_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridCampos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblCampoRelacion2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCampoRelacion1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxCampoRelacion2 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxCampoRelacion1 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTablaHija = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTablaHija = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtDescTabla = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescTabla = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtEntidad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblEntidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTabla = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTabla = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlCampos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridCampos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnllblCampos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblClavePrimaria = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlColorClavePrimaria = New System.Windows.Forms.Panel
        Me.lblObligatorio = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlColorObligatorio = New System.Windows.Forms.Panel
        Me.lblCampos = New Cyrinex.Expertis.Engine.UI.Label
        Me.CheckBox1 = New Cyrinex.Expertis.Engine.UI.CheckBox
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlTop.suspendlayout()
        CType(Me.cbxCampoRelacion2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxCampoRelacion1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTablaHija, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTabla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCampos.suspendlayout()
        CType(Me.GridCampos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnllblCampos.suspendlayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(626, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.pnlCampos)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Size = New System.Drawing.Size(618, 383)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.CheckBox1)
        Me.pnlTop.Controls.Add(Me.lblCampoRelacion2)
        Me.pnlTop.Controls.Add(Me.lblCampoRelacion1)
        Me.pnlTop.Controls.Add(Me.cbxCampoRelacion2)
        Me.pnlTop.Controls.Add(Me.cbxCampoRelacion1)
        Me.pnlTop.Controls.Add(Me.lblTablaHija)
        Me.pnlTop.Controls.Add(Me.cbxTablaHija)
        Me.pnlTop.Controls.Add(Me.txtDescTabla)
        Me.pnlTop.Controls.Add(Me.lblDescTabla)
        Me.pnlTop.Controls.Add(Me.txtEntidad)
        Me.pnlTop.Controls.Add(Me.lblEntidad)
        Me.pnlTop.Controls.Add(Me.cbxTabla)
        Me.pnlTop.Controls.Add(Me.lblTabla)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(618, 110)
        Me.pnlTop.TabIndex = 0
        '
        'lblCampoRelacion2
        '
        Me.lblCampoRelacion2.Location = New System.Drawing.Point(357, 84)
        Me.lblCampoRelacion2.Name = "lblCampoRelacion2"
        Me.lblCampoRelacion2.Size = New System.Drawing.Size(111, 13)
        Me.lblCampoRelacion2.TabIndex = 11
        Me.lblCampoRelacion2.Text = "Campo Relación 2"
        '
        'lblCampoRelacion1
        '
        Me.lblCampoRelacion1.Location = New System.Drawing.Point(357, 60)
        Me.lblCampoRelacion1.Name = "lblCampoRelacion1"
        Me.lblCampoRelacion1.Size = New System.Drawing.Size(111, 13)
        Me.lblCampoRelacion1.TabIndex = 10
        Me.lblCampoRelacion1.Text = "Campo Relación 1"
        '
        'cbxCampoRelacion2
        '
        Me.TryDataBinding(Me.cbxCampoRelacion2, New System.Windows.Forms.Binding("Text", Me, "CampoRelacion2", True))
        cbxCampoRelacion2_DesignTimeLayout.LayoutString = resources.GetString("cbxCampoRelacion2_DesignTimeLayout.LayoutString")
        Me.cbxCampoRelacion2.DesignTimeLayout = cbxCampoRelacion2_DesignTimeLayout
        Me.cbxCampoRelacion2.DisabledBackColor = System.Drawing.Color.White
        Me.cbxCampoRelacion2.Location = New System.Drawing.Point(474, 80)
        Me.cbxCampoRelacion2.Name = "cbxCampoRelacion2"
        Me.cbxCampoRelacion2.SelectedIndex = -1
        Me.cbxCampoRelacion2.SelectedItem = Nothing
        Me.cbxCampoRelacion2.Size = New System.Drawing.Size(129, 21)
        Me.cbxCampoRelacion2.TabIndex = 9
        '
        'cbxCampoRelacion1
        '
        Me.TryDataBinding(Me.cbxCampoRelacion1, New System.Windows.Forms.Binding("Text", Me, "CampoRelacion1", True))
        cbxCampoRelacion1_DesignTimeLayout.LayoutString = resources.GetString("cbxCampoRelacion1_DesignTimeLayout.LayoutString")
        Me.cbxCampoRelacion1.DesignTimeLayout = cbxCampoRelacion1_DesignTimeLayout
        Me.cbxCampoRelacion1.DisabledBackColor = System.Drawing.Color.White
        Me.cbxCampoRelacion1.Location = New System.Drawing.Point(474, 56)
        Me.cbxCampoRelacion1.Name = "cbxCampoRelacion1"
        Me.cbxCampoRelacion1.SelectedIndex = -1
        Me.cbxCampoRelacion1.SelectedItem = Nothing
        Me.cbxCampoRelacion1.Size = New System.Drawing.Size(129, 21)
        Me.cbxCampoRelacion1.TabIndex = 8
        '
        'lblTablaHija
        '
        Me.lblTablaHija.Location = New System.Drawing.Point(10, 60)
        Me.lblTablaHija.Name = "lblTablaHija"
        Me.lblTablaHija.Size = New System.Drawing.Size(64, 13)
        Me.lblTablaHija.TabIndex = 7
        Me.lblTablaHija.Text = "Tabla Hija"
        '
        'cbxTablaHija
        '
        Me.TryDataBinding(Me.cbxTablaHija, New System.Windows.Forms.Binding("Text", Me, "TablaHija", True))
        cbxTablaHija_DesignTimeLayout.LayoutString = resources.GetString("cbxTablaHija_DesignTimeLayout.LayoutString")
        Me.cbxTablaHija.DesignTimeLayout = cbxTablaHija_DesignTimeLayout
        Me.cbxTablaHija.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTablaHija.Location = New System.Drawing.Point(88, 56)
        Me.cbxTablaHija.Name = "cbxTablaHija"
        Me.cbxTablaHija.SelectedIndex = -1
        Me.cbxTablaHija.SelectedItem = Nothing
        Me.cbxTablaHija.Size = New System.Drawing.Size(224, 21)
        Me.cbxTablaHija.TabIndex = 6
        '
        'txtDescTabla
        '
        Me.TryDataBinding(Me.txtDescTabla, New System.Windows.Forms.Binding("Text", Me, "DescTabla", True))
        Me.txtDescTabla.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescTabla.Location = New System.Drawing.Point(88, 32)
        Me.txtDescTabla.Name = "txtDescTabla"
        Me.txtDescTabla.Size = New System.Drawing.Size(515, 21)
        Me.txtDescTabla.TabIndex = 2
        '
        'lblDescTabla
        '
        Me.lblDescTabla.Location = New System.Drawing.Point(10, 35)
        Me.lblDescTabla.Name = "lblDescTabla"
        Me.lblDescTabla.Size = New System.Drawing.Size(73, 13)
        Me.lblDescTabla.TabIndex = 5
        Me.lblDescTabla.Text = "Descripción"
        '
        'txtEntidad
        '
        Me.TryDataBinding(Me.txtEntidad, New System.Windows.Forms.Binding("Text", Me, "Entidad", True))
        Me.txtEntidad.DisabledBackColor = System.Drawing.Color.White
        Me.txtEntidad.Enabled = False
        Me.txtEntidad.Location = New System.Drawing.Point(379, 8)
        Me.txtEntidad.Name = "txtEntidad"
        Me.txtEntidad.Size = New System.Drawing.Size(224, 21)
        Me.txtEntidad.TabIndex = 1
        '
        'lblEntidad
        '
        Me.lblEntidad.Location = New System.Drawing.Point(325, 11)
        Me.lblEntidad.Name = "lblEntidad"
        Me.lblEntidad.Size = New System.Drawing.Size(49, 13)
        Me.lblEntidad.TabIndex = 3
        Me.lblEntidad.Text = "Entidad"
        '
        'cbxTabla
        '
        Me.TryDataBinding(Me.cbxTabla, New System.Windows.Forms.Binding("Text", Me, "Tabla", True))
        cbxTabla_DesignTimeLayout.LayoutString = resources.GetString("cbxTabla_DesignTimeLayout.LayoutString")
        Me.cbxTabla.DesignTimeLayout = cbxTabla_DesignTimeLayout
        Me.cbxTabla.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTabla.Location = New System.Drawing.Point(88, 8)
        Me.cbxTabla.Name = "cbxTabla"
        Me.cbxTabla.SelectedIndex = -1
        Me.cbxTabla.SelectedItem = Nothing
        Me.cbxTabla.Size = New System.Drawing.Size(224, 21)
        Me.cbxTabla.TabIndex = 0
        '
        'lblTabla
        '
        Me.lblTabla.Location = New System.Drawing.Point(10, 11)
        Me.lblTabla.Name = "lblTabla"
        Me.lblTabla.Size = New System.Drawing.Size(38, 13)
        Me.lblTabla.TabIndex = 1
        Me.lblTabla.Text = "Tabla"
        '
        'pnlCampos
        '
        Me.pnlCampos.Controls.Add(Me.GridCampos)
        Me.pnlCampos.Controls.Add(Me.pnllblCampos)
        Me.pnlCampos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCampos.Location = New System.Drawing.Point(0, 110)
        Me.pnlCampos.Name = "pnlCampos"
        Me.pnlCampos.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.pnlCampos.Size = New System.Drawing.Size(618, 273)
        Me.pnlCampos.TabIndex = 1
        '
        'GridCampos
        '
        Me.GridCampos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridCampos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        GridCampos_DesignTimeLayout.LayoutString = resources.GetString("GridCampos_DesignTimeLayout.LayoutString")
        Me.GridCampos.DesignTimeLayout = GridCampos_DesignTimeLayout
        Me.GridCampos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCampos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCampos.EntityName = "CamposTablasImportacionDatos"
        Me.GridCampos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridCampos.FrozenColumns = 3
        Me.GridCampos.Location = New System.Drawing.Point(5, 29)
        Me.GridCampos.Name = "GridCampos"
        Me.GridCampos.PrimaryDataFields = "Tabla"
        Me.GridCampos.SecondaryDataFields = "Tabla"
        Me.GridCampos.Size = New System.Drawing.Size(608, 239)
        Me.GridCampos.TabIndex = 1
        Me.GridCampos.ViewName = "tbCamposTablasImportacionDatos"
        '
        'pnllblCampos
        '
        Me.pnllblCampos.Controls.Add(Me.lblClavePrimaria)
        Me.pnllblCampos.Controls.Add(Me.pnlColorClavePrimaria)
        Me.pnllblCampos.Controls.Add(Me.lblObligatorio)
        Me.pnllblCampos.Controls.Add(Me.pnlColorObligatorio)
        Me.pnllblCampos.Controls.Add(Me.lblCampos)
        Me.pnllblCampos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnllblCampos.Location = New System.Drawing.Point(5, 0)
        Me.pnllblCampos.Name = "pnllblCampos"
        Me.pnllblCampos.Size = New System.Drawing.Size(608, 29)
        Me.pnllblCampos.TabIndex = 0
        '
        'lblClavePrimaria
        '
        Me.lblClavePrimaria.Location = New System.Drawing.Point(378, 6)
        Me.lblClavePrimaria.Name = "lblClavePrimaria"
        Me.lblClavePrimaria.Size = New System.Drawing.Size(92, 13)
        Me.lblClavePrimaria.TabIndex = 16
        Me.lblClavePrimaria.Text = "Clave Primaria"
        '
        'pnlColorClavePrimaria
        '
        Me.pnlColorClavePrimaria.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pnlColorClavePrimaria.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlColorClavePrimaria.Location = New System.Drawing.Point(353, 2)
        Me.pnlColorClavePrimaria.Name = "pnlColorClavePrimaria"
        Me.pnlColorClavePrimaria.Size = New System.Drawing.Size(21, 21)
        Me.pnlColorClavePrimaria.TabIndex = 15
        '
        'lblObligatorio
        '
        Me.lblObligatorio.Location = New System.Drawing.Point(501, 6)
        Me.lblObligatorio.Name = "lblObligatorio"
        Me.lblObligatorio.Size = New System.Drawing.Size(100, 13)
        Me.lblObligatorio.TabIndex = 14
        Me.lblObligatorio.Text = "Dato Obligatorio"
        '
        'pnlColorObligatorio
        '
        Me.pnlColorObligatorio.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlColorObligatorio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlColorObligatorio.Location = New System.Drawing.Point(476, 2)
        Me.pnlColorObligatorio.Name = "pnlColorObligatorio"
        Me.pnlColorObligatorio.Size = New System.Drawing.Size(21, 21)
        Me.pnlColorObligatorio.TabIndex = 13
        '
        'lblCampos
        '
        Me.lblCampos.Location = New System.Drawing.Point(5, 3)
        Me.lblCampos.Name = "lblCampos"
        Me.lblCampos.Size = New System.Drawing.Size(54, 13)
        Me.lblCampos.TabIndex = 0
        Me.lblCampos.Text = "Campos"
        '
        'CheckBox1
        '
        Me.TryDataBinding(Me.CheckBox1, New System.Windows.Forms.Binding("Checked", Me, "InsercionDirecta", True))
        Me.CheckBox1.Location = New System.Drawing.Point(10, 81)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(130, 23)
        Me.CheckBox1.TabIndex = 12
        Me.CheckBox1.Text = "Inserción Directa"
        '
        'MntoTablasMigracion
        '
        Me.ClientSize = New System.Drawing.Size(626, 456)
        Me.EntityName = "TablasImportacionDatos"
        Me.Name = "MntoTablasMigracion"
        Me.NavigationFields = "Tabla"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.cbxTabla})
        Me.ViewName = "tbTablasImportacionDatos"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.cbxCampoRelacion2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxCampoRelacion1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTablaHija, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTabla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCampos.ResumeLayout(False)
        CType(Me.GridCampos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnllblCampos.ResumeLayout(False)
        Me.pnllblCampos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlCampos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnllblCampos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblCampos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescTabla As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescTabla As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtEntidad As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblEntidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTabla As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTabla As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridCampos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblClavePrimaria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlColorClavePrimaria As System.Windows.Forms.Panel
    Friend WithEvents lblObligatorio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlColorObligatorio As System.Windows.Forms.Panel
    Friend WithEvents lblTablaHija As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTablaHija As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblCampoRelacion1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxCampoRelacion2 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxCampoRelacion1 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblCampoRelacion2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CheckBox1 As Cyrinex.Expertis.Engine.UI.CheckBox
End Class
