Partial Class MntoDocumentos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents TabDocumento As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents PicCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblFechaDocumento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbUrlOrigen As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbUrlDestino As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ulbEstado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbEstado1 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TabPageEntidades As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageDocsRelacionados As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPagePropiedades As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents cmbEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents chkDenominar As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents CmbScan As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents GridEntidades As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridDocsRelacionados As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblUsuario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaAlta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblURLDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDocumento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblURL As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoDocumento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdDocumento As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents AdvTipoDocumento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxIDUsuario As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ulDescTipoDocumento As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulFechaDocumento As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents cbxFechaAlta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents txtDescDocumento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtURLDestino As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtURL As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents GridPropiedades As Cyrinex.Expertis.Engine.UI.Grid
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEntidades_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoDocumentos))
        Dim GridDocsRelacionados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridPropiedades_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDUsuario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.TabDocumento = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageEntidades = New Janus.Windows.UI.Tab.UITabPage
        Me.GridEntidades = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageDocsRelacionados = New Janus.Windows.UI.Tab.UITabPage
        Me.GridDocsRelacionados = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TabPagePropiedades = New Janus.Windows.UI.Tab.UITabPage
        Me.GridPropiedades = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cbxIDUsuario = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbUrlDestino = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.CmbScan = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbUrlOrigen = New Cyrinex.Expertis.Engine.UI.Button
        Me.ulFechaDocumento = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.chkDenominar = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblUsuario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaAlta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaAlta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.txtURLDestino = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdDocumento = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.txtDescDocumento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblURL = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtURL = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ulDescTipoDocumento = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvTipoDocumento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFechaDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblURLDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbEstado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbEstado1 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.TabDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDocumento.SuspendLayout()
        Me.TabPageEntidades.SuspendLayout()
        CType(Me.GridEntidades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDocsRelacionados.SuspendLayout()
        CType(Me.GridDocsRelacionados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePropiedades.SuspendLayout()
        CType(Me.GridPropiedades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PicCabecera.suspendlayout()
        CType(Me.cbxIDUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(688, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabDocumento)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Controls.Add(Me.ulbEstado)
        Me.MainPanel.Controls.Add(Me.ulbEstado1)
        Me.MainPanel.Size = New System.Drawing.Size(680, 380)
        '
        'TabDocumento
        '
        Me.TabDocumento.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabDocumento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabDocumento.Location = New System.Drawing.Point(0, 128)
        Me.TabDocumento.Name = "TabDocumento"
        Me.TabDocumento.Size = New System.Drawing.Size(680, 252)
        Me.TabDocumento.TabIndex = 0
        Me.TabDocumento.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageEntidades, Me.TabPageDocsRelacionados, Me.TabPagePropiedades})
        Me.TabDocumento.Text = "Propiedades"
        Me.TabDocumento.UseThemes = True
        '
        'TabPageEntidades
        '
        Me.TabPageEntidades.Controls.Add(Me.GridEntidades)
        Me.TabPageEntidades.Key = "Entidades"
        Me.TabPageEntidades.Location = New System.Drawing.Point(1, 21)
        Me.TabPageEntidades.Name = "TabPageEntidades"
        Me.TabPageEntidades.Size = New System.Drawing.Size(678, 230)
        Me.TabPageEntidades.TabStop = True
        Me.TabPageEntidades.Text = "Entidades"
        '
        'GridEntidades
        '
        GridEntidades_DesignTimeLayout.LayoutString = resources.GetString("GridEntidades_DesignTimeLayout.LayoutString")
        Me.GridEntidades.DesignTimeLayout = GridEntidades_DesignTimeLayout
        Me.GridEntidades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEntidades.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEntidades.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEntidades.EntityName = "DcmDocumentoEntidad"
        Me.GridEntidades.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEntidades.Location = New System.Drawing.Point(0, 0)
        Me.GridEntidades.Name = "GridEntidades"
        Me.GridEntidades.PrimaryDataFields = "IdDocumento"
        Me.GridEntidades.SecondaryDataFields = "IdDocumento"
        Me.GridEntidades.Size = New System.Drawing.Size(678, 230)
        Me.GridEntidades.TabIndex = 12
        Me.GridEntidades.ViewName = "tbDcmDocumentoEntidad"
        '
        'TabPageDocsRelacionados
        '
        Me.TabPageDocsRelacionados.Controls.Add(Me.GridDocsRelacionados)
        Me.TabPageDocsRelacionados.Key = "DocsRelacionados"
        Me.TabPageDocsRelacionados.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDocsRelacionados.Name = "TabPageDocsRelacionados"
        Me.TabPageDocsRelacionados.Size = New System.Drawing.Size(678, 230)
        Me.TabPageDocsRelacionados.TabStop = True
        Me.TabPageDocsRelacionados.Text = "Documentos Relacionados"
        '
        'GridDocsRelacionados
        '
        Me.GridDocsRelacionados.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdDocumento2", "DcmMaestroDocumento", "IdDocumento", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescDocumento", "DescDocumento")}), "tbdcmMaestroDocumento")})
        GridDocsRelacionados_DesignTimeLayout.LayoutString = resources.GetString("GridDocsRelacionados_DesignTimeLayout.LayoutString")
        Me.GridDocsRelacionados.DesignTimeLayout = GridDocsRelacionados_DesignTimeLayout
        Me.GridDocsRelacionados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDocsRelacionados.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridDocsRelacionados.EntityName = "DcmDocumentoRelacion"
        Me.GridDocsRelacionados.Location = New System.Drawing.Point(0, 0)
        Me.GridDocsRelacionados.Name = "GridDocsRelacionados"
        Me.GridDocsRelacionados.PrimaryDataFields = "IdDocumento"
        Me.GridDocsRelacionados.SecondaryDataFields = "IdDocumento"
        Me.GridDocsRelacionados.Size = New System.Drawing.Size(678, 230)
        Me.GridDocsRelacionados.TabIndex = 13
        Me.GridDocsRelacionados.ViewName = "vFrmMntoDocumentosRelacionados"
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(678, 230)
        Me.Panel2.TabIndex = 24
        '
        'TabPagePropiedades
        '
        Me.TabPagePropiedades.Controls.Add(Me.GridPropiedades)
        Me.TabPagePropiedades.Key = "Propiedades"
        Me.TabPagePropiedades.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePropiedades.Name = "TabPagePropiedades"
        Me.TabPagePropiedades.Size = New System.Drawing.Size(678, 230)
        Me.TabPagePropiedades.TabStop = True
        Me.TabPagePropiedades.Text = "Propiedades"
        '
        'GridPropiedades
        '
        Me.GridPropiedades.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridPropiedades.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridPropiedades_DesignTimeLayout.LayoutString = resources.GetString("GridPropiedades_DesignTimeLayout.LayoutString")
        Me.GridPropiedades.DesignTimeLayout = GridPropiedades_DesignTimeLayout
        Me.GridPropiedades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPropiedades.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridPropiedades.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPropiedades.EntityName = "DcmDocumentoPropiedadValor"
        Me.GridPropiedades.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridPropiedades.Location = New System.Drawing.Point(0, 0)
        Me.GridPropiedades.Name = "GridPropiedades"
        Me.GridPropiedades.PrimaryDataFields = "IDDocumento"
        Me.GridPropiedades.SecondaryDataFields = "IDDocumento"
        Me.GridPropiedades.Size = New System.Drawing.Size(678, 230)
        Me.GridPropiedades.TabIndex = 14
        Me.GridPropiedades.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridPropiedades.ViewName = "vfrmMntoDocumentosPropiedades"
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.cbxIDUsuario)
        Me.PicCabecera.Controls.Add(Me.cmbUrlDestino)
        Me.PicCabecera.Controls.Add(Me.CmbScan)
        Me.PicCabecera.Controls.Add(Me.cmbUrlOrigen)
        Me.PicCabecera.Controls.Add(Me.ulFechaDocumento)
        Me.PicCabecera.Controls.Add(Me.chkDenominar)
        Me.PicCabecera.Controls.Add(Me.lblUsuario)
        Me.PicCabecera.Controls.Add(Me.lblFechaAlta)
        Me.PicCabecera.Controls.Add(Me.cbxFechaAlta)
        Me.PicCabecera.Controls.Add(Me.txtURLDestino)
        Me.PicCabecera.Controls.Add(Me.lblDocumento)
        Me.PicCabecera.Controls.Add(Me.AdvIdDocumento)
        Me.PicCabecera.Controls.Add(Me.txtDescDocumento)
        Me.PicCabecera.Controls.Add(Me.lblURL)
        Me.PicCabecera.Controls.Add(Me.txtURL)
        Me.PicCabecera.Controls.Add(Me.ulDescTipoDocumento)
        Me.PicCabecera.Controls.Add(Me.AdvTipoDocumento)
        Me.PicCabecera.Controls.Add(Me.LblFechaDocumento)
        Me.PicCabecera.Controls.Add(Me.lblEstado)
        Me.PicCabecera.Controls.Add(Me.cmbEstado)
        Me.PicCabecera.Controls.Add(Me.lblTipoDocumento)
        Me.PicCabecera.Controls.Add(Me.lblURLDestino)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(680, 128)
        Me.PicCabecera.TabIndex = 1
        '
        'cbxIDUsuario
        '
        Me.TryDataBinding(Me.cbxIDUsuario, New System.Windows.Forms.Binding("Value", Me, "IdUsuario", True))
        cbxIDUsuario_DesignTimeLayout.LayoutString = resources.GetString("cbxIDUsuario_DesignTimeLayout.LayoutString")
        Me.cbxIDUsuario.DesignTimeLayout = cbxIDUsuario_DesignTimeLayout
        Me.cbxIDUsuario.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDUsuario.DisplayMember = "CUsuario"
        Me.cbxIDUsuario.Enabled = False
        Me.cbxIDUsuario.Location = New System.Drawing.Point(474, 29)
        Me.cbxIDUsuario.Name = "cbxIDUsuario"
        Me.cbxIDUsuario.SelectedIndex = -1
        Me.cbxIDUsuario.SelectedItem = Nothing
        Me.cbxIDUsuario.Size = New System.Drawing.Size(200, 21)
        Me.cbxIDUsuario.TabIndex = 3
        Me.cbxIDUsuario.TabStop = False
        Me.cbxIDUsuario.ValueMember = "IDUsuario"
        '
        'cmbUrlDestino
        '
        Me.cmbUrlDestino.ImageIndex = 0
        Me.cmbUrlDestino.ImageList = Me.ImgList
        Me.cmbUrlDestino.Location = New System.Drawing.Point(472, 77)
        Me.cmbUrlDestino.Name = "cmbUrlDestino"
        Me.cmbUrlDestino.Size = New System.Drawing.Size(21, 21)
        Me.cmbUrlDestino.TabIndex = 8
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "")
        Me.ImgList.Images.SetKeyName(2, "")
        Me.ImgList.Images.SetKeyName(3, "")
        '
        'CmbScan
        '
        Me.CmbScan.ImageIndex = 3
        Me.CmbScan.ImageList = Me.ImgList
        Me.CmbScan.Location = New System.Drawing.Point(653, 53)
        Me.CmbScan.Name = "CmbScan"
        Me.CmbScan.Size = New System.Drawing.Size(21, 21)
        Me.CmbScan.TabIndex = 6
        '
        'cmbUrlOrigen
        '
        Me.cmbUrlOrigen.ImageIndex = 0
        Me.cmbUrlOrigen.ImageList = Me.ImgList
        Me.cmbUrlOrigen.Location = New System.Drawing.Point(629, 53)
        Me.cmbUrlOrigen.Name = "cmbUrlOrigen"
        Me.cmbUrlOrigen.Size = New System.Drawing.Size(21, 21)
        Me.cmbUrlOrigen.TabIndex = 5
        '
        'ulFechaDocumento
        '
        Me.TryDataBinding(Me.ulFechaDocumento, New System.Windows.Forms.Binding("Text", Me, "FechaDocumento", True))
        Me.ulFechaDocumento.Location = New System.Drawing.Point(336, 101)
        Me.ulFechaDocumento.Name = "ulFechaDocumento"
        Me.ulFechaDocumento.Size = New System.Drawing.Size(128, 21)
        Me.ulFechaDocumento.TabIndex = 38
        Me.ulFechaDocumento.UseMnemonic = False
        '
        'chkDenominar
        '
        Me.TryDataBinding(Me.chkDenominar, New System.Windows.Forms.Binding("BindableValue", Me.AdvTipoDocumento, "NombreComoDesc", True))
        Me.chkDenominar.Location = New System.Drawing.Point(504, 77)
        Me.chkDenominar.Name = "chkDenominar"
        Me.chkDenominar.Size = New System.Drawing.Size(168, 19)
        Me.chkDenominar.TabIndex = 9
        Me.chkDenominar.Text = "Nombrar con descripción"
        '
        'lblUsuario
        '
        Me.lblUsuario.Location = New System.Drawing.Point(424, 29)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(50, 13)
        Me.lblUsuario.TabIndex = 7
        Me.lblUsuario.Text = "Usuario"
        '
        'lblFechaAlta
        '
        Me.lblFechaAlta.Location = New System.Drawing.Point(5, 101)
        Me.lblFechaAlta.Name = "lblFechaAlta"
        Me.lblFechaAlta.Size = New System.Drawing.Size(66, 13)
        Me.lblFechaAlta.TabIndex = 28
        Me.lblFechaAlta.Text = "Fecha Alta"
        '
        'cbxFechaAlta
        '
        Me.TryDataBinding(Me.cbxFechaAlta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAlta", True))
        Me.cbxFechaAlta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaAlta.Location = New System.Drawing.Point(104, 101)
        Me.cbxFechaAlta.Name = "cbxFechaAlta"
        Me.cbxFechaAlta.Size = New System.Drawing.Size(106, 21)
        Me.cbxFechaAlta.TabIndex = 10
        '
        'txtURLDestino
        '
        Me.TryDataBinding(Me.txtURLDestino, New System.Windows.Forms.Binding("Text", Me, "URLDestino", True))
        Me.txtURLDestino.DisabledBackColor = System.Drawing.Color.White
        Me.txtURLDestino.Location = New System.Drawing.Point(104, 77)
        Me.txtURLDestino.Name = "txtURLDestino"
        Me.txtURLDestino.Size = New System.Drawing.Size(366, 21)
        Me.txtURLDestino.TabIndex = 7
        '
        'lblDocumento
        '
        Me.lblDocumento.Location = New System.Drawing.Point(5, 8)
        Me.lblDocumento.Name = "lblDocumento"
        Me.lblDocumento.Size = New System.Drawing.Size(72, 13)
        Me.lblDocumento.TabIndex = 32
        Me.lblDocumento.Text = "Documento"
        '
        'AdvIdDocumento
        '
        Me.TryDataBinding(Me.AdvIdDocumento, New System.Windows.Forms.Binding("Text", Me, "NDocumento", True))
        Me.AdvIdDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdDocumento.Location = New System.Drawing.Point(104, 5)
        Me.AdvIdDocumento.Name = "AdvIdDocumento"
        Me.AdvIdDocumento.Size = New System.Drawing.Size(104, 23)
        Me.AdvIdDocumento.TabIndex = 0
        '
        'txtDescDocumento
        '
        Me.TryDataBinding(Me.txtDescDocumento, New System.Windows.Forms.Binding("Text", Me, "DescDocumento", True))
        Me.txtDescDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescDocumento.Location = New System.Drawing.Point(211, 5)
        Me.txtDescDocumento.Name = "txtDescDocumento"
        Me.txtDescDocumento.Size = New System.Drawing.Size(463, 21)
        Me.txtDescDocumento.TabIndex = 1
        '
        'lblURL
        '
        Me.lblURL.Location = New System.Drawing.Point(5, 53)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(92, 13)
        Me.lblURL.TabIndex = 34
        Me.lblURL.Text = "Archivo Origen"
        '
        'txtURL
        '
        Me.TryDataBinding(Me.txtURL, New System.Windows.Forms.Binding("Text", Me, "URL", True))
        Me.txtURL.DisabledBackColor = System.Drawing.Color.White
        Me.txtURL.Location = New System.Drawing.Point(104, 53)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(521, 21)
        Me.txtURL.TabIndex = 4
        '
        'ulDescTipoDocumento
        '
        Me.TryDataBinding(Me.ulDescTipoDocumento, New System.Windows.Forms.Binding("Text", Me, "DescTipoDocuemnto", True))
        Me.ulDescTipoDocumento.Location = New System.Drawing.Point(211, 29)
        Me.ulDescTipoDocumento.Name = "ulDescTipoDocumento"
        Me.ulDescTipoDocumento.Size = New System.Drawing.Size(205, 21)
        Me.ulDescTipoDocumento.TabIndex = 36
        Me.ulDescTipoDocumento.UseMnemonic = False
        '
        'AdvTipoDocumento
        '
        Me.AdvTipoDocumento.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipoDocuemnto", Me.ulDescTipoDocumento)})
        Me.TryDataBinding(Me.AdvTipoDocumento, New System.Windows.Forms.Binding("Text", Me, "IdTipoDocumento", True))
        Me.AdvTipoDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoDocumento.EntityName = "DcmTipoDocumento"
        Me.AdvTipoDocumento.Location = New System.Drawing.Point(104, 29)
        Me.AdvTipoDocumento.Name = "AdvTipoDocumento"
        Me.AdvTipoDocumento.PrimaryDataFields = "IdTipoDocumento"
        Me.AdvTipoDocumento.SecondaryDataFields = "IdTipoDocumento"
        Me.AdvTipoDocumento.Size = New System.Drawing.Size(104, 23)
        Me.AdvTipoDocumento.TabIndex = 2
        '
        'LblFechaDocumento
        '
        Me.LblFechaDocumento.Location = New System.Drawing.Point(224, 101)
        Me.LblFechaDocumento.Name = "LblFechaDocumento"
        Me.LblFechaDocumento.Size = New System.Drawing.Size(109, 13)
        Me.LblFechaDocumento.TabIndex = 37
        Me.LblFechaDocumento.Text = "Fecha Documento"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(480, 101)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 44
        Me.lblEstado.Text = "Estado"
        '
        'cmbEstado
        '
        Me.TryDataBinding(Me.cmbEstado, New System.Windows.Forms.Binding("Value", Me, "Estado", True))
        cmbEstado_DesignTimeLayout.LayoutString = resources.GetString("cmbEstado_DesignTimeLayout.LayoutString")
        Me.cmbEstado.DesignTimeLayout = cmbEstado_DesignTimeLayout
        Me.cmbEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEstado.Enabled = False
        Me.cmbEstado.Location = New System.Drawing.Point(528, 101)
        Me.cmbEstado.Name = "cmbEstado"
        Me.cmbEstado.SelectedIndex = -1
        Me.cmbEstado.SelectedItem = Nothing
        Me.cmbEstado.Size = New System.Drawing.Size(145, 21)
        Me.cmbEstado.TabIndex = 11
        '
        'lblTipoDocumento
        '
        Me.lblTipoDocumento.Location = New System.Drawing.Point(5, 29)
        Me.lblTipoDocumento.Name = "lblTipoDocumento"
        Me.lblTipoDocumento.Size = New System.Drawing.Size(100, 13)
        Me.lblTipoDocumento.TabIndex = 35
        Me.lblTipoDocumento.Text = "Tipo Documento"
        '
        'lblURLDestino
        '
        Me.lblURLDestino.Location = New System.Drawing.Point(5, 77)
        Me.lblURLDestino.Name = "lblURLDestino"
        Me.lblURLDestino.Size = New System.Drawing.Size(100, 13)
        Me.lblURLDestino.TabIndex = 29
        Me.lblURLDestino.Text = "Carpeta Destino"
        '
        'ulbEstado
        '
        Me.ulbEstado.Location = New System.Drawing.Point(716, 10)
        Me.ulbEstado.Name = "ulbEstado"
        Me.ulbEstado.Size = New System.Drawing.Size(300, 23)
        Me.ulbEstado.TabIndex = 4
        Me.ulbEstado.UseMnemonic = False
        '
        'ulbEstado1
        '
        Me.ulbEstado1.Location = New System.Drawing.Point(718, 10)
        Me.ulbEstado1.Name = "ulbEstado1"
        Me.ulbEstado1.Size = New System.Drawing.Size(300, 23)
        Me.ulbEstado1.TabIndex = 7
        Me.ulbEstado1.UseMnemonic = False
        '
        'MntoDocumentos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(688, 453)
        Me.EntityName = "DcmMaestroDocumento"
        Me.Name = "MntoDocumentos"
        Me.NavigationFields = "NDocumento"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.AdvIdDocumento})
        Me.ViewName = "frmMntoMaestroDocumentos"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TabDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDocumento.ResumeLayout(False)
        Me.TabPageEntidades.ResumeLayout(False)
        CType(Me.GridEntidades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDocsRelacionados.ResumeLayout(False)
        CType(Me.GridDocsRelacionados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePropiedades.ResumeLayout(False)
        CType(Me.GridPropiedades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        CType(Me.cbxIDUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
