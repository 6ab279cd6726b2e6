<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoCategorias
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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
        Dim GridArticulos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCategorias))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.treeCategorias = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabCategorias = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageArticulos = New Janus.Windows.UI.Tab.UITabPage
        Me.GridArticulos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlCategoria = New Cyrinex.Expertis.Engine.UI.Panel
        Me.SplHeader = New System.Windows.Forms.SplitContainer
        Me.PnlHeader = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSecuencia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPadre = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbDescLarga = New Cyrinex.Expertis.Engine.UI.Button
        Me.txtIDCategoria = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblSecuencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDPadre = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescCategoriaLarga = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescCategoria = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtNivel = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblNivel = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDescCategoriaLarga = New Cyrinex.Expertis.Engine.UI.Label
        Me.CtrlIcon = New Cyrinex.Expertis.Application.ERP.CommonClasses.CtrlImage
        Me.mnuNuevaCategoria = New Janus.Windows.UI.CommandBars.UICommand("mnuNuevaCategoria")
        Me.mnuBorrarCategoria = New Janus.Windows.UI.CommandBars.UICommand("mnuBorrarCategoria")
        Me.menuCategoria = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.mnuNuevaCategoria1 = New Janus.Windows.UI.CommandBars.UICommand("mnuNuevaCategoria")
        Me.mnuBorrarCategoria1 = New Janus.Windows.UI.CommandBars.UICommand("mnuBorrarCategoria")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuPublicarCategoria1 = New Janus.Windows.UI.CommandBars.UICommand("mnuPublicarCategoria")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuContraer1 = New Janus.Windows.UI.CommandBars.UICommand("mnuContraer")
        Me.mnuExpandir1 = New Janus.Windows.UI.CommandBars.UICommand("mnuExpandir")
        Me.mnuContraer = New Janus.Windows.UI.CommandBars.UICommand("mnuContraer")
        Me.mnuExpandir = New Janus.Windows.UI.CommandBars.UICommand("mnuExpandir")
        Me.mnuPublicarCategoria = New Janus.Windows.UI.CommandBars.UICommand("mnuPublicarCategoria")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.TabCategorias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCategorias.SuspendLayout()
        Me.TabPageArticulos.SuspendLayout()
        CType(Me.GridArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCategoria.SuspendLayout()
        Me.SplHeader.Panel1.SuspendLayout()
        Me.SplHeader.Panel2.SuspendLayout()
        Me.SplHeader.SuspendLayout()
        Me.PnlHeader.SuspendLayout()
        CType(Me.menuCategoria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuNuevaCategoria, Me.mnuBorrarCategoria, Me.mnuContraer, Me.mnuExpandir, Me.mnuPublicarCategoria})
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.menuCategoria})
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
        Me.MainPanel.Controls.Add(Me.SplitContainer1)
        Me.MainPanel.Size = New System.Drawing.Size(779, 489)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.treeCategorias)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabCategorias)
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlCategoria)
        Me.SplitContainer1.Size = New System.Drawing.Size(779, 489)
        Me.SplitContainer1.SplitterDistance = 327
        Me.SplitContainer1.TabIndex = 0
        '
        'treeCategorias
        '
        Me.treeCategorias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeCategorias.ImageIndex = 0
        Me.treeCategorias.ImageList = Me.ImageList1
        Me.treeCategorias.Location = New System.Drawing.Point(0, 0)
        Me.treeCategorias.Name = "treeCategorias"
        Me.treeCategorias.SelectedImageIndex = 0
        Me.treeCategorias.Size = New System.Drawing.Size(327, 489)
        Me.treeCategorias.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder.ico")
        Me.ImageList1.Images.SetKeyName(1, "folders.ico")
        Me.ImageList1.Images.SetKeyName(2, "arrow_right_green.ico")
        Me.ImageList1.Images.SetKeyName(3, "folder_edit.ico")
        '
        'TabCategorias
        '
        Me.TabCategorias.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabCategorias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabCategorias.Location = New System.Drawing.Point(0, 110)
        Me.TabCategorias.Name = "TabCategorias"
        Me.TabCategorias.Size = New System.Drawing.Size(448, 379)
        Me.TabCategorias.TabIndex = 2
        Me.TabCategorias.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageArticulos})
        Me.TabCategorias.UseThemes = True
        '
        'TabPageArticulos
        '
        Me.TabPageArticulos.Controls.Add(Me.GridArticulos)
        Me.TabPageArticulos.Key = "Articulos"
        Me.TabPageArticulos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageArticulos.Name = "TabPageArticulos"
        Me.TabPageArticulos.Size = New System.Drawing.Size(446, 357)
        Me.TabPageArticulos.TabStop = True
        Me.TabPageArticulos.Text = "Artículos"
        '
        'GridArticulos
        '
        Me.GridArticulos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridArticulos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridArticulos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridArticulos_DesignTimeLayout.LayoutString = resources.GetString("GridArticulos_DesignTimeLayout.LayoutString")
        Me.GridArticulos.DesignTimeLayout = GridArticulos_DesignTimeLayout
        Me.GridArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridArticulos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridArticulos.EntityName = "MKRArticuloCategoria"
        Me.GridArticulos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridArticulos.FrozenColumns = 2
        Me.GridArticulos.Location = New System.Drawing.Point(0, 0)
        Me.GridArticulos.Name = "GridArticulos"
        Me.GridArticulos.PrimaryDataFields = "IDCategoria"
        Me.GridArticulos.SecondaryDataFields = "IDCategoria"
        Me.GridArticulos.Size = New System.Drawing.Size(446, 357)
        Me.GridArticulos.TabIndex = 4
        Me.GridArticulos.ViewName = "vMKRfrmArticulosCategorias"
        '
        'pnlCategoria
        '
        Me.pnlCategoria.Controls.Add(Me.SplHeader)
        Me.pnlCategoria.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCategoria.Location = New System.Drawing.Point(0, 0)
        Me.pnlCategoria.Name = "pnlCategoria"
        Me.pnlCategoria.Size = New System.Drawing.Size(448, 110)
        Me.pnlCategoria.TabIndex = 0
        '
        'SplHeader
        '
        Me.SplHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplHeader.Location = New System.Drawing.Point(0, 0)
        Me.SplHeader.Name = "SplHeader"
        '
        'SplHeader.Panel1
        '
        Me.SplHeader.Panel1.Controls.Add(Me.PnlHeader)
        '
        'SplHeader.Panel2
        '
        Me.SplHeader.Panel2.Controls.Add(Me.CtrlIcon)
        Me.SplHeader.Size = New System.Drawing.Size(448, 110)
        Me.SplHeader.SplitterDistance = 334
        Me.SplHeader.SplitterWidth = 1
        Me.SplHeader.TabIndex = 15
        '
        'PnlHeader
        '
        Me.PnlHeader.Controls.Add(Me.lblCategoria)
        Me.PnlHeader.Controls.Add(Me.txtSecuencia)
        Me.PnlHeader.Controls.Add(Me.lblPadre)
        Me.PnlHeader.Controls.Add(Me.cmbDescLarga)
        Me.PnlHeader.Controls.Add(Me.txtIDCategoria)
        Me.PnlHeader.Controls.Add(Me.lblSecuencia)
        Me.PnlHeader.Controls.Add(Me.txtIDPadre)
        Me.PnlHeader.Controls.Add(Me.txtDescCategoriaLarga)
        Me.PnlHeader.Controls.Add(Me.txtDescCategoria)
        Me.PnlHeader.Controls.Add(Me.txtNivel)
        Me.PnlHeader.Controls.Add(Me.lblNivel)
        Me.PnlHeader.Controls.Add(Me.lblDescCategoriaLarga)
        Me.PnlHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.PnlHeader.Name = "PnlHeader"
        Me.PnlHeader.Size = New System.Drawing.Size(334, 110)
        Me.PnlHeader.TabIndex = 15
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(3, 13)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 0
        Me.lblCategoria.Text = "Categoría"
        '
        'txtSecuencia
        '
        Me.TryDataBinding(Me.txtSecuencia, New System.Windows.Forms.Binding("Text", Me, "Secuencia", True))
        Me.txtSecuencia.DisabledBackColor = System.Drawing.Color.White
        Me.txtSecuencia.Location = New System.Drawing.Point(106, 83)
        Me.txtSecuencia.Name = "txtSecuencia"
        Me.txtSecuencia.Size = New System.Drawing.Size(100, 21)
        Me.txtSecuencia.TabIndex = 7
        Me.txtSecuencia.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lblPadre
        '
        Me.lblPadre.Location = New System.Drawing.Point(3, 61)
        Me.lblPadre.Name = "lblPadre"
        Me.lblPadre.Size = New System.Drawing.Size(100, 13)
        Me.lblPadre.TabIndex = 14
        Me.lblPadre.Text = "Categoría Padre"
        '
        'cmbDescLarga
        '
        Me.cmbDescLarga.ImageIndex = 3
        Me.cmbDescLarga.ImageList = Me.ImageList1
        Me.cmbDescLarga.Location = New System.Drawing.Point(308, 33)
        Me.cmbDescLarga.Name = "cmbDescLarga"
        Me.cmbDescLarga.Size = New System.Drawing.Size(21, 21)
        Me.cmbDescLarga.TabIndex = 4
        '
        'txtIDCategoria
        '
        Me.TryDataBinding(Me.txtIDCategoria, New System.Windows.Forms.Binding("Text", Me, "IDCategoria", True))
        Me.txtIDCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDCategoria.Enabled = False
        Me.txtIDCategoria.Location = New System.Drawing.Point(106, 9)
        Me.txtIDCategoria.Name = "txtIDCategoria"
        Me.txtIDCategoria.Size = New System.Drawing.Size(100, 21)
        Me.txtIDCategoria.TabIndex = 1
        '
        'lblSecuencia
        '
        Me.lblSecuencia.Location = New System.Drawing.Point(3, 87)
        Me.lblSecuencia.Name = "lblSecuencia"
        Me.lblSecuencia.Size = New System.Drawing.Size(65, 13)
        Me.lblSecuencia.TabIndex = 10
        Me.lblSecuencia.Text = "Secuencia"
        '
        'txtIDPadre
        '
        Me.TryDataBinding(Me.txtIDPadre, New System.Windows.Forms.Binding("Text", Me, "IDPadre", True))
        Me.txtIDPadre.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDPadre.Enabled = False
        Me.txtIDPadre.Location = New System.Drawing.Point(106, 57)
        Me.txtIDPadre.Name = "txtIDPadre"
        Me.txtIDPadre.Size = New System.Drawing.Size(100, 21)
        Me.txtIDPadre.TabIndex = 5
        '
        'txtDescCategoriaLarga
        '
        Me.TryDataBinding(Me.txtDescCategoriaLarga, New System.Windows.Forms.Binding("Text", Me, "DescCategoriaLarga", True))
        Me.txtDescCategoriaLarga.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescCategoriaLarga.Location = New System.Drawing.Point(106, 33)
        Me.txtDescCategoriaLarga.Name = "txtDescCategoriaLarga"
        Me.txtDescCategoriaLarga.Size = New System.Drawing.Size(196, 21)
        Me.txtDescCategoriaLarga.TabIndex = 3
        '
        'txtDescCategoria
        '
        Me.TryDataBinding(Me.txtDescCategoria, New System.Windows.Forms.Binding("Text", Me, "DescCategoria", True))
        Me.txtDescCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescCategoria.Location = New System.Drawing.Point(209, 9)
        Me.txtDescCategoria.Name = "txtDescCategoria"
        Me.txtDescCategoria.Size = New System.Drawing.Size(120, 21)
        Me.txtDescCategoria.TabIndex = 2
        '
        'txtNivel
        '
        Me.TryDataBinding(Me.txtNivel, New System.Windows.Forms.Binding("Value", Me, "Nivel", True))
        Me.txtNivel.DecimalDigits = 0
        Me.txtNivel.DisabledBackColor = System.Drawing.Color.White
        Me.txtNivel.Enabled = False
        Me.txtNivel.Location = New System.Drawing.Point(253, 57)
        Me.txtNivel.Name = "txtNivel"
        Me.txtNivel.Size = New System.Drawing.Size(76, 21)
        Me.txtNivel.TabIndex = 6
        '
        'lblNivel
        '
        Me.lblNivel.Location = New System.Drawing.Point(212, 61)
        Me.lblNivel.Name = "lblNivel"
        Me.lblNivel.Size = New System.Drawing.Size(35, 13)
        Me.lblNivel.TabIndex = 12
        Me.lblNivel.Text = "Nivel"
        '
        'lblDescCategoriaLarga
        '
        Me.lblDescCategoriaLarga.Location = New System.Drawing.Point(3, 37)
        Me.lblDescCategoriaLarga.Name = "lblDescCategoriaLarga"
        Me.lblDescCategoriaLarga.Size = New System.Drawing.Size(75, 13)
        Me.lblDescCategoriaLarga.TabIndex = 3
        Me.lblDescCategoriaLarga.Text = "Desc. Larga"
        '
        'CtrlIcon
        '
        Me.CtrlIcon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlIcon.Location = New System.Drawing.Point(0, 0)
        Me.CtrlIcon.Name = "CtrlIcon"
        Me.CtrlIcon.Size = New System.Drawing.Size(113, 110)
        Me.CtrlIcon.TabIndex = 0
        Me.CtrlIcon.TipoRedimensionamientoImagen = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'mnuNuevaCategoria
        '
        Me.mnuNuevaCategoria.Icon = CType(resources.GetObject("mnuNuevaCategoria.Icon"), System.Drawing.Icon)
        Me.mnuNuevaCategoria.Key = "mnuNuevaCategoria"
        Me.mnuNuevaCategoria.Name = "mnuNuevaCategoria"
        Me.mnuNuevaCategoria.Text = "Nueva Categoría"
        '
        'mnuBorrarCategoria
        '
        Me.mnuBorrarCategoria.Icon = CType(resources.GetObject("mnuBorrarCategoria.Icon"), System.Drawing.Icon)
        Me.mnuBorrarCategoria.Key = "mnuBorrarCategoria"
        Me.mnuBorrarCategoria.Name = "mnuBorrarCategoria"
        Me.mnuBorrarCategoria.Text = "Borrar Categoría"
        '
        'menuCategoria
        '
        Me.menuCategoria.CommandManager = Me.UiCommandManager1
        Me.menuCategoria.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuNuevaCategoria1, Me.mnuBorrarCategoria1, Me.Separator4, Me.mnuPublicarCategoria1, Me.Separator5, Me.mnuContraer1, Me.mnuExpandir1})
        Me.menuCategoria.Key = "menuCategoria"
        '
        'mnuNuevaCategoria1
        '
        Me.mnuNuevaCategoria1.Key = "mnuNuevaCategoria"
        Me.mnuNuevaCategoria1.Name = "mnuNuevaCategoria1"
        '
        'mnuBorrarCategoria1
        '
        Me.mnuBorrarCategoria1.Key = "mnuBorrarCategoria"
        Me.mnuBorrarCategoria1.Name = "mnuBorrarCategoria1"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'mnuPublicarCategoria1
        '
        Me.mnuPublicarCategoria1.Key = "mnuPublicarCategoria"
        Me.mnuPublicarCategoria1.Name = "mnuPublicarCategoria1"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator5.Key = "Separator"
        Me.Separator5.Name = "Separator5"
        '
        'mnuContraer1
        '
        Me.mnuContraer1.Key = "mnuContraer"
        Me.mnuContraer1.Name = "mnuContraer1"
        '
        'mnuExpandir1
        '
        Me.mnuExpandir1.Key = "mnuExpandir"
        Me.mnuExpandir1.Name = "mnuExpandir1"
        '
        'mnuContraer
        '
        Me.mnuContraer.Icon = CType(resources.GetObject("mnuContraer.Icon"), System.Drawing.Icon)
        Me.mnuContraer.Key = "mnuContraer"
        Me.mnuContraer.Name = "mnuContraer"
        Me.mnuContraer.Text = "Contraer"
        '
        'mnuExpandir
        '
        Me.mnuExpandir.Icon = CType(resources.GetObject("mnuExpandir.Icon"), System.Drawing.Icon)
        Me.mnuExpandir.Key = "mnuExpandir"
        Me.mnuExpandir.Name = "mnuExpandir"
        Me.mnuExpandir.Text = "Expandir"
        '
        'mnuPublicarCategoria
        '
        Me.mnuPublicarCategoria.Icon = CType(resources.GetObject("mnuPublicarCategoria.Icon"), System.Drawing.Icon)
        Me.mnuPublicarCategoria.Key = "mnuPublicarCategoria"
        Me.mnuPublicarCategoria.Name = "mnuPublicarCategoria"
        Me.mnuPublicarCategoria.Text = "Actualizar en Web"
        '
        'MntoCategorias
        '
        Me.ClientSize = New System.Drawing.Size(787, 562)
        Me.EntityName = "MKRCategoria"
        Me.FindTextField = ""
        Me.LastUsedDescFields = ""
        Me.Name = "MntoCategorias"
        Me.NavigationFields = "IDCategoria"
        Me.ViewName = "tbMKRMaestroCategoria"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.TabCategorias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCategorias.ResumeLayout(False)
        Me.TabPageArticulos.ResumeLayout(False)
        CType(Me.GridArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCategoria.ResumeLayout(False)
        Me.SplHeader.Panel1.ResumeLayout(False)
        Me.SplHeader.Panel2.ResumeLayout(False)
        Me.SplHeader.ResumeLayout(False)
        Me.PnlHeader.ResumeLayout(False)
        Me.PnlHeader.PerformLayout()
        CType(Me.menuCategoria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents treeCategorias As System.Windows.Forms.TreeView
    Friend WithEvents pnlCategoria As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescCategoria As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIDCategoria As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescCategoriaLarga As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescCategoriaLarga As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbDescLarga As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblSecuencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSecuencia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPadre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDPadre As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNivel As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNivel As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents mnuNuevaCategoria As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuBorrarCategoria As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents menuCategoria As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents mnuNuevaCategoria1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuBorrarCategoria1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuContraer As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuExpandir As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuContraer1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuPublicarCategoria As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuPublicarCategoria1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuExpandir1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents TabCategorias As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageArticulos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridArticulos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents SplHeader As System.Windows.Forms.SplitContainer
    Friend WithEvents CtrlIcon As Cyrinex.Expertis.Application.ERP.CommonClasses.CtrlImage
    Friend WithEvents PnlHeader As Cyrinex.Expertis.Engine.UI.Panel

End Class
