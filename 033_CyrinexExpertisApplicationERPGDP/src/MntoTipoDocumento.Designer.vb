Partial Public Class MntoTipoDocumento

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents TabTipoDoc As Engine.UI.Tab
    Friend WithEvents PicCabecera As Engine.UI.Panel
    Friend WithEvents ChkSoloLectura As Engine.UI.CheckBox
    Friend WithEvents TxtURLOrigen As Engine.UI.TextBox
    Friend WithEvents LblURLOrigen As Engine.UI.Label
    Friend WithEvents ChkDenominar As Engine.UI.CheckBox
    Friend WithEvents txtURLDestino As Engine.UI.TextBox
    Friend WithEvents LblURLDestino As Engine.UI.Label
    Friend WithEvents CntIDTipoDocumento As Engine.UI.CounterTextBox
    Friend WithEvents LblIDTipoDocumento As Engine.UI.Label
    Friend WithEvents TxtDescTipoDocumento As Engine.UI.TextBox
    Friend WithEvents cmbUrlOrigen As Engine.UI.Button
    Friend WithEvents cmbUrlDestino As Engine.UI.Button
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents TabPageEntidades As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPagePropiedades As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageValorPred As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridEntidades As Engine.UI.Grid
    Friend WithEvents GridPropiedades As Engine.UI.Grid
    Friend WithEvents GridEntidadesPred As Engine.UI.Grid

    Private components As System.ComponentModel.IContainer

    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEntidades_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoTipoDocumento))
        Dim GridPropiedades_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim JanusLayoutReference As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEntidadesPred_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.TabTipoDoc = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPageEntidades = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridEntidades = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPagePropiedades = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridPropiedades = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPageValorPred = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridEntidadesPred = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmbUrlDestino = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbUrlOrigen = New Cyrinex.Expertis.Engine.UI.Button()
        Me.ChkSoloLectura = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.LblURLOrigen = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtURLOrigen = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ChkDenominar = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.LblURLDestino = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtURLDestino = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblIDTipoDocumento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CntIDTipoDocumento = New Cyrinex.Expertis.Engine.UI.CounterTextBox()
        Me.TxtDescTipoDocumento = New Cyrinex.Expertis.Engine.UI.TextBox()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.TabTipoDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTipoDoc.SuspendLayout()
        Me.TabPageEntidades.SuspendLayout()
        CType(Me.GridEntidades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePropiedades.SuspendLayout()
        CType(Me.GridPropiedades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageValorPred.SuspendLayout()
        CType(Me.GridEntidadesPred, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PicCabecera.suspendlayout()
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
        Me.MainPanel.Controls.Add(Me.TabTipoDoc)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(688, 356)
        '
        'TabTipoDoc
        '
        Me.TabTipoDoc.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabTipoDoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabTipoDoc.Location = New System.Drawing.Point(0, 80)
        Me.TabTipoDoc.Name = "TabTipoDoc"
        Me.TabTipoDoc.Size = New System.Drawing.Size(688, 276)
        Me.TabTipoDoc.TabIndex = 8
        Me.TabTipoDoc.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageEntidades, Me.TabPagePropiedades, Me.TabPageValorPred})
        Me.TabTipoDoc.Text = "Valores Predeterminados"
        Me.TabTipoDoc.UseThemes = True
        '
        'TabPageEntidades
        '
        Me.TabPageEntidades.Controls.Add(Me.GridEntidades)
        Me.TabPageEntidades.Key = "Entidades"
        Me.TabPageEntidades.Location = New System.Drawing.Point(1, 21)
        Me.TabPageEntidades.Name = "TabPageEntidades"
        Me.TabPageEntidades.Size = New System.Drawing.Size(686, 254)
        Me.TabPageEntidades.TabStop = True
        Me.TabPageEntidades.Text = "Entidades"
        '
        'GridEntidades
        '
        Me.GridEntidades.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("", "", ""), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("", "", ""), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("", "", ""), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("", "", ""), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("", "", "")})
        GridEntidades_DesignTimeLayout.LayoutString = resources.GetString("GridEntidades_DesignTimeLayout.LayoutString")
        Me.GridEntidades.DesignTimeLayout = GridEntidades_DesignTimeLayout
        Me.GridEntidades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEntidades.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextColumn
        Me.GridEntidades.EntityName = "DcmTipoDocumentoLinea"
        Me.GridEntidades.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEntidades.Location = New System.Drawing.Point(0, 0)
        Me.GridEntidades.Name = "GridEntidades"
        Me.GridEntidades.PrimaryDataFields = "IDTipoDocumento"
        Me.GridEntidades.SecondaryDataFields = "IDTipoDocumento"
        Me.GridEntidades.Size = New System.Drawing.Size(686, 254)
        Me.GridEntidades.TabIndex = 9
        Me.GridEntidades.ViewName = "vFrmMntoTipoDocumentoLineas"
        '
        'TabPagePropiedades
        '
        Me.TabPagePropiedades.Controls.Add(Me.GridPropiedades)
        Me.TabPagePropiedades.Key = "Propiedades"
        Me.TabPagePropiedades.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePropiedades.Name = "TabPagePropiedades"
        Me.TabPagePropiedades.Size = New System.Drawing.Size(686, 254)
        Me.TabPagePropiedades.TabStop = True
        Me.TabPagePropiedades.Text = "Propiedades"
        '
        'GridPropiedades
        '
        Me.GridPropiedades.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdPropiedadMadre", "DcmPropiedad", "IdPropiedadMadre", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescPropiedad", "DescPropiedadMadre")}))})
        Me.GridPropiedades.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        JanusLayoutReference.Instance = CType(resources.GetObject("GridPropiedades_DesignTimeLayout_Reference_0.Instance"), Object)
        GridPropiedades_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference})
        GridPropiedades_DesignTimeLayout.LayoutString = resources.GetString("GridPropiedades_DesignTimeLayout.LayoutString")
        Me.GridPropiedades.DesignTimeLayout = GridPropiedades_DesignTimeLayout
        Me.GridPropiedades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPropiedades.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextColumn
        Me.GridPropiedades.EntityName = "DcmPropiedad"
        Me.GridPropiedades.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridPropiedades.ImageList = Me.ImgList
        Me.GridPropiedades.Location = New System.Drawing.Point(0, 0)
        Me.GridPropiedades.Name = "GridPropiedades"
        Me.GridPropiedades.PrimaryDataFields = "IDTipoDocumento"
        Me.GridPropiedades.SecondaryDataFields = "IDTipoDocumento"
        Me.GridPropiedades.Size = New System.Drawing.Size(686, 254)
        Me.GridPropiedades.TabIndex = 10
        Me.GridPropiedades.UpdateMode = Janus.Windows.GridEX.UpdateMode.WhileEditing
        Me.GridPropiedades.ViewName = "vFrmMntoProgramaPropiedades"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "")
        Me.ImgList.Images.SetKeyName(2, "")
        Me.ImgList.Images.SetKeyName(3, "")
        Me.ImgList.Images.SetKeyName(4, "book_blue.ico")
        '
        'TabPageValorPred
        '
        Me.TabPageValorPred.Controls.Add(Me.GridEntidadesPred)
        Me.TabPageValorPred.Key = "ValorPred"
        Me.TabPageValorPred.Location = New System.Drawing.Point(1, 21)
        Me.TabPageValorPred.Name = "TabPageValorPred"
        Me.TabPageValorPred.Size = New System.Drawing.Size(686, 254)
        Me.TabPageValorPred.TabStop = True
        Me.TabPageValorPred.Text = "Valores Predeterminados"
        '
        'GridEntidadesPred
        '
        GridEntidadesPred_DesignTimeLayout.LayoutString = resources.GetString("GridEntidadesPred_DesignTimeLayout.LayoutString")
        Me.GridEntidadesPred.DesignTimeLayout = GridEntidadesPred_DesignTimeLayout
        Me.GridEntidadesPred.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEntidadesPred.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextColumn
        Me.GridEntidadesPred.EntityName = "DcmTipoDocumentoLineaPred"
        Me.GridEntidadesPred.Location = New System.Drawing.Point(0, 0)
        Me.GridEntidadesPred.Name = "GridEntidadesPred"
        Me.GridEntidadesPred.PrimaryDataFields = "IDTipoDocumento"
        Me.GridEntidadesPred.SecondaryDataFields = "IDTipoDocumento"
        Me.GridEntidadesPred.Size = New System.Drawing.Size(686, 254)
        Me.GridEntidadesPred.TabIndex = 11
        Me.GridEntidadesPred.ViewName = "tbDcmTipoDocumentoLineaPred"
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.cmbUrlDestino)
        Me.PicCabecera.Controls.Add(Me.cmbUrlOrigen)
        Me.PicCabecera.Controls.Add(Me.ChkSoloLectura)
        Me.PicCabecera.Controls.Add(Me.LblURLOrigen)
        Me.PicCabecera.Controls.Add(Me.TxtURLOrigen)
        Me.PicCabecera.Controls.Add(Me.ChkDenominar)
        Me.PicCabecera.Controls.Add(Me.txtURLDestino)
        Me.PicCabecera.Controls.Add(Me.CntIDTipoDocumento)
        Me.PicCabecera.Controls.Add(Me.TxtDescTipoDocumento)
        Me.PicCabecera.Controls.Add(Me.LblIDTipoDocumento)
        Me.PicCabecera.Controls.Add(Me.LblURLDestino)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(688, 80)
        Me.PicCabecera.TabIndex = 1
        '
        'cmbUrlDestino
        '
        Me.cmbUrlDestino.ImageIndex = 0
        Me.cmbUrlDestino.ImageList = Me.ImgList
        Me.cmbUrlDestino.Location = New System.Drawing.Point(483, 54)
        Me.cmbUrlDestino.Name = "cmbUrlDestino"
        Me.cmbUrlDestino.Size = New System.Drawing.Size(21, 21)
        Me.cmbUrlDestino.TabIndex = 6
        '
        'cmbUrlOrigen
        '
        Me.cmbUrlOrigen.ImageIndex = 0
        Me.cmbUrlOrigen.ImageList = Me.ImgList
        Me.cmbUrlOrigen.Location = New System.Drawing.Point(483, 29)
        Me.cmbUrlOrigen.Name = "cmbUrlOrigen"
        Me.cmbUrlOrigen.Size = New System.Drawing.Size(21, 21)
        Me.cmbUrlOrigen.TabIndex = 3
        '
        'ChkSoloLectura
        '
        Me.TryDataBinding(Me.ChkSoloLectura, New System.Windows.Forms.Binding("BindableValue", Me, "SoloLectura", True))
        Me.ChkSoloLectura.Location = New System.Drawing.Point(510, 30)
        Me.ChkSoloLectura.Name = "ChkSoloLectura"
        Me.ChkSoloLectura.Size = New System.Drawing.Size(128, 19)
        Me.ChkSoloLectura.TabIndex = 4
        Me.ChkSoloLectura.Text = "Modo Sólo Lectura"
        '
        'LblURLOrigen
        '
        Me.LblURLOrigen.Location = New System.Drawing.Point(5, 29)
        Me.LblURLOrigen.Name = "LblURLOrigen"
        Me.LblURLOrigen.Size = New System.Drawing.Size(92, 13)
        Me.LblURLOrigen.TabIndex = 15
        Me.LblURLOrigen.Text = "Archivo Origen"
        '
        'TxtURLOrigen
        '
        Me.TryDataBinding(Me.TxtURLOrigen, New System.Windows.Forms.Binding("Text", Me, "URLOrigen", True))
        Me.TxtURLOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.TxtURLOrigen.Location = New System.Drawing.Point(104, 29)
        Me.TxtURLOrigen.Name = "TxtURLOrigen"
        Me.TxtURLOrigen.Size = New System.Drawing.Size(376, 21)
        Me.TxtURLOrigen.TabIndex = 2
        '
        'ChkDenominar
        '
        Me.TryDataBinding(Me.ChkDenominar, New System.Windows.Forms.Binding("BindableValue", Me, "NombreComoDesc", True))
        Me.ChkDenominar.Location = New System.Drawing.Point(510, 55)
        Me.ChkDenominar.Name = "ChkDenominar"
        Me.ChkDenominar.Size = New System.Drawing.Size(165, 19)
        Me.ChkDenominar.TabIndex = 7
        Me.ChkDenominar.Text = "Nombrar con descripción"
        '
        'LblURLDestino
        '
        Me.LblURLDestino.Location = New System.Drawing.Point(5, 54)
        Me.LblURLDestino.Name = "LblURLDestino"
        Me.LblURLDestino.Size = New System.Drawing.Size(100, 13)
        Me.LblURLDestino.TabIndex = 16
        Me.LblURLDestino.Text = "Carpeta Destino"
        '
        'txtURLDestino
        '
        Me.TryDataBinding(Me.txtURLDestino, New System.Windows.Forms.Binding("Text", Me, "URLDestino", True))
        Me.txtURLDestino.DisabledBackColor = System.Drawing.Color.White
        Me.txtURLDestino.Location = New System.Drawing.Point(104, 54)
        Me.txtURLDestino.Name = "txtURLDestino"
        Me.txtURLDestino.Size = New System.Drawing.Size(376, 21)
        Me.txtURLDestino.TabIndex = 5
        '
        'LblIDTipoDocumento
        '
        Me.LblIDTipoDocumento.Location = New System.Drawing.Point(5, 4)
        Me.LblIDTipoDocumento.Name = "LblIDTipoDocumento"
        Me.LblIDTipoDocumento.Size = New System.Drawing.Size(100, 13)
        Me.LblIDTipoDocumento.TabIndex = 17
        Me.LblIDTipoDocumento.Text = "Tipo Documento"
        '
        'CntIDTipoDocumento
        '
        Me.TryDataBinding(Me.CntIDTipoDocumento, New System.Windows.Forms.Binding("Text", Me, "IdTipoDocumento", True))
        Me.CntIDTipoDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.CntIDTipoDocumento.Location = New System.Drawing.Point(104, 4)
        Me.CntIDTipoDocumento.Name = "CntIDTipoDocumento"
        Me.CntIDTipoDocumento.Size = New System.Drawing.Size(112, 23)
        Me.CntIDTipoDocumento.TabIndex = 0
        '
        'TxtDescTipoDocumento
        '
        Me.TryDataBinding(Me.TxtDescTipoDocumento, New System.Windows.Forms.Binding("Text", Me, "DescTipoDocuemnto", True))
        Me.TxtDescTipoDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescTipoDocumento.Location = New System.Drawing.Point(219, 4)
        Me.TxtDescTipoDocumento.Name = "TxtDescTipoDocumento"
        Me.TxtDescTipoDocumento.Size = New System.Drawing.Size(464, 21)
        Me.TxtDescTipoDocumento.TabIndex = 1
        '
        'MntoTipoDocumento
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 429)
        Me.EntityName = "DcmTipoDocumento"
        Me.Name = "MntoTipoDocumento"
        Me.NavigationFields = "IDTipoDocumento"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.CntIDTipoDocumento})
        Me.ViewName = "tbDcmTipoDocumento"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TabTipoDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTipoDoc.ResumeLayout(False)
        Me.TabPageEntidades.ResumeLayout(False)
        CType(Me.GridEntidades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePropiedades.ResumeLayout(False)
        CType(Me.GridPropiedades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageValorPred.ResumeLayout(False)
        CType(Me.GridEntidadesPred, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
