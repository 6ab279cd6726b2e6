<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoBonosTrabajoSemana
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cmbSemana_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbAno_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxFilterOption_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoBonosTrabajoSemana))
        Dim grdBonos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDCategoria = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmbSemana = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblSemana = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbAno = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.txtIDOperario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFechaControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlArbol = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TvwTrabajos = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlFilterOptions = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cbxFilterOption = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.mnuArbol = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.cmdAbrirObra1 = New Janus.Windows.UI.CommandBars.UICommand("cmdAbrirObra")
        Me.cmdAbrirTarea1 = New Janus.Windows.UI.CommandBars.UICommand("cmdAbrirTarea")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdImputarHorasObra1 = New Janus.Windows.UI.CommandBars.UICommand("cmdImputarHorasObra")
        Me.cmdImputarHorasTrabajo1 = New Janus.Windows.UI.CommandBars.UICommand("cmdImputarHorasTrabajo")
        Me.cmdImputarHorasTarea1 = New Janus.Windows.UI.CommandBars.UICommand("cmdImputarHorasTarea")
        Me.cmdAbrirTarea = New Janus.Windows.UI.CommandBars.UICommand("cmdAbrirTarea")
        Me.cmdAbrirObra = New Janus.Windows.UI.CommandBars.UICommand("cmdAbrirObra")
        Me.grdBonos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.cmdImputarHorasTrabajo = New Janus.Windows.UI.CommandBars.UICommand("cmdImputarHorasTrabajo")
        Me.cmdImputarHorasTarea = New Janus.Windows.UI.CommandBars.UICommand("cmdImputarHorasTarea")
        Me.cmdImputarHorasObra = New Janus.Windows.UI.CommandBars.UICommand("cmdImputarHorasObra")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlTop.suspendlayout()
        CType(Me.cmbSemana, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlArbol.suspendlayout()
        Me.pnlFilterOptions.suspendlayout()
        CType(Me.cbxFilterOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuArbol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdBonos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Duplicate
        '
        Me.Duplicate.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(643, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdAbrirObra, Me.cmdAbrirTarea, Me.cmdImputarHorasObra, Me.cmdImputarHorasTrabajo, Me.cmdImputarHorasTarea})
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.mnuArbol})
        '
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'Ok
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.SplitContainer1)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Size = New System.Drawing.Size(1306, 489)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.lblCategoria)
        Me.pnlTop.Controls.Add(Me.txtIDCategoria)
        Me.pnlTop.Controls.Add(Me.cmbSemana)
        Me.pnlTop.Controls.Add(Me.lblSemana)
        Me.pnlTop.Controls.Add(Me.cmbAno)
        Me.pnlTop.Controls.Add(Me.lblOperario)
        Me.pnlTop.Controls.Add(Me.ulDescOperario)
        Me.pnlTop.Controls.Add(Me.txtIDOperario)
        Me.pnlTop.Controls.Add(Me.lblFechaControl)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1306, 27)
        Me.pnlTop.TabIndex = 0
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(526, 6)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 7
        Me.lblCategoria.Tag = ""
        Me.lblCategoria.Text = "Categoría"
        '
        'txtIDCategoria
        '
        Me.TryDataBinding(Me.txtIDCategoria, New System.Windows.Forms.Binding("Text", Me, "IDCategoria", True))
        Me.txtIDCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDCategoria.Location = New System.Drawing.Point(595, 2)
        Me.txtIDCategoria.Name = "txtIDCategoria"
        Me.txtIDCategoria.Size = New System.Drawing.Size(75, 21)
        Me.txtIDCategoria.TabIndex = 6
        '
        'cmbSemana
        '
        Me.cmbSemana.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cmbSemana_DesignTimeLayout.LayoutString = resources.GetString("cmbSemana_DesignTimeLayout.LayoutString")
        Me.cmbSemana.DesignTimeLayout = cmbSemana_DesignTimeLayout
        Me.cmbSemana.DisabledBackColor = System.Drawing.Color.White
        Me.cmbSemana.DisplayMember = "Semana"
        Me.cmbSemana.Location = New System.Drawing.Point(904, 3)
        Me.cmbSemana.Name = "cmbSemana"
        Me.cmbSemana.SelectedIndex = -1
        Me.cmbSemana.SelectedItem = Nothing
        Me.cmbSemana.Size = New System.Drawing.Size(71, 21)
        Me.cmbSemana.TabIndex = 5
        Me.cmbSemana.ValueMember = "Semana"
        '
        'lblSemana
        '
        Me.lblSemana.Location = New System.Drawing.Point(844, 6)
        Me.lblSemana.Name = "lblSemana"
        Me.lblSemana.Size = New System.Drawing.Size(54, 13)
        Me.lblSemana.TabIndex = 4
        Me.lblSemana.Tag = ""
        Me.lblSemana.Text = "Semana"
        '
        'cmbAno
        '
        Me.cmbAno.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cmbAno_DesignTimeLayout.LayoutString = resources.GetString("cmbAno_DesignTimeLayout.LayoutString")
        Me.cmbAno.DesignTimeLayout = cmbAno_DesignTimeLayout
        Me.cmbAno.DisabledBackColor = System.Drawing.Color.White
        Me.cmbAno.DisplayMember = "Año"
        Me.cmbAno.Location = New System.Drawing.Point(766, 2)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.SelectedIndex = -1
        Me.cmbAno.SelectedItem = Nothing
        Me.cmbAno.Size = New System.Drawing.Size(71, 21)
        Me.cmbAno.TabIndex = 3
        Me.cmbAno.ValueMember = "Año"
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(2, 6)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(57, 13)
        Me.lblOperario.TabIndex = 0
        Me.lblOperario.Tag = ""
        Me.lblOperario.Text = "Operario"
        '
        'ulDescOperario
        '
        Me.TryDataBinding(Me.ulDescOperario, New System.Windows.Forms.Binding("Text", Me, "DescOperario", True))
        Me.ulDescOperario.Location = New System.Drawing.Point(153, 2)
        Me.ulDescOperario.Name = "ulDescOperario"
        Me.ulDescOperario.Size = New System.Drawing.Size(367, 21)
        Me.ulDescOperario.TabIndex = 1
        Me.ulDescOperario.UseMnemonic = False
        '
        'txtIDOperario
        '
        Me.TryDataBinding(Me.txtIDOperario, New System.Windows.Forms.Binding("Text", Me, "IDOperario", True))
        Me.txtIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDOperario.Location = New System.Drawing.Point(62, 2)
        Me.txtIDOperario.Name = "txtIDOperario"
        Me.txtIDOperario.Size = New System.Drawing.Size(88, 21)
        Me.txtIDOperario.TabIndex = 0
        '
        'lblFechaControl
        '
        Me.lblFechaControl.Location = New System.Drawing.Point(731, 7)
        Me.lblFechaControl.Name = "lblFechaControl"
        Me.lblFechaControl.Size = New System.Drawing.Size(29, 13)
        Me.lblFechaControl.TabIndex = 2
        Me.lblFechaControl.Tag = ""
        Me.lblFechaControl.Text = "Año"
        '
        'pnlArbol
        '
        Me.pnlArbol.Controls.Add(Me.TvwTrabajos)
        Me.pnlArbol.Controls.Add(Me.pnlFilterOptions)
        Me.pnlArbol.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlArbol.Location = New System.Drawing.Point(0, 0)
        Me.pnlArbol.Name = "pnlArbol"
        Me.pnlArbol.Size = New System.Drawing.Size(246, 462)
        Me.pnlArbol.TabIndex = 3
        '
        'TvwTrabajos
        '
        Me.TvwTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TvwTrabajos.ImageIndex = 0
        Me.TvwTrabajos.ImageList = Me.ImageList1
        Me.TvwTrabajos.Location = New System.Drawing.Point(0, 55)
        Me.TvwTrabajos.Name = "TvwTrabajos"
        Me.TvwTrabajos.SelectedImageIndex = 0
        Me.TvwTrabajos.Size = New System.Drawing.Size(246, 407)
        Me.TvwTrabajos.TabIndex = 1
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "cube_molecule.ico")
        Me.ImageList1.Images.SetKeyName(1, "clipboard.ico")
        Me.ImageList1.Images.SetKeyName(2, "text_code_c.ico")
        Me.ImageList1.Images.SetKeyName(3, "arrow_right_green.ico")
        Me.ImageList1.Images.SetKeyName(4, "books.ico")
        Me.ImageList1.Images.SetKeyName(5, "folder.ico")
        Me.ImageList1.Images.SetKeyName(6, "cubes_yellow.ico")
        Me.ImageList1.Images.SetKeyName(7, "BarCode.ico")
        '
        'pnlFilterOptions
        '
        Me.pnlFilterOptions.Controls.Add(Me.cbxFilterOption)
        Me.pnlFilterOptions.Controls.Add(Me.lblObra)
        Me.pnlFilterOptions.Controls.Add(Me.AdvIDObra)
        Me.pnlFilterOptions.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFilterOptions.Location = New System.Drawing.Point(0, 0)
        Me.pnlFilterOptions.Name = "pnlFilterOptions"
        Me.pnlFilterOptions.Size = New System.Drawing.Size(246, 55)
        Me.pnlFilterOptions.TabIndex = 0
        '
        'cbxFilterOption
        '
        Me.cbxFilterOption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cbxFilterOption_DesignTimeLayout.LayoutString = resources.GetString("cbxFilterOption_DesignTimeLayout.LayoutString")
        Me.cbxFilterOption.DesignTimeLayout = cbxFilterOption_DesignTimeLayout
        Me.cbxFilterOption.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFilterOption.Location = New System.Drawing.Point(8, 3)
        Me.cbxFilterOption.Name = "cbxFilterOption"
        Me.cbxFilterOption.SelectedIndex = -1
        Me.cbxFilterOption.SelectedItem = Nothing
        Me.cbxFilterOption.Size = New System.Drawing.Size(228, 21)
        Me.cbxFilterOption.TabIndex = 1
        '
        'lblObra
        '
        Me.lblObra.Location = New System.Drawing.Point(8, 32)
        Me.lblObra.Name = "lblObra"
        Me.lblObra.Size = New System.Drawing.Size(57, 13)
        Me.lblObra.TabIndex = 2
        Me.lblObra.Tag = ""
        Me.lblObra.Text = "Proyecto"
        '
        'AdvIDObra
        '
        Me.AdvIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDObra.DisplayField = "NObra"
        Me.AdvIDObra.EntityName = "ObraCabecera"
        Me.AdvIDObra.Location = New System.Drawing.Point(71, 27)
        Me.AdvIDObra.Name = "AdvIDObra"
        Me.AdvIDObra.SecondaryDataFields = "IDObra"
        Me.AdvIDObra.Size = New System.Drawing.Size(165, 23)
        Me.AdvIDObra.TabIndex = 0
        Me.AdvIDObra.ViewName = "vSearchObrasOperario"
        '
        'mnuArbol
        '
        Me.mnuArbol.CommandManager = Me.UiCommandManager1
        Me.mnuArbol.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdAbrirObra1, Me.cmdAbrirTarea1, Me.Separator5, Me.cmdImputarHorasObra1, Me.cmdImputarHorasTrabajo1, Me.cmdImputarHorasTarea1})
        Me.mnuArbol.Key = "mnuArbol"
        '
        'cmdAbrirObra1
        '
        Me.cmdAbrirObra1.Key = "cmdAbrirObra"
        Me.cmdAbrirObra1.Name = "cmdAbrirObra1"
        '
        'cmdAbrirTarea1
        '
        Me.cmdAbrirTarea1.Key = "cmdAbrirTarea"
        Me.cmdAbrirTarea1.Name = "cmdAbrirTarea1"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator5.Key = "Separator"
        Me.Separator5.Name = "Separator5"
        '
        'cmdImputarHorasObra1
        '
        Me.cmdImputarHorasObra1.Key = "cmdImputarHorasObra"
        Me.cmdImputarHorasObra1.Name = "cmdImputarHorasObra1"
        '
        'cmdImputarHorasTrabajo1
        '
        Me.cmdImputarHorasTrabajo1.Key = "cmdImputarHorasTrabajo"
        Me.cmdImputarHorasTrabajo1.Name = "cmdImputarHorasTrabajo1"
        '
        'cmdImputarHorasTarea1
        '
        Me.cmdImputarHorasTarea1.Key = "cmdImputarHorasTarea"
        Me.cmdImputarHorasTarea1.Name = "cmdImputarHorasTarea1"
        '
        'cmdAbrirTarea
        '
        Me.cmdAbrirTarea.Icon = CType(resources.GetObject("cmdAbrirTarea.Icon"), System.Drawing.Icon)
        Me.cmdAbrirTarea.Key = "cmdAbrirTarea"
        Me.cmdAbrirTarea.Name = "cmdAbrirTarea"
        Me.cmdAbrirTarea.Text = "Abrir Tarea"
        '
        'cmdAbrirObra
        '
        Me.cmdAbrirObra.Icon = CType(resources.GetObject("cmdAbrirObra.Icon"), System.Drawing.Icon)
        Me.cmdAbrirObra.Key = "cmdAbrirObra"
        Me.cmdAbrirObra.Name = "cmdAbrirObra"
        Me.cmdAbrirObra.Text = "Abrir Proyecto"
        '
        'grdBonos
        '
        Me.grdBonos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        grdBonos_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.grdBonos.DesignTimeLayout = grdBonos_DesignTimeLayout
        Me.grdBonos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdBonos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdBonos.EntityName = Nothing
        Me.grdBonos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdBonos.Location = New System.Drawing.Point(0, 0)
        Me.grdBonos.Name = "grdBonos"
        Me.grdBonos.PrimaryDataFields = Nothing
        Me.grdBonos.RelationMode = Cyrinex.Expertis.Engine.RelationMode.All
        Me.grdBonos.RequeryManually = True
        Me.grdBonos.SecondaryDataFields = Nothing
        Me.grdBonos.Size = New System.Drawing.Size(1056, 462)
        Me.grdBonos.TabIndex = 0
        Me.grdBonos.ViewName = Nothing
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 27)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pnlArbol)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.grdBonos)
        Me.SplitContainer1.Size = New System.Drawing.Size(1306, 462)
        Me.SplitContainer1.SplitterDistance = 246
        Me.SplitContainer1.TabIndex = 24
        '
        'cmdImputarHorasTrabajo
        '
        Me.cmdImputarHorasTrabajo.Icon = CType(resources.GetObject("cmdImputarHorasTrabajo.Icon"), System.Drawing.Icon)
        Me.cmdImputarHorasTrabajo.Key = "cmdImputarHorasTrabajo"
        Me.cmdImputarHorasTrabajo.Name = "cmdImputarHorasTrabajo"
        Me.cmdImputarHorasTrabajo.Text = "Imputar Horas Trabajo"
        '
        'cmdImputarHorasTarea
        '
        Me.cmdImputarHorasTarea.Icon = CType(resources.GetObject("cmdImputarHorasTarea.Icon"), System.Drawing.Icon)
        Me.cmdImputarHorasTarea.Key = "cmdImputarHorasTarea"
        Me.cmdImputarHorasTarea.Name = "cmdImputarHorasTarea"
        Me.cmdImputarHorasTarea.Text = "Imputar Horas Tarea"
        '
        'cmdImputarHorasObra
        '
        Me.cmdImputarHorasObra.Icon = CType(resources.GetObject("cmdImputarHorasObra.Icon"), System.Drawing.Icon)
        Me.cmdImputarHorasObra.Key = "cmdImputarHorasObra"
        Me.cmdImputarHorasObra.Name = "cmdImputarHorasObra"
        Me.cmdImputarHorasObra.Text = "Imputar Horas Proyecto"
        '
        'MntoBonosTrabajoSemana
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1314, 562)
        Me.CreateTransaction = True
        Me.EntityName = "Operario"
        Me.Name = "MntoBonosTrabajoSemana"
        Me.NavigationFields = "IDOperario"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDOperario, Me.txtIDCategoria})
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.cmbSemana, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlArbol.ResumeLayout(False)
        Me.pnlFilterOptions.ResumeLayout(False)
        Me.pnlFilterOptions.PerformLayout()
        CType(Me.cbxFilterOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuArbol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdBonos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents lblObra As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents txtIDOperario As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents ulDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaControl As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents pnlFilterOptions As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents pnlArbol As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents TvwTrabajos As System.Windows.Forms.TreeView
    Public WithEvents mnuArbol As Janus.Windows.UI.CommandBars.UIContextMenu
    Public WithEvents cmdAbrirObra As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents cmdAbrirObra1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents cmdAbrirTarea As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents cmdAbrirTarea1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents cmdImputarHorasObra As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents cmdImputarHorasObra1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents cmdImputarHorasTrabajo As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents cmdImputarHorasTrabajo1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents cmdImputarHorasTarea As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents cmdImputarHorasTarea1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents cmbSemana As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblSemana As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents grdBonos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents cbxFilterOption As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Public WithEvents txtIDCategoria As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblCategoria As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents cmbAno As Cyrinex.Expertis.Engine.UI.ComboBox

End Class
