Partial Class MntoFicheros
    Inherits Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents FrmDatosFicheroCab As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblModelo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnRutaFich As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnRutaProg As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ChkLectura As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents TxtRutaPrograma As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ChkFichero As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents TxtRutaFichero As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblRutaFich As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblRutaProg As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmCabecera As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmFiltro As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblFiltrar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GrdDatosPlantilla As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FrmDatosPlantilla As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents CmbFiltrarPag As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents AdvModelo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblDescModelo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblTipoSalida As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipoSalida As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents BtnEstructura As Cyrinex.Expertis.Engine.UI.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrdDatosPlantilla_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFicheros))
        Dim CmbFiltrarPag_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim CmbTipoSalida_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        GrdDatosPlantilla_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        CmbFiltrarPag_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        CmbTipoSalida_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ULblDescModelo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvModelo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.GrdDatosPlantilla = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.FrmCabecera = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FrmFiltro = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnEstructura = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbFiltrarPag = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblFiltrar = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDatosFicheroCab = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbTipoSalida = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoSalida = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblModelo = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnRutaFich = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnRutaProg = New Cyrinex.Expertis.Engine.UI.Button
        Me.ChkLectura = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TxtRutaPrograma = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ChkFichero = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TxtRutaFichero = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblRutaFich = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblRutaProg = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDatosPlantilla = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.GrdDatosPlantilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCabecera.SuspendLayout()
        Me.FrmFiltro.SuspendLayout()
        CType(Me.CmbFiltrarPag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmDatosFicheroCab.SuspendLayout()
        CType(Me.CmbTipoSalida, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmDatosPlantilla.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'GoFirst
        '
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        '
        'Ok
        '
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'Find
        '
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        '
        'Requery
        '
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.FrmDatosPlantilla)
        Me.MainPanel.Controls.Add(Me.FrmCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(872, 477)
        '
        'ULblDescModelo
        '
        Me.TryDataBinding(Me.ULblDescModelo, New System.Windows.Forms.Binding("Text", Me.AdvModelo, "DescModelo", True))
        Me.ULblDescModelo.Location = New System.Drawing.Point(240, 17)
        Me.ULblDescModelo.Name = "ULblDescModelo"
        Me.ULblDescModelo.Size = New System.Drawing.Size(344, 24)
        Me.ULblDescModelo.TabIndex = 8
        '
        'AdvModelo
        '
        Me.TryDataBinding(Me.AdvModelo, New System.Windows.Forms.Binding("Value", Me, "IDModelo", True))
        Me.AdvModelo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvModelo.Enabled = False
        Me.AdvModelo.EntityName = "FicherosModelo"
        Me.AdvModelo.Location = New System.Drawing.Point(80, 16)
        Me.AdvModelo.Name = "AdvModelo"
        Me.AdvModelo.PrimaryDataFields = "IDModelo"
        Me.AdvModelo.SecondaryDataFields = "IDModelo"
        Me.AdvModelo.Size = New System.Drawing.Size(152, 23)
        Me.AdvModelo.TabIndex = 1
        '
        'GrdDatosPlantilla
        '
        GrdDatosPlantilla_DesignTimeLayout.LayoutString = resources.GetString("GrdDatosPlantilla_DesignTimeLayout.LayoutString")
        Me.GrdDatosPlantilla.DesignTimeLayout = GrdDatosPlantilla_DesignTimeLayout
        Me.GrdDatosPlantilla.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdDatosPlantilla.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdDatosPlantilla.EntityName = "FicherosModeloDetalle"
        Me.GrdDatosPlantilla.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdDatosPlantilla.KeyField = "IDTipoFichero"
        Me.GrdDatosPlantilla.Location = New System.Drawing.Point(3, 17)
        Me.GrdDatosPlantilla.Name = "GrdDatosPlantilla"
        Me.GrdDatosPlantilla.PrimaryDataFields = "IDModelo"
        Me.GrdDatosPlantilla.SecondaryDataFields = "IDTipoFichero"
        Me.GrdDatosPlantilla.Size = New System.Drawing.Size(866, 305)
        Me.GrdDatosPlantilla.TabIndex = 0
        Me.GrdDatosPlantilla.ViewName = "tbFicherosModeloDetalle"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "")
        Me.ImgList.Images.SetKeyName(2, "")
        Me.ImgList.Images.SetKeyName(3, "")
        Me.ImgList.Images.SetKeyName(4, "")
        Me.ImgList.Images.SetKeyName(5, "")
        Me.ImgList.Images.SetKeyName(6, "")
        '
        'FrmCabecera
        '
        Me.FrmCabecera.Controls.Add(Me.FrmFiltro)
        Me.FrmCabecera.Controls.Add(Me.FrmDatosFicheroCab)
        Me.FrmCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCabecera.Location = New System.Drawing.Point(0, 0)
        Me.FrmCabecera.Name = "FrmCabecera"
        Me.FrmCabecera.Size = New System.Drawing.Size(872, 152)
        Me.FrmCabecera.TabIndex = 1
        Me.FrmCabecera.TabStop = False
        Me.FrmCabecera.Text = "Datos Generales Modelo"
        '
        'FrmFiltro
        '
        Me.FrmFiltro.Controls.Add(Me.BtnEstructura)
        Me.FrmFiltro.Controls.Add(Me.CmbFiltrarPag)
        Me.FrmFiltro.Controls.Add(Me.LblFiltrar)
        Me.FrmFiltro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmFiltro.Location = New System.Drawing.Point(3, 98)
        Me.FrmFiltro.Name = "FrmFiltro"
        Me.FrmFiltro.Size = New System.Drawing.Size(866, 51)
        Me.FrmFiltro.TabIndex = 24
        Me.FrmFiltro.TabStop = False
        Me.FrmFiltro.Text = "Filtrado"
        '
        'BtnEstructura
        '
        Me.BtnEstructura.ImageIndex = 6
        Me.BtnEstructura.ImageList = Me.ImgList
        Me.BtnEstructura.Location = New System.Drawing.Point(688, 16)
        Me.BtnEstructura.Name = "BtnEstructura"
        Me.BtnEstructura.Size = New System.Drawing.Size(168, 32)
        Me.BtnEstructura.TabIndex = 3
        Me.BtnEstructura.Text = "&Ver Estructura Modelo"
        Me.BtnEstructura.Visible = False
        '
        'CmbFiltrarPag
        '
        Me.CmbFiltrarPag.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbFiltrarPag_DesignTimeLayout.LayoutString = resources.GetString("CmbFiltrarPag_DesignTimeLayout.LayoutString")
        Me.CmbFiltrarPag.DesignTimeLayout = CmbFiltrarPag_DesignTimeLayout
        Me.CmbFiltrarPag.DisabledBackColor = System.Drawing.Color.White
        Me.CmbFiltrarPag.DisplayMember = "Text"
        Me.CmbFiltrarPag.Location = New System.Drawing.Point(80, 24)
        Me.CmbFiltrarPag.Name = "CmbFiltrarPag"
        Me.CmbFiltrarPag.SelectedIndex = -1
        Me.CmbFiltrarPag.SelectedItem = Nothing
        Me.CmbFiltrarPag.Size = New System.Drawing.Size(288, 21)
        Me.CmbFiltrarPag.TabIndex = 1
        Me.CmbFiltrarPag.ValueMember = "Value"
        '
        'LblFiltrar
        '
        Me.LblFiltrar.Location = New System.Drawing.Point(8, 24)
        Me.LblFiltrar.Name = "LblFiltrar"
        Me.LblFiltrar.Size = New System.Drawing.Size(63, 13)
        Me.LblFiltrar.TabIndex = 0
        Me.LblFiltrar.Text = "Filtrar Por"
        Me.LblFiltrar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmDatosFicheroCab
        '
        Me.FrmDatosFicheroCab.Controls.Add(Me.CmbTipoSalida)
        Me.FrmDatosFicheroCab.Controls.Add(Me.LblTipoSalida)
        Me.FrmDatosFicheroCab.Controls.Add(Me.ULblDescModelo)
        Me.FrmDatosFicheroCab.Controls.Add(Me.AdvModelo)
        Me.FrmDatosFicheroCab.Controls.Add(Me.LblModelo)
        Me.FrmDatosFicheroCab.Controls.Add(Me.BtnRutaFich)
        Me.FrmDatosFicheroCab.Controls.Add(Me.BtnRutaProg)
        Me.FrmDatosFicheroCab.Controls.Add(Me.ChkLectura)
        Me.FrmDatosFicheroCab.Controls.Add(Me.TxtRutaPrograma)
        Me.FrmDatosFicheroCab.Controls.Add(Me.ChkFichero)
        Me.FrmDatosFicheroCab.Controls.Add(Me.TxtRutaFichero)
        Me.FrmDatosFicheroCab.Controls.Add(Me.LblRutaFich)
        Me.FrmDatosFicheroCab.Controls.Add(Me.LblRutaProg)
        Me.FrmDatosFicheroCab.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatosFicheroCab.Location = New System.Drawing.Point(3, 17)
        Me.FrmDatosFicheroCab.Name = "FrmDatosFicheroCab"
        Me.FrmDatosFicheroCab.Size = New System.Drawing.Size(866, 81)
        Me.FrmDatosFicheroCab.TabIndex = 1
        Me.FrmDatosFicheroCab.TabStop = False
        Me.FrmDatosFicheroCab.Text = "Datos Modelo"
        '
        'CmbTipoSalida
        '
        Me.CmbTipoSalida.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.CmbTipoSalida, New System.Windows.Forms.Binding("Value", Me, "TipoSalida", True))
        CmbTipoSalida_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoSalida_DesignTimeLayout.LayoutString")
        Me.CmbTipoSalida.DesignTimeLayout = CmbTipoSalida_DesignTimeLayout
        Me.CmbTipoSalida.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoSalida.DisplayMember = "Text"
        Me.CmbTipoSalida.Enabled = False
        Me.CmbTipoSalida.Location = New System.Drawing.Point(664, 12)
        Me.CmbTipoSalida.Name = "CmbTipoSalida"
        Me.CmbTipoSalida.SelectedIndex = -1
        Me.CmbTipoSalida.SelectedItem = Nothing
        Me.CmbTipoSalida.Size = New System.Drawing.Size(192, 21)
        Me.CmbTipoSalida.TabIndex = 10
        Me.CmbTipoSalida.ValueMember = "Value"
        '
        'LblTipoSalida
        '
        Me.LblTipoSalida.Location = New System.Drawing.Point(590, 16)
        Me.LblTipoSalida.Name = "LblTipoSalida"
        Me.LblTipoSalida.Size = New System.Drawing.Size(70, 13)
        Me.LblTipoSalida.TabIndex = 9
        Me.LblTipoSalida.Text = "Tipo Salida"
        Me.LblTipoSalida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblModelo
        '
        Me.LblModelo.Location = New System.Drawing.Point(8, 16)
        Me.LblModelo.Name = "LblModelo"
        Me.LblModelo.Size = New System.Drawing.Size(47, 13)
        Me.LblModelo.TabIndex = 0
        Me.LblModelo.Text = "Modelo"
        Me.LblModelo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnRutaFich
        '
        Me.BtnRutaFich.ImageIndex = 2
        Me.BtnRutaFich.ImageList = Me.ImgList
        Me.BtnRutaFich.Location = New System.Drawing.Point(832, 48)
        Me.BtnRutaFich.Name = "BtnRutaFich"
        Me.BtnRutaFich.Size = New System.Drawing.Size(24, 24)
        Me.BtnRutaFich.TabIndex = 6
        '
        'BtnRutaProg
        '
        Me.BtnRutaProg.ImageIndex = 3
        Me.BtnRutaProg.ImageList = Me.ImgList
        Me.BtnRutaProg.Location = New System.Drawing.Point(547, 47)
        Me.BtnRutaProg.Name = "BtnRutaProg"
        Me.BtnRutaProg.Size = New System.Drawing.Size(24, 24)
        Me.BtnRutaProg.TabIndex = 4
        Me.BtnRutaProg.Visible = False
        '
        'ChkLectura
        '
        Me.ChkLectura.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkLectura, New System.Windows.Forms.Binding("BindableValue", Me, "LecturaFichero", True))
        Me.ChkLectura.Enabled = False
        Me.ChkLectura.Location = New System.Drawing.Point(8, 48)
        Me.ChkLectura.Name = "ChkLectura"
        Me.ChkLectura.Size = New System.Drawing.Size(93, 23)
        Me.ChkLectura.TabIndex = 1
        Me.ChkLectura.Text = "Lectura"
        '
        'TxtRutaPrograma
        '
        Me.TxtRutaPrograma.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRutaPrograma.Location = New System.Drawing.Point(381, 48)
        Me.TxtRutaPrograma.MaxLength = 200
        Me.TxtRutaPrograma.Multiline = True
        Me.TxtRutaPrograma.Name = "TxtRutaPrograma"
        Me.TxtRutaPrograma.ReadOnly = True
        Me.TxtRutaPrograma.Size = New System.Drawing.Size(160, 24)
        Me.TxtRutaPrograma.TabIndex = 3
        Me.TxtRutaPrograma.Visible = False
        '
        'ChkFichero
        '
        Me.ChkFichero.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkFichero, New System.Windows.Forms.Binding("BindableValue", Me, "GenerarFichero", True))
        Me.ChkFichero.Enabled = False
        Me.ChkFichero.Location = New System.Drawing.Point(152, 48)
        Me.ChkFichero.Name = "ChkFichero"
        Me.ChkFichero.Size = New System.Drawing.Size(80, 24)
        Me.ChkFichero.TabIndex = 2
        Me.ChkFichero.Text = "Fichero"
        '
        'TxtRutaFichero
        '
        Me.TxtRutaFichero.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRutaFichero.Location = New System.Drawing.Point(664, 48)
        Me.TxtRutaFichero.MaxLength = 200
        Me.TxtRutaFichero.Multiline = True
        Me.TxtRutaFichero.Name = "TxtRutaFichero"
        Me.TxtRutaFichero.ReadOnly = True
        Me.TxtRutaFichero.Size = New System.Drawing.Size(160, 24)
        Me.TxtRutaFichero.TabIndex = 5
        '
        'LblRutaFich
        '
        Me.LblRutaFich.Location = New System.Drawing.Point(592, 48)
        Me.LblRutaFich.Name = "LblRutaFich"
        Me.LblRutaFich.Size = New System.Drawing.Size(63, 13)
        Me.LblRutaFich.TabIndex = 5
        Me.LblRutaFich.Text = "Ruta Fich."
        Me.LblRutaFich.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRutaProg
        '
        Me.LblRutaProg.Location = New System.Drawing.Point(301, 53)
        Me.LblRutaProg.Name = "LblRutaProg"
        Me.LblRutaProg.Size = New System.Drawing.Size(67, 13)
        Me.LblRutaProg.TabIndex = 4
        Me.LblRutaProg.Text = "Ruta Prog."
        Me.LblRutaProg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblRutaProg.Visible = False
        '
        'FrmDatosPlantilla
        '
        Me.FrmDatosPlantilla.Controls.Add(Me.GrdDatosPlantilla)
        Me.FrmDatosPlantilla.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosPlantilla.Location = New System.Drawing.Point(0, 152)
        Me.FrmDatosPlantilla.Name = "FrmDatosPlantilla"
        Me.FrmDatosPlantilla.Size = New System.Drawing.Size(872, 325)
        Me.FrmDatosPlantilla.TabIndex = 2
        Me.FrmDatosPlantilla.TabStop = False
        Me.FrmDatosPlantilla.Text = "Datos Plantilla Modelo"
        '
        'FolderDialog
        '
        Me.FolderDialog.Description = "Seleccione una Ruta de Generación del Fichero"
        Me.FolderDialog.SelectedPath = "C:\"
        '
        'OpenDialog
        '
        Me.OpenDialog.InitialDirectory = "c:\"
        '
        'MntoFicheros
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(880, 550)
        Me.EntityName = "FicherosModelo"
        Me.Name = "MntoFicheros"
        Me.NavigationFields = "IDModelo"
        Me.Text = "MntoFicheros"
        Me.ViewName = "tbFicherosModelo"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.GrdDatosPlantilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCabecera.ResumeLayout(False)
        Me.FrmFiltro.ResumeLayout(False)
        Me.FrmFiltro.PerformLayout()
        CType(Me.CmbFiltrarPag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmDatosFicheroCab.ResumeLayout(False)
        Me.FrmDatosFicheroCab.PerformLayout()
        CType(Me.CmbTipoSalida, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmDatosPlantilla.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
