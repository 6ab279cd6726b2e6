<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UsrPanelPpal
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UsrPanelPpal))
        Dim GridDocsRelacionados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbUser_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridPropiedadesSearch_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEntidadesSearch_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiPanel1 = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel1Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.PGrid1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.uiPanel2 = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel2Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.PGridDocRel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TabDocsRelacionados = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageDocusRel = New Janus.Windows.UI.Tab.UITabPage
        Me.GridDocsRelacionados = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageVistaPrevia = New Janus.Windows.UI.Tab.UITabPage
        Me.VistaPrevia = New System.Windows.Forms.WebBrowser
        Me.uiPanel3 = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel3Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.PGridFiltros3 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TabFiltros = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageGenerales = New Janus.Windows.UI.Tab.UITabPage
        Me.cmbUser = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ulDescTipoDocumento = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFechaAlta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaAltaH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaDocumentoH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTitulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblUsuario = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTitulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTitulo1 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTitulo2 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ClbFechaDocumento = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaDocumentoH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaAlta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaAltaH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDTipoDocumento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TabPagePropiedades = New Janus.Windows.UI.Tab.UITabPage
        Me.PGridPropAbajo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridPropiedadesSearch = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlPropiedadesTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulDescTipoDocumento2 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblIDTipoDocumento3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDTipoDocumento2 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TabPageEntidades = New Janus.Windows.UI.Tab.UITabPage
        Me.PGridEntAbajo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridEntidadesSearch = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlEntidadesTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblIDTipoDocumento2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDTipoDocumento3 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescTipoDocumento3 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.docToPrint = New System.Drawing.Printing.PrintDocument
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel1.SuspendLayout()
        Me.uiPanel1Container.SuspendLayout()
        Me.PGrid1.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel2.SuspendLayout()
        Me.uiPanel2Container.SuspendLayout()
        Me.PGridDocRel2.suspendlayout()
        CType(Me.TabDocsRelacionados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDocsRelacionados.SuspendLayout()
        Me.TabPageDocusRel.SuspendLayout()
        CType(Me.GridDocsRelacionados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageVistaPrevia.SuspendLayout()
        CType(Me.uiPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel3.SuspendLayout()
        Me.uiPanel3Container.SuspendLayout()
        Me.PGridFiltros3.suspendlayout()
        CType(Me.TabFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFiltros.SuspendLayout()
        Me.TabPageGenerales.SuspendLayout()
        CType(Me.cmbUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePropiedades.SuspendLayout()
        Me.PGridPropAbajo.suspendlayout()
        CType(Me.GridPropiedadesSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPropiedadesTop.suspendlayout()
        Me.TabPageEntidades.SuspendLayout()
        Me.PGridEntAbajo.suspendlayout()
        CType(Me.GridEntidadesSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEntidadesTop.suspendlayout()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        '
        'uiPanel0
        '
        Me.uiPanel0.Id = New System.Guid("f2991916-a5fc-45ae-8097-ea01c1b80070")
        Me.uiPanel0.StaticGroup = True
        Me.uiPanel1.Id = New System.Guid("9b305ce8-fc9c-4d9c-868d-b37eae39bf36")
        Me.uiPanel0.Panels.Add(Me.uiPanel1)
        Me.uiPanel2.Id = New System.Guid("12c73459-ac41-4b49-8d00-36d8a1ff8806")
        Me.uiPanel0.Panels.Add(Me.uiPanel2)
        Me.uiPanel3.Id = New System.Guid("08434026-37fd-4d96-8eb9-9317c5f7687e")
        Me.uiPanel0.Panels.Add(Me.uiPanel3)
        Me.UiPanelManager1.Panels.Add(Me.uiPanel0)
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("f2991916-a5fc-45ae-8097-ea01c1b80070"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(674, 450), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("9b305ce8-fc9c-4d9c-868d-b37eae39bf36"), New System.Guid("f2991916-a5fc-45ae-8097-ea01c1b80070"), 183, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("12c73459-ac41-4b49-8d00-36d8a1ff8806"), New System.Guid("f2991916-a5fc-45ae-8097-ea01c1b80070"), 136, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("08434026-37fd-4d96-8eb9-9317c5f7687e"), New System.Guid("f2991916-a5fc-45ae-8097-ea01c1b80070"), 123, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("f2991916-a5fc-45ae-8097-ea01c1b80070"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("9b305ce8-fc9c-4d9c-868d-b37eae39bf36"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("12c73459-ac41-4b49-8d00-36d8a1ff8806"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("08434026-37fd-4d96-8eb9-9317c5f7687e"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiPanel0
        '
        Me.uiPanel0.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel0.Location = New System.Drawing.Point(3, 3)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(674, 450)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Panel 0"
        '
        'uiPanel1
        '
        Me.uiPanel1.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel1.InnerContainer = Me.uiPanel1Container
        Me.uiPanel1.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel1.Name = "uiPanel1"
        Me.uiPanel1.Size = New System.Drawing.Size(674, 183)
        Me.uiPanel1.TabIndex = 4
        Me.uiPanel1.Text = "Panel 1"
        '
        'uiPanel1Container
        '
        Me.uiPanel1Container.Controls.Add(Me.PGrid1)
        Me.uiPanel1Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel1Container.Name = "uiPanel1Container"
        Me.uiPanel1Container.Size = New System.Drawing.Size(672, 181)
        Me.uiPanel1Container.TabIndex = 0
        '
        'PGrid1
        '
        Me.PGrid1.Controls.Add(Me.Grid)
        Me.PGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PGrid1.Location = New System.Drawing.Point(0, 0)
        Me.PGrid1.Name = "PGrid1"
        Me.PGrid1.Size = New System.Drawing.Size(672, 181)
        Me.PGrid1.TabIndex = 0
        '
        'Grid
        '
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid.EntityName = "DcmDocumentoRelacion"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImgList
        Me.Grid.KeyField = "IDDocumento"
        Me.Grid.Location = New System.Drawing.Point(0, 0)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(672, 181)
        Me.Grid.TabIndex = 1
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmGDProgramasSearchDocus"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "document_view.ico")
        '
        'uiPanel2
        '
        Me.uiPanel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uiPanel2.InnerContainer = Me.uiPanel2Container
        Me.uiPanel2.Location = New System.Drawing.Point(0, 187)
        Me.uiPanel2.Name = "uiPanel2"
        Me.uiPanel2.Size = New System.Drawing.Size(674, 136)
        Me.uiPanel2.TabIndex = 4
        Me.uiPanel2.Text = "Documentos Relacionados"
        '
        'uiPanel2Container
        '
        Me.uiPanel2Container.Controls.Add(Me.PGridDocRel2)
        Me.uiPanel2Container.Location = New System.Drawing.Point(1, 23)
        Me.uiPanel2Container.Name = "uiPanel2Container"
        Me.uiPanel2Container.Size = New System.Drawing.Size(672, 112)
        Me.uiPanel2Container.TabIndex = 0
        '
        'PGridDocRel2
        '
        Me.PGridDocRel2.Controls.Add(Me.TabDocsRelacionados)
        Me.PGridDocRel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PGridDocRel2.Location = New System.Drawing.Point(0, 0)
        Me.PGridDocRel2.Name = "PGridDocRel2"
        Me.PGridDocRel2.Size = New System.Drawing.Size(672, 112)
        Me.PGridDocRel2.TabIndex = 0
        '
        'TabDocsRelacionados
        '
        Me.TabDocsRelacionados.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabDocsRelacionados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabDocsRelacionados.Location = New System.Drawing.Point(0, 0)
        Me.TabDocsRelacionados.Name = "TabDocsRelacionados"
        Me.TabDocsRelacionados.Size = New System.Drawing.Size(672, 112)
        Me.TabDocsRelacionados.TabIndex = 3
        Me.TabDocsRelacionados.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageDocusRel, Me.TabPageVistaPrevia})
        Me.TabDocsRelacionados.UseThemes = True
        '
        'TabPageDocusRel
        '
        Me.TabPageDocusRel.Controls.Add(Me.GridDocsRelacionados)
        Me.TabPageDocusRel.Key = "DocusRel"
        Me.TabPageDocusRel.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDocusRel.Name = "TabPageDocusRel"
        Me.TabPageDocusRel.Size = New System.Drawing.Size(670, 90)
        Me.TabPageDocusRel.TabStop = True
        Me.TabPageDocusRel.Text = "Docs. Relacionados"
        '
        'GridDocsRelacionados
        '
        Me.GridDocsRelacionados.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDocsRelacionados.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDocsRelacionados.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridDocsRelacionados_DesignTimeLayout.LayoutString = resources.GetString("GridDocsRelacionados_DesignTimeLayout.LayoutString")
        Me.GridDocsRelacionados.DesignTimeLayout = GridDocsRelacionados_DesignTimeLayout
        Me.GridDocsRelacionados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDocsRelacionados.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridDocsRelacionados.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridDocsRelacionados.EntityName = "DcmDocumentoRelacion"
        Me.GridDocsRelacionados.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridDocsRelacionados.FrozenColumns = 4
        Me.GridDocsRelacionados.ImageList = Me.ImgList
        Me.GridDocsRelacionados.Location = New System.Drawing.Point(0, 0)
        Me.GridDocsRelacionados.Name = "GridDocsRelacionados"
        Me.GridDocsRelacionados.PrimaryDataFields = ""
        Me.GridDocsRelacionados.RequeryManually = True
        Me.GridDocsRelacionados.SecondaryDataFields = ""
        Me.GridDocsRelacionados.Size = New System.Drawing.Size(670, 90)
        Me.GridDocsRelacionados.TabIndex = 24
        Me.GridDocsRelacionados.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridDocsRelacionados.ViewName = "vFrmGDProgramasSearchDocusRel"
        '
        'TabPageVistaPrevia
        '
        Me.TabPageVistaPrevia.Controls.Add(Me.VistaPrevia)
        Me.TabPageVistaPrevia.Key = "VistaPrevia"
        Me.TabPageVistaPrevia.Location = New System.Drawing.Point(1, 21)
        Me.TabPageVistaPrevia.Name = "TabPageVistaPrevia"
        Me.TabPageVistaPrevia.Size = New System.Drawing.Size(670, 90)
        Me.TabPageVistaPrevia.TabStop = True
        Me.TabPageVistaPrevia.Text = "Vista Previa"
        '
        'VistaPrevia
        '
        Me.VistaPrevia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VistaPrevia.Location = New System.Drawing.Point(0, 0)
        Me.VistaPrevia.MinimumSize = New System.Drawing.Size(20, 20)
        Me.VistaPrevia.Name = "VistaPrevia"
        Me.VistaPrevia.Size = New System.Drawing.Size(670, 90)
        Me.VistaPrevia.TabIndex = 0
        '
        'uiPanel3
        '
        Me.uiPanel3.InnerContainer = Me.uiPanel3Container
        Me.uiPanel3.Location = New System.Drawing.Point(0, 327)
        Me.uiPanel3.Name = "uiPanel3"
        Me.uiPanel3.Size = New System.Drawing.Size(674, 123)
        Me.uiPanel3.TabIndex = 4
        Me.uiPanel3.Text = "Criterios de Selección"
        '
        'uiPanel3Container
        '
        Me.uiPanel3Container.Controls.Add(Me.PGridFiltros3)
        Me.uiPanel3Container.Location = New System.Drawing.Point(1, 23)
        Me.uiPanel3Container.Name = "uiPanel3Container"
        Me.uiPanel3Container.Size = New System.Drawing.Size(672, 99)
        Me.uiPanel3Container.TabIndex = 0
        '
        'PGridFiltros3
        '
        Me.PGridFiltros3.Controls.Add(Me.TabFiltros)
        Me.PGridFiltros3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PGridFiltros3.Location = New System.Drawing.Point(0, 0)
        Me.PGridFiltros3.Name = "PGridFiltros3"
        Me.PGridFiltros3.Size = New System.Drawing.Size(672, 99)
        Me.PGridFiltros3.TabIndex = 0
        '
        'TabFiltros
        '
        Me.TabFiltros.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabFiltros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabFiltros.Location = New System.Drawing.Point(0, 0)
        Me.TabFiltros.Name = "TabFiltros"
        Me.TabFiltros.Size = New System.Drawing.Size(672, 99)
        Me.TabFiltros.TabIndex = 4
        Me.TabFiltros.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageGenerales, Me.TabPagePropiedades, Me.TabPageEntidades})
        Me.TabFiltros.UseThemes = True
        '
        'TabPageGenerales
        '
        Me.TabPageGenerales.Controls.Add(Me.cmbUser)
        Me.TabPageGenerales.Controls.Add(Me.ulDescTipoDocumento)
        Me.TabPageGenerales.Controls.Add(Me.lblFechaAlta)
        Me.TabPageGenerales.Controls.Add(Me.lblFechaAltaH)
        Me.TabPageGenerales.Controls.Add(Me.lblFechaDocumentoH)
        Me.TabPageGenerales.Controls.Add(Me.lblTipoDocumento)
        Me.TabPageGenerales.Controls.Add(Me.lblTitulo)
        Me.TabPageGenerales.Controls.Add(Me.lblUsuario)
        Me.TabPageGenerales.Controls.Add(Me.txtTitulo)
        Me.TabPageGenerales.Controls.Add(Me.txtTitulo1)
        Me.TabPageGenerales.Controls.Add(Me.txtTitulo2)
        Me.TabPageGenerales.Controls.Add(Me.ClbFechaDocumento)
        Me.TabPageGenerales.Controls.Add(Me.ClbFechaDocumentoH)
        Me.TabPageGenerales.Controls.Add(Me.ClbFechaAlta)
        Me.TabPageGenerales.Controls.Add(Me.ClbFechaAltaH)
        Me.TabPageGenerales.Controls.Add(Me.lblFechaDocumento)
        Me.TabPageGenerales.Controls.Add(Me.AdvIDTipoDocumento)
        Me.TabPageGenerales.Key = "Generales"
        Me.TabPageGenerales.Location = New System.Drawing.Point(1, 21)
        Me.TabPageGenerales.Name = "TabPageGenerales"
        Me.TabPageGenerales.Size = New System.Drawing.Size(670, 77)
        Me.TabPageGenerales.TabStop = True
        Me.TabPageGenerales.Text = "Generales"
        '
        'cmbUser
        '
        cmbUser_DesignTimeLayout.LayoutString = resources.GetString("cmbUser_DesignTimeLayout.LayoutString")
        Me.cmbUser.DesignTimeLayout = cmbUser_DesignTimeLayout
        Me.cmbUser.DisabledBackColor = System.Drawing.Color.White
        Me.cmbUser.DisplayMember = "CUsuario"
        Me.cmbUser.Location = New System.Drawing.Point(120, 27)
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.SelectedIndex = -1
        Me.cmbUser.SelectedItem = Nothing
        Me.cmbUser.Size = New System.Drawing.Size(228, 21)
        Me.cmbUser.TabIndex = 8
        Me.cmbUser.ValueMember = "IDUsuario"
        '
        'ulDescTipoDocumento
        '
        Me.ulDescTipoDocumento.Location = New System.Drawing.Point(208, 51)
        Me.ulDescTipoDocumento.Name = "ulDescTipoDocumento"
        Me.ulDescTipoDocumento.Size = New System.Drawing.Size(136, 21)
        Me.ulDescTipoDocumento.TabIndex = 102
        Me.ulDescTipoDocumento.UseMnemonic = False
        '
        'lblFechaAlta
        '
        Me.lblFechaAlta.Location = New System.Drawing.Point(360, 27)
        Me.lblFechaAlta.Name = "lblFechaAlta"
        Me.lblFechaAlta.Size = New System.Drawing.Size(92, 13)
        Me.lblFechaAlta.TabIndex = 94
        Me.lblFechaAlta.Text = "Fecha Alta  >="
        '
        'lblFechaAltaH
        '
        Me.lblFechaAltaH.Location = New System.Drawing.Point(544, 27)
        Me.lblFechaAltaH.Name = "lblFechaAltaH"
        Me.lblFechaAltaH.Size = New System.Drawing.Size(29, 13)
        Me.lblFechaAltaH.TabIndex = 93
        Me.lblFechaAltaH.Text = " - <"
        '
        'lblFechaDocumentoH
        '
        Me.lblFechaDocumentoH.Location = New System.Drawing.Point(544, 51)
        Me.lblFechaDocumentoH.Name = "lblFechaDocumentoH"
        Me.lblFechaDocumentoH.Size = New System.Drawing.Size(29, 13)
        Me.lblFechaDocumentoH.TabIndex = 89
        Me.lblFechaDocumentoH.Text = " - <"
        '
        'lblTipoDocumento
        '
        Me.lblTipoDocumento.Location = New System.Drawing.Point(8, 51)
        Me.lblTipoDocumento.Name = "lblTipoDocumento"
        Me.lblTipoDocumento.Size = New System.Drawing.Size(100, 13)
        Me.lblTipoDocumento.TabIndex = 100
        Me.lblTipoDocumento.Text = "Tipo Documento"
        '
        'lblTitulo
        '
        Me.lblTitulo.Location = New System.Drawing.Point(8, 3)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(108, 13)
        Me.lblTitulo.TabIndex = 88
        Me.lblTitulo.Text = "Desc. Documento"
        '
        'lblUsuario
        '
        Me.lblUsuario.Location = New System.Drawing.Point(8, 27)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(50, 13)
        Me.lblUsuario.TabIndex = 90
        Me.lblUsuario.Text = "Usuario"
        '
        'txtTitulo
        '
        Me.txtTitulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(120, 3)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(144, 21)
        Me.txtTitulo.TabIndex = 5
        '
        'txtTitulo1
        '
        Me.txtTitulo1.DisabledBackColor = System.Drawing.Color.White
        Me.txtTitulo1.Location = New System.Drawing.Point(268, 3)
        Me.txtTitulo1.Name = "txtTitulo1"
        Me.txtTitulo1.Size = New System.Drawing.Size(140, 21)
        Me.txtTitulo1.TabIndex = 6
        '
        'txtTitulo2
        '
        Me.txtTitulo2.DisabledBackColor = System.Drawing.Color.White
        Me.txtTitulo2.Location = New System.Drawing.Point(412, 3)
        Me.txtTitulo2.Name = "txtTitulo2"
        Me.txtTitulo2.Size = New System.Drawing.Size(144, 21)
        Me.txtTitulo2.TabIndex = 7
        '
        'ClbFechaDocumento
        '
        Me.ClbFechaDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDocumento.Location = New System.Drawing.Point(456, 51)
        Me.ClbFechaDocumento.Name = "ClbFechaDocumento"
        Me.ClbFechaDocumento.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaDocumento.TabIndex = 12
        '
        'ClbFechaDocumentoH
        '
        Me.ClbFechaDocumentoH.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDocumentoH.Location = New System.Drawing.Point(576, 51)
        Me.ClbFechaDocumentoH.Name = "ClbFechaDocumentoH"
        Me.ClbFechaDocumentoH.Size = New System.Drawing.Size(86, 21)
        Me.ClbFechaDocumentoH.TabIndex = 13
        '
        'ClbFechaAlta
        '
        Me.ClbFechaAlta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaAlta.Location = New System.Drawing.Point(456, 27)
        Me.ClbFechaAlta.Name = "ClbFechaAlta"
        Me.ClbFechaAlta.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaAlta.TabIndex = 10
        '
        'ClbFechaAltaH
        '
        Me.ClbFechaAltaH.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaAltaH.Location = New System.Drawing.Point(576, 27)
        Me.ClbFechaAltaH.Name = "ClbFechaAltaH"
        Me.ClbFechaAltaH.Size = New System.Drawing.Size(86, 21)
        Me.ClbFechaAltaH.TabIndex = 11
        '
        'lblFechaDocumento
        '
        Me.lblFechaDocumento.Location = New System.Drawing.Point(360, 51)
        Me.lblFechaDocumento.Name = "lblFechaDocumento"
        Me.lblFechaDocumento.Size = New System.Drawing.Size(96, 13)
        Me.lblFechaDocumento.TabIndex = 91
        Me.lblFechaDocumento.Text = "Fecha Doc.  >="
        '
        'AdvIDTipoDocumento
        '
        Me.AdvIDTipoDocumento.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipoDocuemnto", Me.ulDescTipoDocumento)})
        Me.AdvIDTipoDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoDocumento.EntityName = "DcmTipoDocumento"
        Me.AdvIDTipoDocumento.Location = New System.Drawing.Point(120, 51)
        Me.AdvIDTipoDocumento.Name = "AdvIDTipoDocumento"
        Me.AdvIDTipoDocumento.PrimaryDataFields = "IdTipoDocumento"
        Me.AdvIDTipoDocumento.SecondaryDataFields = "IdTipoDocumento"
        Me.AdvIDTipoDocumento.Size = New System.Drawing.Size(85, 23)
        Me.AdvIDTipoDocumento.TabIndex = 9
        '
        'TabPagePropiedades
        '
        Me.TabPagePropiedades.Controls.Add(Me.PGridPropAbajo)
        Me.TabPagePropiedades.Controls.Add(Me.pnlPropiedadesTop)
        Me.TabPagePropiedades.Key = "Propiedades"
        Me.TabPagePropiedades.Location = New System.Drawing.Point(1, 22)
        Me.TabPagePropiedades.Name = "TabPagePropiedades"
        Me.TabPagePropiedades.Size = New System.Drawing.Size(670, 76)
        Me.TabPagePropiedades.TabStop = True
        Me.TabPagePropiedades.Text = "Propiedades"
        '
        'PGridPropAbajo
        '
        Me.PGridPropAbajo.Controls.Add(Me.GridPropiedadesSearch)
        Me.PGridPropAbajo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PGridPropAbajo.Location = New System.Drawing.Point(0, 32)
        Me.PGridPropAbajo.Name = "PGridPropAbajo"
        Me.PGridPropAbajo.Size = New System.Drawing.Size(670, 44)
        Me.PGridPropAbajo.TabIndex = 1
        '
        'GridPropiedadesSearch
        '
        Me.GridPropiedadesSearch.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridPropiedadesSearch.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridPropiedadesSearch_DesignTimeLayout.LayoutString = resources.GetString("GridPropiedadesSearch_DesignTimeLayout.LayoutString")
        Me.GridPropiedadesSearch.DesignTimeLayout = GridPropiedadesSearch_DesignTimeLayout
        Me.GridPropiedadesSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPropiedadesSearch.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridPropiedadesSearch.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPropiedadesSearch.EntityName = Nothing
        Me.GridPropiedadesSearch.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridPropiedadesSearch.Location = New System.Drawing.Point(0, 0)
        Me.GridPropiedadesSearch.Name = "GridPropiedadesSearch"
        Me.GridPropiedadesSearch.PrimaryDataFields = ""
        Me.GridPropiedadesSearch.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Calculate
        Me.GridPropiedadesSearch.SecondaryDataFields = ""
        Me.GridPropiedadesSearch.Size = New System.Drawing.Size(670, 44)
        Me.GridPropiedadesSearch.TabIndex = 27
        Me.GridPropiedadesSearch.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridPropiedadesSearch.ViewName = Nothing
        '
        'pnlPropiedadesTop
        '
        Me.pnlPropiedadesTop.Controls.Add(Me.ulDescTipoDocumento2)
        Me.pnlPropiedadesTop.Controls.Add(Me.LblIDTipoDocumento3)
        Me.pnlPropiedadesTop.Controls.Add(Me.AdvIDTipoDocumento2)
        Me.pnlPropiedadesTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPropiedadesTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlPropiedadesTop.Name = "pnlPropiedadesTop"
        Me.pnlPropiedadesTop.Size = New System.Drawing.Size(670, 32)
        Me.pnlPropiedadesTop.TabIndex = 0
        '
        'ulDescTipoDocumento2
        '
        Me.ulDescTipoDocumento2.Location = New System.Drawing.Point(206, 6)
        Me.ulDescTipoDocumento2.Name = "ulDescTipoDocumento2"
        Me.ulDescTipoDocumento2.Size = New System.Drawing.Size(352, 21)
        Me.ulDescTipoDocumento2.TabIndex = 5
        Me.ulDescTipoDocumento2.UseMnemonic = False
        '
        'LblIDTipoDocumento3
        '
        Me.LblIDTipoDocumento3.Location = New System.Drawing.Point(8, 6)
        Me.LblIDTipoDocumento3.Name = "LblIDTipoDocumento3"
        Me.LblIDTipoDocumento3.Size = New System.Drawing.Size(100, 13)
        Me.LblIDTipoDocumento3.TabIndex = 4
        Me.LblIDTipoDocumento3.Text = "Tipo Documento"
        '
        'AdvIDTipoDocumento2
        '
        Me.AdvIDTipoDocumento2.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipoDocuemnto", Me.ulDescTipoDocumento2)})
        Me.AdvIDTipoDocumento2.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoDocumento2.EntityName = "DcmTipoDocumento"
        Me.AdvIDTipoDocumento2.Location = New System.Drawing.Point(112, 6)
        Me.AdvIDTipoDocumento2.Name = "AdvIDTipoDocumento2"
        Me.AdvIDTipoDocumento2.PrimaryDataFields = "IdTipoDocumento"
        Me.AdvIDTipoDocumento2.SecondaryDataFields = "IdTipoDocumento"
        Me.AdvIDTipoDocumento2.Size = New System.Drawing.Size(88, 23)
        Me.AdvIDTipoDocumento2.TabIndex = 3
        '
        'TabPageEntidades
        '
        Me.TabPageEntidades.Controls.Add(Me.PGridEntAbajo)
        Me.TabPageEntidades.Controls.Add(Me.pnlEntidadesTop)
        Me.TabPageEntidades.Key = "Entidades"
        Me.TabPageEntidades.Location = New System.Drawing.Point(1, 22)
        Me.TabPageEntidades.Name = "TabPageEntidades"
        Me.TabPageEntidades.Size = New System.Drawing.Size(670, 72)
        Me.TabPageEntidades.TabStop = True
        Me.TabPageEntidades.TabVisible = False
        Me.TabPageEntidades.Text = "Entidades"
        '
        'PGridEntAbajo
        '
        Me.PGridEntAbajo.Controls.Add(Me.GridEntidadesSearch)
        Me.PGridEntAbajo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PGridEntAbajo.Location = New System.Drawing.Point(0, 32)
        Me.PGridEntAbajo.Name = "PGridEntAbajo"
        Me.PGridEntAbajo.Size = New System.Drawing.Size(670, 40)
        Me.PGridEntAbajo.TabIndex = 1
        '
        'GridEntidadesSearch
        '
        Me.GridEntidadesSearch.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEntidadesSearch_DesignTimeLayout.LayoutString = resources.GetString("GridEntidadesSearch_DesignTimeLayout.LayoutString")
        Me.GridEntidadesSearch.DesignTimeLayout = GridEntidadesSearch_DesignTimeLayout
        Me.GridEntidadesSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEntidadesSearch.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEntidadesSearch.EntityName = "DcmDocumentoEntidad"
        Me.GridEntidadesSearch.Location = New System.Drawing.Point(0, 0)
        Me.GridEntidadesSearch.Name = "GridEntidadesSearch"
        Me.GridEntidadesSearch.PrimaryDataFields = "IdDocumento"
        Me.GridEntidadesSearch.SecondaryDataFields = "IdDocumento"
        Me.GridEntidadesSearch.Size = New System.Drawing.Size(670, 40)
        Me.GridEntidadesSearch.TabIndex = 34
        Me.GridEntidadesSearch.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridEntidadesSearch.ViewName = ""
        '
        'pnlEntidadesTop
        '
        Me.pnlEntidadesTop.Controls.Add(Me.LblIDTipoDocumento2)
        Me.pnlEntidadesTop.Controls.Add(Me.AdvIDTipoDocumento3)
        Me.pnlEntidadesTop.Controls.Add(Me.ulDescTipoDocumento3)
        Me.pnlEntidadesTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEntidadesTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlEntidadesTop.Name = "pnlEntidadesTop"
        Me.pnlEntidadesTop.Size = New System.Drawing.Size(670, 32)
        Me.pnlEntidadesTop.TabIndex = 0
        '
        'LblIDTipoDocumento2
        '
        Me.LblIDTipoDocumento2.Location = New System.Drawing.Point(8, 6)
        Me.LblIDTipoDocumento2.Name = "LblIDTipoDocumento2"
        Me.LblIDTipoDocumento2.Size = New System.Drawing.Size(100, 13)
        Me.LblIDTipoDocumento2.TabIndex = 37
        Me.LblIDTipoDocumento2.Text = "Tipo Documento"
        '
        'AdvIDTipoDocumento3
        '
        Me.AdvIDTipoDocumento3.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipoDocuemnto", Me.ulDescTipoDocumento3)})
        Me.AdvIDTipoDocumento3.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoDocumento3.EntityName = "DcmTipoDocumento"
        Me.AdvIDTipoDocumento3.Location = New System.Drawing.Point(112, 6)
        Me.AdvIDTipoDocumento3.Name = "AdvIDTipoDocumento3"
        Me.AdvIDTipoDocumento3.PrimaryDataFields = "IdTipoDocumento"
        Me.AdvIDTipoDocumento3.SecondaryDataFields = "IdTipoDocumento"
        Me.AdvIDTipoDocumento3.Size = New System.Drawing.Size(88, 23)
        Me.AdvIDTipoDocumento3.TabIndex = 36
        '
        'ulDescTipoDocumento3
        '
        Me.ulDescTipoDocumento3.Location = New System.Drawing.Point(206, 6)
        Me.ulDescTipoDocumento3.Name = "ulDescTipoDocumento3"
        Me.ulDescTipoDocumento3.Size = New System.Drawing.Size(352, 21)
        Me.ulDescTipoDocumento3.TabIndex = 38
        Me.ulDescTipoDocumento3.UseMnemonic = False
        '
        'UsrPanelPpal
        '
        Me.Controls.Add(Me.uiPanel0)
        Me.Name = "UsrPanelPpal"
        Me.Size = New System.Drawing.Size(680, 456)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel1.ResumeLayout(False)
        Me.uiPanel1Container.ResumeLayout(False)
        Me.PGrid1.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel2.ResumeLayout(False)
        Me.uiPanel2Container.ResumeLayout(False)
        Me.PGridDocRel2.ResumeLayout(False)
        CType(Me.TabDocsRelacionados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDocsRelacionados.ResumeLayout(False)
        Me.TabPageDocusRel.ResumeLayout(False)
        CType(Me.GridDocsRelacionados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageVistaPrevia.ResumeLayout(False)
        CType(Me.uiPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel3.ResumeLayout(False)
        Me.uiPanel3Container.ResumeLayout(False)
        Me.PGridFiltros3.ResumeLayout(False)
        CType(Me.TabFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFiltros.ResumeLayout(False)
        Me.TabPageGenerales.ResumeLayout(False)
        Me.TabPageGenerales.PerformLayout()
        CType(Me.cmbUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePropiedades.ResumeLayout(False)
        Me.PGridPropAbajo.ResumeLayout(False)
        CType(Me.GridPropiedadesSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPropiedadesTop.ResumeLayout(False)
        Me.pnlPropiedadesTop.PerformLayout()
        Me.TabPageEntidades.ResumeLayout(False)
        Me.PGridEntAbajo.ResumeLayout(False)
        CType(Me.GridEntidadesSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEntidadesTop.ResumeLayout(False)
        Me.pnlEntidadesTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel1 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel1Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel2 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel2Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel3 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel3Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents PGrid1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PGridDocRel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PGridFiltros3 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents TabFiltros As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents PGridPropAbajo As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PGridEntAbajo As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents LblIDTipoDocumento2 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblIDTipoDocumento3 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPageVistaPrevia As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageGenerales As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePropiedades As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageEntidades As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageDocusRel As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlPropiedadesTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlEntidadesTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents docToPrint As System.Drawing.Printing.PrintDocument
    Friend WithEvents cmbUser As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents ClbFechaDocumento As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents ClbFechaDocumentoH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents ClbFechaAlta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents ClbFechaAltaH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents GridPropiedadesSearch As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GridEntidadesSearch As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents AdvIDTipoDocumento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvIDTipoDocumento2 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvIDTipoDocumento3 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ulDescTipoDocumento As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulDescTipoDocumento2 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulDescTipoDocumento3 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents txtTitulo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtTitulo1 As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtTitulo2 As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblFechaAlta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaAltaH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaDocumentoH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTipoDocumento As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTitulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblUsuario As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaDocumento As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TabDocsRelacionados As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents VistaPrevia As System.Windows.Forms.WebBrowser
    Public WithEvents GridDocsRelacionados As Cyrinex.Expertis.Engine.UI.Grid

End Class
