Partial Class AMFE
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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

    Friend WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pnlFallos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridTipoFallo As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents TabAcciones As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageEfectos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageCausas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageControl As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridRuta As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridEfecto As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridCausa As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GridControl As Cyrinex.Expertis.Engine.UI.Grid
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AMFE))
        Dim GridCausa_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridTipoFallo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridCausa_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridControl_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEfecto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridRuta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtIDArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlFallos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TabAcciones = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageEfectos = New Janus.Windows.UI.Tab.UITabPage
        Me.GridEfecto = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageCausas = New Janus.Windows.UI.Tab.UITabPage
        Me.GridCausa = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPageControl = New Janus.Windows.UI.Tab.UITabPage
        Me.GridControl = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.GridTipoFallo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.GridRuta = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlCabecera.suspendlayout()
        Me.pnlFallos.suspendlayout()
        CType(Me.TabAcciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAcciones.SuspendLayout()
        Me.TabPageEfectos.SuspendLayout()
        CType(Me.GridEfecto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageCausas.SuspendLayout()
        CType(Me.GridCausa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageControl.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridTipoFallo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridRuta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(621, 39)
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
        Me.MainPanel.Controls.Add(Me.GridRuta)
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.pnlFallos)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(613, 412)
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.txtDescArticulo)
        Me.pnlCabecera.Controls.Add(Me.txtIDArticulo)
        Me.pnlCabecera.Controls.Add(Me.lblIDArticulo)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(613, 30)
        Me.pnlCabecera.TabIndex = 0
        '
        'txtDescArticulo
        '
        Me.TryDataBinding(Me.txtDescArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticulo", True))
        Me.txtDescArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescArticulo.Enabled = False
        Me.txtDescArticulo.Location = New System.Drawing.Point(189, 5)
        Me.txtDescArticulo.Name = "txtDescArticulo"
        Me.txtDescArticulo.Size = New System.Drawing.Size(419, 21)
        Me.txtDescArticulo.TabIndex = 3
        '
        'txtIDArticulo
        '
        Me.TryDataBinding(Me.txtIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.txtIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDArticulo.Enabled = False
        Me.txtIDArticulo.Location = New System.Drawing.Point(64, 5)
        Me.txtIDArticulo.Name = "txtIDArticulo"
        Me.txtIDArticulo.Size = New System.Drawing.Size(121, 21)
        Me.txtIDArticulo.TabIndex = 1
        '
        'lblIDArticulo
        '
        Me.lblIDArticulo.Location = New System.Drawing.Point(9, 6)
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblIDArticulo.TabIndex = 0
        Me.lblIDArticulo.Text = "Artículo"
        '
        'pnlFallos
        '
        Me.pnlFallos.Controls.Add(Me.TabAcciones)
        Me.pnlFallos.Controls.Add(Me.Splitter2)
        Me.pnlFallos.Controls.Add(Me.GridTipoFallo)
        Me.pnlFallos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFallos.Location = New System.Drawing.Point(0, 156)
        Me.pnlFallos.Name = "pnlFallos"
        Me.pnlFallos.Size = New System.Drawing.Size(613, 256)
        Me.pnlFallos.TabIndex = 2
        '
        'TabAcciones
        '
        Me.TabAcciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabAcciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabAcciones.Location = New System.Drawing.Point(393, 0)
        Me.TabAcciones.Name = "TabAcciones"
        Me.TabAcciones.Size = New System.Drawing.Size(220, 256)
        Me.TabAcciones.TabIndex = 163
        Me.TabAcciones.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageEfectos, Me.TabPageCausas, Me.TabPageControl})
        Me.TabAcciones.UseThemes = True
        '
        'TabPageEfectos
        '
        Me.TabPageEfectos.Controls.Add(Me.GridEfecto)
        Me.TabPageEfectos.Key = "Efectos"
        Me.TabPageEfectos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageEfectos.Name = "TabPageEfectos"
        Me.TabPageEfectos.Size = New System.Drawing.Size(218, 234)
        Me.TabPageEfectos.TabStop = True
        Me.TabPageEfectos.Text = "Efectos"
        '
        'GridEfecto
        '
        GridEfecto_DesignTimeLayout.LayoutString = resources.GetString("GridEfecto_DesignTimeLayout.LayoutString")
        Me.GridEfecto.DesignTimeLayout = GridEfecto_DesignTimeLayout
        Me.GridEfecto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEfecto.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEfecto.EntityName = "AMFEEfecto"
        Me.GridEfecto.Location = New System.Drawing.Point(0, 0)
        Me.GridEfecto.Name = "GridEfecto"
        Me.GridEfecto.PrimaryDataFields = Nothing
        Me.GridEfecto.RequeryManually = True
        Me.GridEfecto.SecondaryDataFields = ""
        Me.GridEfecto.Size = New System.Drawing.Size(218, 234)
        Me.GridEfecto.TabIndex = 1
        Me.GridEfecto.ViewName = "vFrmAMFEEfecto"
        '
        'TabPageCausas
        '
        Me.TabPageCausas.Controls.Add(Me.GridCausa)
        Me.TabPageCausas.Key = "Causas"
        Me.TabPageCausas.Location = New System.Drawing.Point(1, 21)
        Me.TabPageCausas.Name = "TabPageCausas"
        Me.TabPageCausas.Size = New System.Drawing.Size(218, 234)
        Me.TabPageCausas.TabStop = True
        Me.TabPageCausas.Text = "Causas"
        Me.TabPageCausas.Visible = False
        '
        'GridCausa
        '
        GridCausa_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridCausa_DesignTimeLayout_Reference_0.Instance")
        GridCausa_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridCausa_DesignTimeLayout_Reference_0})
        GridCausa_DesignTimeLayout.LayoutString = resources.GetString("GridCausa_DesignTimeLayout.LayoutString")
        Me.GridCausa.DesignTimeLayout = GridCausa_DesignTimeLayout
        Me.GridCausa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCausa.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCausa.EntityName = "AMFECausa"
        Me.GridCausa.ImageList = Me.ImageList1
        Me.GridCausa.Location = New System.Drawing.Point(0, 0)
        Me.GridCausa.Name = "GridCausa"
        Me.GridCausa.PrimaryDataFields = Nothing
        Me.GridCausa.RequeryManually = True
        Me.GridCausa.SecondaryDataFields = ""
        Me.GridCausa.Size = New System.Drawing.Size(218, 234)
        Me.GridCausa.TabIndex = 1
        Me.GridCausa.ViewName = "vFrmAMFEMntoCausa"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "gear_run.ico")
        '
        'TabPageControl
        '
        Me.TabPageControl.Controls.Add(Me.GridControl)
        Me.TabPageControl.Key = "Control"
        Me.TabPageControl.Location = New System.Drawing.Point(1, 21)
        Me.TabPageControl.Name = "TabPageControl"
        Me.TabPageControl.Size = New System.Drawing.Size(218, 234)
        Me.TabPageControl.TabStop = True
        Me.TabPageControl.Text = "Control"
        Me.TabPageControl.Visible = False
        '
        'GridControl
        '
        GridControl_DesignTimeLayout.LayoutString = resources.GetString("GridControl_DesignTimeLayout.LayoutString")
        Me.GridControl.DesignTimeLayout = GridControl_DesignTimeLayout
        Me.GridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridControl.EntityName = "AMFEControl"
        Me.GridControl.Location = New System.Drawing.Point(0, 0)
        Me.GridControl.Name = "GridControl"
        Me.GridControl.PrimaryDataFields = Nothing
        Me.GridControl.RequeryManually = True
        Me.GridControl.SecondaryDataFields = ""
        Me.GridControl.Size = New System.Drawing.Size(218, 234)
        Me.GridControl.TabIndex = 1
        Me.GridControl.ViewName = "vFrmAMFEControl"
        '
        'Splitter2
        '
        Me.Splitter2.Location = New System.Drawing.Point(388, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(5, 256)
        Me.Splitter2.TabIndex = 162
        Me.Splitter2.TabStop = False
        '
        'GridTipoFallo
        '
        GridTipoFallo_DesignTimeLayout.LayoutString = resources.GetString("GridTipoFallo_DesignTimeLayout.LayoutString")
        Me.GridTipoFallo.DesignTimeLayout = GridTipoFallo_DesignTimeLayout
        Me.GridTipoFallo.Dock = System.Windows.Forms.DockStyle.Left
        Me.GridTipoFallo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridTipoFallo.EntityName = "AMFEModoFallo"
        Me.GridTipoFallo.Location = New System.Drawing.Point(0, 0)
        Me.GridTipoFallo.Name = "GridTipoFallo"
        Me.GridTipoFallo.PrimaryDataFields = Nothing
        Me.GridTipoFallo.RequeryManually = True
        Me.GridTipoFallo.SecondaryDataFields = Nothing
        Me.GridTipoFallo.Size = New System.Drawing.Size(388, 256)
        Me.GridTipoFallo.TabIndex = 161
        Me.GridTipoFallo.ViewName = "vFrmAMFEMntoModoFallo"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 151)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(613, 5)
        Me.Splitter1.TabIndex = 21
        Me.Splitter1.TabStop = False
        '
        'GridRuta
        '
        Me.GridRuta.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridRuta.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        GridRuta_DesignTimeLayout.LayoutString = resources.GetString("GridRuta_DesignTimeLayout.LayoutString")
        Me.GridRuta.DesignTimeLayout = GridRuta_DesignTimeLayout
        Me.GridRuta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRuta.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridRuta.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridRuta.EntityName = "Ruta"
        Me.GridRuta.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridRuta.HideColumnsWhenGrouped = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridRuta.Hierarchical = True
        Me.GridRuta.Location = New System.Drawing.Point(0, 30)
        Me.GridRuta.Name = "GridRuta"
        Me.GridRuta.PrimaryDataFields = "IDArticulo"
        Me.GridRuta.SecondaryDataFields = "IDArticulo"
        Me.GridRuta.Size = New System.Drawing.Size(613, 121)
        Me.GridRuta.TabIndex = 22
        Me.GridRuta.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridRuta.ViewName = "vFrmAMFERuta"
        '
        'AMFE
        '
        Me.AllowDeleteCommand = False
        Me.AllowNewCommand = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(621, 485)
        Me.EntityName = "Articulo"
        Me.Name = "AMFE"
        Me.NavigationFields = "IDArticulo"
        Me.Text = "MntoAMFE"
        Me.ViewName = "frmMntoArticulos"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        Me.pnlFallos.ResumeLayout(False)
        CType(Me.TabAcciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAcciones.ResumeLayout(False)
        Me.TabPageEfectos.ResumeLayout(False)
        CType(Me.GridEfecto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageCausas.ResumeLayout(False)
        CType(Me.GridCausa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageControl.ResumeLayout(False)
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTipoFallo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridRuta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
