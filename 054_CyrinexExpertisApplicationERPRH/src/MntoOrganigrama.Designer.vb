Partial Class MntoOrganigrama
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlOficios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents pnlOperarios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridOficios As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridOperarios As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblOficios As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOperarios As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlOficiosOperarios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pnllblOperarios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnllblOficios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtIDEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIDEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ArbolOrganigrama As System.Windows.Forms.TreeView
    Friend WithEvents QuitarDependencia1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents AbrirOperario1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAbrirOperario As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents menuOrganigrama As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents mnuModificarDependencia As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MntoOrganigrama))
        Me.pnlOficiosOperarios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlOperarios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridOperarios = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnllblOperarios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblOperarios = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pnlOficios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridOficios = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnllblOficios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblOficios = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtIDEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.ArbolOrganigrama = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuModificarDependencia = New Janus.Windows.UI.CommandBars.UICommand("mnuModificarDependencia")
        Me.mnuAbrirOperario = New Janus.Windows.UI.CommandBars.UICommand("mnuAbrirOperario")
        Me.menuOrganigrama = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.QuitarDependencia1 = New Janus.Windows.UI.CommandBars.UICommand("mnuModificarDependencia")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.AbrirOperario1 = New Janus.Windows.UI.CommandBars.UICommand("mnuAbrirOperario")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOficiosOperarios.SuspendLayout()
        Me.pnlOperarios.SuspendLayout()
        CType(Me.GridOperarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnllblOperarios.SuspendLayout()
        Me.pnlOficios.SuspendLayout()
        CType(Me.GridOficios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnllblOficios.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.menuOrganigrama, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(651, 42)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuModificarDependencia, Me.mnuAbrirOperario})
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.menuOrganigrama})
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.ArbolOrganigrama)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.pnlOficiosOperarios)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(784, 450)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(792, 24)
        '
        'pnlOficiosOperarios
        '
        Me.pnlOficiosOperarios.AllowDrop = True
        Me.pnlOficiosOperarios.Controls.Add(Me.pnlOperarios)
        Me.pnlOficiosOperarios.Controls.Add(Me.Splitter2)
        Me.pnlOficiosOperarios.Controls.Add(Me.pnlOficios)
        Me.pnlOficiosOperarios.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlOficiosOperarios.Location = New System.Drawing.Point(333, 0)
        Me.pnlOficiosOperarios.Name = "pnlOficiosOperarios"
        Me.pnlOficiosOperarios.Size = New System.Drawing.Size(451, 450)
        Me.pnlOficiosOperarios.TabIndex = 5
        '
        'pnlOperarios
        '
        Me.pnlOperarios.AllowDrop = True
        Me.pnlOperarios.Controls.Add(Me.GridOperarios)
        Me.pnlOperarios.Controls.Add(Me.pnllblOperarios)
        Me.pnlOperarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOperarios.Location = New System.Drawing.Point(0, 181)
        Me.pnlOperarios.Name = "pnlOperarios"
        Me.pnlOperarios.Size = New System.Drawing.Size(451, 269)
        Me.pnlOperarios.TabIndex = 6
        '
        'GridOperarios
        '
        Me.GridOperarios.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridOperarios.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDoperari" & _
            "o""><Caption>Operario</Caption><DataMember>IDoperario</DataMember><EditType>NoEd" & _
            "it</EditType><Key>IDoperario</Key><Position>0</Position></Column0><Column1 ID=" & _
            """DescOperario""><Caption>Desc. Operario</Caption><DataMember>DescOperario</Data" & _
            "Member><EditType>NoEdit</EditType><Key>DescOperario</Key><Position>1</Position><" & _
            "Width>309</Width></Column1><Column2 ID=""IDDependeDe""><Caption>IDDependeDe</Cap" & _
            "tion><DataMember>IDDependeDe</DataMember><EditType>NoEdit</EditType><Key>IDDepen" & _
            "deDe</Key><Position>2</Position><Visible>False</Visible></Column2><Column3 ID=" & _
            """IdOficio""><Caption>IdOficio</Caption><DataMember>IdOficio</DataMember><EditTy" & _
            "pe>NoEdit</EditType><Key>IdOficio</Key><Position>3</Position><Visible>False</Vis" & _
            "ible></Column3><Column4 ID=""DescOficio""><Caption>DescOficio</Caption><DataMemb" & _
            "er>DescOficio</DataMember><Key>DescOficio</Key><Position>4</Position><Visible>Fa" & _
            "lse</Visible></Column4><Column5 ID=""IDEmpresa""><Caption>IDEmpresa</Caption><Da" & _
            "taMember>IDEmpresa</DataMember><EditType>NoEdit</EditType><Key>IDEmpresa</Key><P" & _
            "osition>5</Position><Visible>False</Visible></Column5></Columns><GroupCondition " & _
            "ID="""" /><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>0</ColIn" & _
            "dex></SortKey0></SortKeys></RootTable><FormatStyles Collection=""true""><Style0 " & _
            "ID=""FormatStyleSinAsignar""><BackColor>255, 255, 128</BackColor><Key>FormatStyle" & _
            "SinAsignar</Key></Style0><Style1 ID=""FormatStyleAsignado""><ForeColor>Red</ForeC" & _
            "olor><Font>Microsoft Sans Serif, 8.25pt, style=Strikeout</Font><Key>FormatStyleA" & _
            "signado</Key></Style1></FormatStyles></GridEXLayoutData>"
        Me.GridOperarios.DesignTimeLayout = GridEXLayout1
        Me.GridOperarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOperarios.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridOperarios.EntityName = "RHOperario"
        Me.GridOperarios.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridOperarios.Location = New System.Drawing.Point(0, 24)
        Me.GridOperarios.Name = "GridOperarios"
        Me.GridOperarios.PrimaryDataFields = ""
        Me.GridOperarios.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Simple
        Me.GridOperarios.RequeryManually = True
        Me.GridOperarios.SecondaryDataFields = Nothing
        Me.GridOperarios.Size = New System.Drawing.Size(451, 245)
        Me.GridOperarios.TabIndex = 1
        Me.GridOperarios.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridOperarios.ViewName = "vfrmMntoOrganigramaOperariosPorOficio"
        '
        'pnllblOperarios
        '
        Me.pnllblOperarios.Controls.Add(Me.lblOperarios)
        Me.pnllblOperarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnllblOperarios.Location = New System.Drawing.Point(0, 0)
        Me.pnllblOperarios.Name = "pnllblOperarios"
        Me.pnllblOperarios.Size = New System.Drawing.Size(451, 24)
        Me.pnllblOperarios.TabIndex = 0
        '
        'lblOperarios
        '
        Me.lblOperarios.Location = New System.Drawing.Point(6, 4)
        Me.lblOperarios.Name = "lblOperarios"
        Me.lblOperarios.Size = New System.Drawing.Size(59, 17)
        Me.lblOperarios.TabIndex = 0
        Me.lblOperarios.Text = "Operarios"
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 176)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(451, 5)
        Me.Splitter2.TabIndex = 5
        Me.Splitter2.TabStop = False
        '
        'pnlOficios
        '
        Me.pnlOficios.Controls.Add(Me.GridOficios)
        Me.pnlOficios.Controls.Add(Me.pnllblOficios)
        Me.pnlOficios.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlOficios.Location = New System.Drawing.Point(0, 0)
        Me.pnlOficios.Name = "pnlOficios"
        Me.pnlOficios.Size = New System.Drawing.Size(451, 176)
        Me.pnlOficios.TabIndex = 0
        '
        'GridOficios
        '
        Me.GridOficios.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridOficios.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridOficios.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdOficio"">" & _
            "<Caption>Oficio</Caption><DataMember>IdOficio</DataMember><Key>IdOficio</Key><Po" & _
            "sition>0</Position></Column0><Column1 ID=""DescOficio""><Caption>Desc. Oficio</C" & _
            "aption><DataMember>DescOficio</DataMember><Key>DescOficio</Key><Position>1</Posi" & _
            "tion><Width>309</Width></Column1><Column2 ID=""IdEmpresa""><Caption>IdEmpresa</Ca" & _
            "ption><DataMember>IdEmpresa</DataMember><Key>IdEmpresa</Key><Position>2</Positio" & _
            "n><Visible>False</Visible></Column2></Columns><GroupCondition ID="""" /><SortKeys" & _
            " Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>0</ColIndex></SortKey0><" & _
            "/SortKeys></RootTable></GridEXLayoutData>"
        Me.GridOficios.DesignTimeLayout = GridEXLayout2
        Me.GridOficios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOficios.EntityName = "Oficio"
        Me.GridOficios.Location = New System.Drawing.Point(0, 31)
        Me.GridOficios.Name = "GridOficios"
        Me.GridOficios.PrimaryDataFields = ""
        Me.GridOficios.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Simple
        Me.GridOficios.RequeryManually = True
        Me.GridOficios.SecondaryDataFields = ""
        Me.GridOficios.Size = New System.Drawing.Size(451, 145)
        Me.GridOficios.TabIndex = 1
        Me.GridOficios.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridOficios.ViewName = "vfrmMntoOrganigramaOficios"
        '
        'pnllblOficios
        '
        Me.pnllblOficios.Controls.Add(Me.lblOficios)
        Me.pnllblOficios.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnllblOficios.Location = New System.Drawing.Point(0, 0)
        Me.pnllblOficios.Name = "pnllblOficios"
        Me.pnllblOficios.Size = New System.Drawing.Size(451, 31)
        Me.pnllblOficios.TabIndex = 0
        '
        'lblOficios
        '
        Me.lblOficios.Location = New System.Drawing.Point(6, 10)
        Me.lblOficios.Name = "lblOficios"
        Me.lblOficios.Size = New System.Drawing.Size(42, 17)
        Me.lblOficios.TabIndex = 0
        Me.lblOficios.Text = "Oficios"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(328, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 450)
        Me.Splitter1.TabIndex = 6
        Me.Splitter1.TabStop = False
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.txtIDEmpresa)
        Me.pnlTop.Controls.Add(Me.ulDescEmpresa)
        Me.pnlTop.Controls.Add(Me.lblIDEmpresa)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(328, 31)
        Me.pnlTop.TabIndex = 8
        '
        'txtIDEmpresa
        '
        Me.TryDataBinding(Me.txtIDEmpresa, New System.Windows.Forms.Binding("Text", Me, "IDEmpresa"))
        Me.txtIDEmpresa.Enabled = False
        Me.txtIDEmpresa.Location = New System.Drawing.Point(68, 6)
        Me.txtIDEmpresa.Name = "txtIDEmpresa"
        Me.txtIDEmpresa.Size = New System.Drawing.Size(68, 21)
        Me.txtIDEmpresa.TabIndex = 57
        '
        'ulDescEmpresa
        '
        Me.TryDataBinding(Me.ulDescEmpresa, New System.Windows.Forms.Binding("Text", Me, "DescEmpresa"))
        Me.ulDescEmpresa.Location = New System.Drawing.Point(142, 3)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(178, 24)
        Me.ulDescEmpresa.TabIndex = 55
        '
        'lblIDEmpresa
        '
        Me.lblIDEmpresa.Location = New System.Drawing.Point(8, 6)
        Me.lblIDEmpresa.Name = "lblIDEmpresa"
        Me.lblIDEmpresa.Size = New System.Drawing.Size(54, 17)
        Me.lblIDEmpresa.TabIndex = 56
        Me.lblIDEmpresa.Text = "Empresa"
        '
        'ArbolOrganigrama
        '
        Me.ArbolOrganigrama.AllowDrop = True
        Me.ArbolOrganigrama.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ArbolOrganigrama.ImageIndex = 1
        Me.ArbolOrganigrama.ImageList = Me.ImageList1
        Me.ArbolOrganigrama.Location = New System.Drawing.Point(0, 31)
        Me.ArbolOrganigrama.Name = "ArbolOrganigrama"
        Me.ArbolOrganigrama.SelectedImageIndex = 1
        Me.ArbolOrganigrama.Size = New System.Drawing.Size(328, 419)
        Me.ArbolOrganigrama.TabIndex = 10
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'mnuModificarDependencia
        '
        Me.mnuModificarDependencia.Icon = CType(resources.GetObject("mnuModificarDependencia.Icon"), System.Drawing.Icon)
        Me.mnuModificarDependencia.Key = "mnuModificarDependencia"
        Me.mnuModificarDependencia.Name = "mnuModificarDependencia"
        Me.mnuModificarDependencia.Text = "Modificar dependencia"
        '
        'mnuAbrirOperario
        '
        Me.mnuAbrirOperario.Icon = CType(resources.GetObject("mnuAbrirOperario.Icon"), System.Drawing.Icon)
        Me.mnuAbrirOperario.Key = "mnuAbrirOperario"
        Me.mnuAbrirOperario.Name = "mnuAbrirOperario"
        Me.mnuAbrirOperario.Text = "Abrir Ficha Trabajador"
        '
        'menuOrganigrama
        '
        Me.menuOrganigrama.CommandManager = Me.UiCommandManager1
        Me.menuOrganigrama.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.QuitarDependencia1, Me.Separator4, Me.AbrirOperario1})
        Me.menuOrganigrama.Key = "menuOrganigrama"
        '
        'QuitarDependencia1
        '
        Me.QuitarDependencia1.Key = "mnuModificarDependencia"
        Me.QuitarDependencia1.Name = "QuitarDependencia1"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'AbrirOperario1
        '
        Me.AbrirOperario1.Key = "mnuAbrirOperario"
        Me.AbrirOperario1.Name = "AbrirOperario1"
        '
        'MntoOrganigrama
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 550)
        Me.EntityName = "RHEmpresa"
        Me.Name = "MntoOrganigrama"
        Me.NavigationFields = "IDEmpresa"
        Me.Text = "MntoOrganigrama"
        Me.ViewName = "tbRHEmpresa"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOficiosOperarios.ResumeLayout(False)
        Me.pnlOperarios.ResumeLayout(False)
        CType(Me.GridOperarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnllblOperarios.ResumeLayout(False)
        Me.pnlOficios.ResumeLayout(False)
        CType(Me.GridOficios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnllblOficios.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        CType(Me.menuOrganigrama, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
