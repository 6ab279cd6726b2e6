Partial Class MntoFormatosEDI
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents FrmCabecera As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmLineas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridFormatoLineas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents LblFormato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtIDFormatoEdi As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtDescFormatoEdi As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridFormatoLineas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFormatosEDI))
        Me.FrmCabecera = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtDescFormatoEdi = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtIDFormatoEdi = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblFormato = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmLineas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridFormatoLineas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.FrmCabecera.SuspendLayout()
        Me.FrmLineas.SuspendLayout()
        CType(Me.GridFormatoLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(696, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.FrmLineas)
        Me.MainPanel.Controls.Add(Me.FrmCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(688, 436)
        '
        'FrmCabecera
        '
        Me.FrmCabecera.Controls.Add(Me.TxtDescFormatoEdi)
        Me.FrmCabecera.Controls.Add(Me.TxtIDFormatoEdi)
        Me.FrmCabecera.Controls.Add(Me.LblFormato)
        Me.FrmCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCabecera.Location = New System.Drawing.Point(0, 0)
        Me.FrmCabecera.Name = "FrmCabecera"
        Me.FrmCabecera.Size = New System.Drawing.Size(688, 48)
        Me.FrmCabecera.TabIndex = 3
        Me.FrmCabecera.TabStop = False
        Me.FrmCabecera.Text = "Datos Cabecera"
        '
        'TxtDescFormatoEdi
        '
        Me.TryDataBinding(Me.TxtDescFormatoEdi, New System.Windows.Forms.Binding("Text", Me, "DescEDIFormato", True))
        Me.TxtDescFormatoEdi.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescFormatoEdi.Location = New System.Drawing.Point(184, 19)
        Me.TxtDescFormatoEdi.Name = "TxtDescFormatoEdi"
        Me.TxtDescFormatoEdi.Size = New System.Drawing.Size(496, 21)
        Me.TxtDescFormatoEdi.TabIndex = 1
        '
        'TxtIDFormatoEdi
        '
        Me.TryDataBinding(Me.TxtIDFormatoEdi, New System.Windows.Forms.Binding("Text", Me, "IDEDIFormato", True))
        Me.TxtIDFormatoEdi.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDFormatoEdi.Location = New System.Drawing.Point(68, 19)
        Me.TxtIDFormatoEdi.Name = "TxtIDFormatoEdi"
        Me.TxtIDFormatoEdi.Size = New System.Drawing.Size(112, 21)
        Me.TxtIDFormatoEdi.TabIndex = 0
        '
        'LblFormato
        '
        Me.LblFormato.Location = New System.Drawing.Point(8, 23)
        Me.LblFormato.Name = "LblFormato"
        Me.LblFormato.Size = New System.Drawing.Size(54, 13)
        Me.LblFormato.TabIndex = 0
        Me.LblFormato.Text = "Formato"
        Me.LblFormato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmLineas
        '
        Me.FrmLineas.Controls.Add(Me.GridFormatoLineas)
        Me.FrmLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmLineas.Location = New System.Drawing.Point(0, 48)
        Me.FrmLineas.Name = "FrmLineas"
        Me.FrmLineas.Size = New System.Drawing.Size(688, 388)
        Me.FrmLineas.TabIndex = 4
        Me.FrmLineas.TabStop = False
        Me.FrmLineas.Text = "Lineas Formato"
        '
        'GridFormatoLineas
        '
        Me.GridFormatoLineas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUdMedida", "UdMedida", "IDUdMedida", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescUdMedida", "DescUdMedida")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDVersion", "EDIVersiones", "IDVersion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescVersion", "DescVersion")}))})
        GridFormatoLineas_DesignTimeLayout.LayoutString = resources.GetString("GridFormatoLineas_DesignTimeLayout.LayoutString")
        Me.GridFormatoLineas.DesignTimeLayout = GridFormatoLineas_DesignTimeLayout
        Me.GridFormatoLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFormatoLineas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridFormatoLineas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridFormatoLineas.EntityName = "EDIFormatoLineas"
        Me.GridFormatoLineas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridFormatoLineas.FrozenColumns = 2
        Me.GridFormatoLineas.Location = New System.Drawing.Point(3, 17)
        Me.GridFormatoLineas.Name = "GridFormatoLineas"
        Me.GridFormatoLineas.PrimaryDataFields = "IDEDIFormato"
        Me.GridFormatoLineas.SecondaryDataFields = "IDEDIFormato"
        Me.GridFormatoLineas.Size = New System.Drawing.Size(682, 368)
        Me.GridFormatoLineas.TabIndex = 2
        Me.GridFormatoLineas.Tag = ""
        Me.GridFormatoLineas.ViewName = "frmMntoFormatoEDI"
        '
        'FolderDialog
        '
        Me.FolderDialog.Description = "Seleccione un Directorio de Destino de Fichreros Procesados"
        Me.FolderDialog.SelectedPath = "C:\"
        '
        'OpenDialog
        '
        Me.OpenDialog.InitialDirectory = "C:\"
        '
        'MntoFormatosEDI
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "EDIFormato"
        Me.Name = "MntoFormatosEDI"
        Me.NavigationFields = "IDEDIFormato"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.TxtIDFormatoEdi})
        Me.ViewName = "tbEDIFormato"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.FrmCabecera.ResumeLayout(False)
        Me.FrmCabecera.PerformLayout()
        Me.FrmLineas.ResumeLayout(False)
        CType(Me.GridFormatoLineas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
