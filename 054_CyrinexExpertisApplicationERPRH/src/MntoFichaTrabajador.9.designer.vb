Partial Public Class MntoFichaTrabajador
    Inherits Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
    Dim GridIT_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridSanciones_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridSanciones_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
    Dim GridReconocimientos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridReconocimientos_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
    Dim GridSeguimiento_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridSeguimiento_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
    Dim GridResultadoEncuesta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridDimension_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridEncuesta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFichaTrabajador))
    GridIT_DesignTimeLayout.LayoutString = resources.GetString("GridIT_DesignTimeLayout.LayoutString")
    Me.GridIT.DesignTimeLayout = GridIT_DesignTimeLayout
    Me.GridIT.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridIT.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ControlEnter
    Me.GridIT.EntityName = "RHOperarioIT"
    Me.GridIT.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.GridIT.Location = New System.Drawing.Point(0, 0)
    Me.GridIT.Name = "GridIT"
    Me.GridIT.PrimaryDataFields = "IDOperario"
    Me.GridIT.SecondaryDataFields = "IDOperario"
    Me.GridIT.Size = New System.Drawing.Size(719, 538)
    Me.GridIT.TabIndex = 1
    Me.GridIT.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.GridIT.ViewName = "vfrmRHOperarioIT"
    '
    'TabPageSanciones
    '
    Me.TabPageSanciones.Controls.Add(Me.GridSanciones)
    Me.TabPageSanciones.Key = "Sanciones"
    Me.TabPageSanciones.Location = New System.Drawing.Point(1, 1)
    Me.TabPageSanciones.Name = "TabPageSanciones"
    Me.TabPageSanciones.Size = New System.Drawing.Size(719, 538)
    Me.TabPageSanciones.TabStop = True
    Me.TabPageSanciones.Text = "Sanciones"
    '
    'GridSanciones
    '
    Me.GridSanciones.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdEmpresa", "RHEmpresa", "IdEmpresa", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescEmpresa", "DescEmpresa")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdSancion", "RHSancion", "IdSancion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescSancion", "DescSancion")}))})
    GridSanciones_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridSanciones_DesignTimeLayout_Reference_0.Instance")
    GridSanciones_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridSanciones_DesignTimeLayout_Reference_0})
    GridSanciones_DesignTimeLayout.LayoutString = resources.GetString("GridSanciones_DesignTimeLayout.LayoutString")
    Me.GridSanciones.DesignTimeLayout = GridSanciones_DesignTimeLayout
    Me.GridSanciones.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridSanciones.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
    Me.GridSanciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ControlEnter
    Me.GridSanciones.EntityName = "RHOperarioSancion"
    Me.GridSanciones.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.GridSanciones.ImageList = Me.ImageList1
    Me.GridSanciones.Location = New System.Drawing.Point(0, 0)
    Me.GridSanciones.Name = "GridSanciones"
    Me.GridSanciones.PrimaryDataFields = "IdOperario"
    Me.GridSanciones.SecondaryDataFields = "IdOperario"
    Me.GridSanciones.Size = New System.Drawing.Size(719, 538)
    Me.GridSanciones.TabIndex = 0
    Me.GridSanciones.ViewName = "vMntoRHOperarioSancion"
    '
    'TabPageReconocimientos
    '
    Me.TabPageReconocimientos.Controls.Add(Me.GridReconocimientos)
    Me.TabPageReconocimientos.Key = "Reconocimientos"
    Me.TabPageReconocimientos.Location = New System.Drawing.Point(1, 21)
    Me.TabPageReconocimientos.Name = "TabPageReconocimientos"
    Me.TabPageReconocimientos.Size = New System.Drawing.Size(742, 540)
    Me.TabPageReconocimientos.TabStop = True
    Me.TabPageReconocimientos.Text = "Reconocimientos"
    '
    'GridReconocimientos
    '
    Me.GridReconocimientos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdEmpresa", "RHEmpresa", "IdEmpresa", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescEmpresa", "DescEmpresa")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoReconocimiento", "RHTipoReconocimiento", "IDTipoReconocimiento", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipoReconocimiento", "DescTipoReconocimiento")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAptitud", "RHAptitud", "IDAptitud", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescAptitud", "DescAptitud")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdSeccion", "RHSeccion", "IdSeccion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescSeccion", "DescSeccion")}))})
    GridReconocimientos_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridReconocimientos_DesignTimeLayout_Reference_0.Instance")
    GridReconocimientos_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridReconocimientos_DesignTimeLayout_Reference_0})
    GridReconocimientos_DesignTimeLayout.LayoutString = resources.GetString("GridReconocimientos_DesignTimeLayout.LayoutString")
    Me.GridReconocimientos.DesignTimeLayout = GridReconocimientos_DesignTimeLayout
    Me.GridReconocimientos.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridReconocimientos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
    Me.GridReconocimientos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ControlEnter
    Me.GridReconocimientos.EntityName = "RHOperarioReconocimiento"
    Me.GridReconocimientos.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.GridReconocimientos.ImageList = Me.ImageList1
    Me.GridReconocimientos.Location = New System.Drawing.Point(0, 0)
    Me.GridReconocimientos.Name = "GridReconocimientos"
    Me.GridReconocimientos.PrimaryDataFields = "IdOperario"
    Me.GridReconocimientos.SecondaryDataFields = "IdOperario"
    Me.GridReconocimientos.Size = New System.Drawing.Size(742, 540)
    Me.GridReconocimientos.TabIndex = 0
    Me.GridReconocimientos.ViewName = "vMntoRHOpReconocimientoFT"
    '
    'TabPageSeguimiento
    '
    Me.TabPageSeguimiento.Controls.Add(Me.GridSeguimiento)
    Me.TabPageSeguimiento.Key = "Seguimiento"
    Me.TabPageSeguimiento.Location = New System.Drawing.Point(1, 21)
    Me.TabPageSeguimiento.Name = "TabPageSeguimiento"
    Me.TabPageSeguimiento.Size = New System.Drawing.Size(742, 540)
    Me.TabPageSeguimiento.TabStop = True
    Me.TabPageSeguimiento.Text = "Seguimiento"
    '
    'GridSeguimiento
    '
    Me.GridSeguimiento.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdOperarioAutor", "RHOperario", "IDoperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperario")}))})
    GridSeguimiento_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridSeguimiento_DesignTimeLayout_Reference_0.Instance")
    GridSeguimiento_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridSeguimiento_DesignTimeLayout_Reference_0})
    GridSeguimiento_DesignTimeLayout.LayoutString = resources.GetString("GridSeguimiento_DesignTimeLayout.LayoutString")
    Me.GridSeguimiento.DesignTimeLayout = GridSeguimiento_DesignTimeLayout
    Me.GridSeguimiento.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridSeguimiento.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
    Me.GridSeguimiento.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ControlEnter
    Me.GridSeguimiento.EntityName = "RHOperarioSeguimiento"
    Me.GridSeguimiento.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.GridSeguimiento.ImageList = Me.ImageList1
    Me.GridSeguimiento.Location = New System.Drawing.Point(0, 0)
    Me.GridSeguimiento.Name = "GridSeguimiento"
    Me.GridSeguimiento.PrimaryDataFields = "IdOperario"
    Me.GridSeguimiento.SecondaryDataFields = "IdOperario"
    Me.GridSeguimiento.Size = New System.Drawing.Size(742, 540)
    Me.GridSeguimiento.TabIndex = 0
    Me.GridSeguimiento.ViewName = "vMntoRHOperarioSeguimiento"
    '
    'TabPageSatisfaccion
    '
    Me.TabPageSatisfaccion.Controls.Add(Me.pnlResultadoEncuesta)
    Me.TabPageSatisfaccion.Controls.Add(Me.Splitter4)
    Me.TabPageSatisfaccion.Controls.Add(Me.pnlDimensiones)
    Me.TabPageSatisfaccion.Controls.Add(Me.Splitter3)
    Me.TabPageSatisfaccion.Controls.Add(Me.pnlEncuesta)
    Me.TabPageSatisfaccion.Key = "Satisfaccion"
    Me.TabPageSatisfaccion.Location = New System.Drawing.Point(1, 21)
    Me.TabPageSatisfaccion.Name = "TabPageSatisfaccion"
    Me.TabPageSatisfaccion.Size = New System.Drawing.Size(742, 540)
    Me.TabPageSatisfaccion.TabStop = True
    Me.TabPageSatisfaccion.Text = "Satisfacción"
    '
    'pnlResultadoEncuesta
    '
    Me.pnlResultadoEncuesta.Controls.Add(Me.GridResultadoEncuesta)
    Me.pnlResultadoEncuesta.Controls.Add(Me.pnllblResultadoEncuesta)
    Me.pnlResultadoEncuesta.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlResultadoEncuesta.Location = New System.Drawing.Point(0, 385)
    Me.pnlResultadoEncuesta.Name = "pnlResultadoEncuesta"
    Me.pnlResultadoEncuesta.Size = New System.Drawing.Size(742, 155)
    Me.pnlResultadoEncuesta.TabIndex = 16
    '
    'GridResultadoEncuesta
    '
    Me.GridResultadoEncuesta.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
    Me.GridResultadoEncuesta.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
    GridResultadoEncuesta_DesignTimeLayout.LayoutString = resources.GetString("GridResultadoEncuesta_DesignTimeLayout.LayoutString")
    Me.GridResultadoEncuesta.DesignTimeLayout = GridResultadoEncuesta_DesignTimeLayout
    Me.GridResultadoEncuesta.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridResultadoEncuesta.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
    Me.GridResultadoEncuesta.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ControlEnter
    Me.GridResultadoEncuesta.EntityName = "RHEncuestaRespuestas"
    Me.GridResultadoEncuesta.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.GridResultadoEncuesta.FrozenColumns = 4
    Me.GridResultadoEncuesta.ImageList = Me.ImageList1
    Me.GridResultadoEncuesta.Location = New System.Drawing.Point(0, 24)
    Me.GridResultadoEncuesta.Name = "GridResultadoEncuesta"
    Me.GridResultadoEncuesta.PrimaryDataFields = Nothing
    Me.GridResultadoEncuesta.RelationMode = Cyrinex.Expertis.Engine.RelationMode.MasterDetailRelation
    Me.GridResultadoEncuesta.RequeryManually = True
    Me.GridResultadoEncuesta.SecondaryDataFields = Nothing
    Me.GridResultadoEncuesta.Size = New System.Drawing.Size(742, 131)
    Me.GridResultadoEncuesta.TabIndex = 1
    Me.GridResultadoEncuesta.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[True]
    Me.GridResultadoEncuesta.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.GridResultadoEncuesta.ViewName = "vMntoRHOperarioEncuestaResultado"
    '
    'pnllblResultadoEncuesta
    '
    Me.pnllblResultadoEncuesta.Controls.Add(Me.lblResultadoEncuesta)
    Me.pnllblResultadoEncuesta.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnllblResultadoEncuesta.Location = New System.Drawing.Point(0, 0)
    Me.pnllblResultadoEncuesta.Name = "pnllblResultadoEncuesta"
    Me.pnllblResultadoEncuesta.Size = New System.Drawing.Size(742, 24)
    Me.pnllblResultadoEncuesta.TabIndex = 0
    '
    'lblResultadoEncuesta
    '
    Me.lblResultadoEncuesta.Location = New System.Drawing.Point(4, 4)
    Me.lblResultadoEncuesta.Name = "lblResultadoEncuesta"
    Me.lblResultadoEncuesta.Size = New System.Drawing.Size(118, 13)
    Me.lblResultadoEncuesta.TabIndex = 0
    Me.lblResultadoEncuesta.Text = "Resultado Encuesta"
    '
    'Splitter4
    '
    Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
    Me.Splitter4.Location = New System.Drawing.Point(0, 380)
    Me.Splitter4.Name = "Splitter4"
    Me.Splitter4.Size = New System.Drawing.Size(742, 5)
    Me.Splitter4.TabIndex = 15
    Me.Splitter4.TabStop = False
    '
    'pnlDimensiones
    '
    Me.pnlDimensiones.Controls.Add(Me.GridDimension)
    Me.pnlDimensiones.Controls.Add(Me.pnllblDimensiones)
    Me.pnlDimensiones.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlDimensiones.Location = New System.Drawing.Point(0, 189)
    Me.pnlDimensiones.Name = "pnlDimensiones"
    Me.pnlDimensiones.Size = New System.Drawing.Size(742, 191)
    Me.pnlDimensiones.TabIndex = 13
    '
    'GridDimension
    '
    Me.GridDimension.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
    Me.GridDimension.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
    Me.GridDimension.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
    GridDimension_DesignTimeLayout.LayoutString = resources.GetString("GridDimension_DesignTimeLayout.LayoutString")
    Me.GridDimension.DesignTimeLayout = GridDimension_DesignTimeLayout
    Me.GridDimension.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridDimension.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ControlEnter
    Me.GridDimension.EntityName = "RHEncuestaDimension"
    Me.GridDimension.Location = New System.Drawing.Point(0, 24)
    Me.GridDimension.Name = "GridDimension"
    Me.GridDimension.PrimaryDataFields = Nothing
    Me.GridDimension.RelationMode = Cyrinex.Expertis.Engine.RelationMode.MasterDetailRelation
    Me.GridDimension.RequeryManually = True
    Me.GridDimension.SecondaryDataFields = Nothing
    Me.GridDimension.Size = New System.Drawing.Size(742, 167)
    Me.GridDimension.TabIndex = 1
    Me.GridDimension.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[True]
    Me.GridDimension.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.GridDimension.ViewName = "vMntoRHOperarioEncuestaDimensiones"
    '
    'pnllblDimensiones
    '
    Me.pnllblDimensiones.Controls.Add(Me.lblDimensiones)
    Me.pnllblDimensiones.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnllblDimensiones.Location = New System.Drawing.Point(0, 0)
    Me.pnllblDimensiones.Name = "pnllblDimensiones"
    Me.pnllblDimensiones.Size = New System.Drawing.Size(742, 24)
    Me.pnllblDimensiones.TabIndex = 0
    '
    'lblDimensiones
    '
    Me.lblDimensiones.Location = New System.Drawing.Point(4, 4)
    Me.lblDimensiones.Name = "lblDimensiones"
    Me.lblDimensiones.Size = New System.Drawing.Size(80, 13)
    Me.lblDimensiones.TabIndex = 0
    Me.lblDimensiones.Text = "Dimensiones"
    '
    'Splitter3
    '
    Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Top
    Me.Splitter3.Location = New System.Drawing.Point(0, 184)
    Me.Splitter3.Name = "Splitter3"
    Me.Splitter3.Size = New System.Drawing.Size(742, 5)
    Me.Splitter3.TabIndex = 10
    Me.Splitter3.TabStop = False
    '
    'pnlEncuesta
    '
    Me.pnlEncuesta.Controls.Add(Me.GridEncuesta)
    Me.pnlEncuesta.Controls.Add(Me.pnllblEncuesta)
    Me.pnlEncuesta.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlEncuesta.Location = New System.Drawing.Point(0, 0)
    Me.pnlEncuesta.Name = "pnlEncuesta"
    Me.pnlEncuesta.Size = New System.Drawing.Size(742, 184)
    Me.pnlEncuesta.TabIndex = 0
    '
    'GridEncuesta
    '
    Me.GridEncuesta.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
    GridEncuesta_DesignTimeLayout.LayoutString = resources.GetString("GridEncuesta_DesignTimeLayout.LayoutString")
    Me.GridEncuesta.DesignTimeLayout = GridEncuesta_DesignTimeLayout
    Me.GridEncuesta.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridEncuesta.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
    Me.GridEncuesta.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ControlEnter
    Me.GridEncuesta.EntityName = "RHEncuesta"
    Me.GridEncuesta.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.GridEncuesta.FrozenColumns = 4
    Me.GridEncuesta.Location = New System.Drawing.Point(0, 24)
    Me.GridEncuesta.Name = "GridEncuesta"
    Me.GridEncuesta.PrimaryDataFields = "IDOperario"
    Me.GridEncuesta.SecondaryDataFields = "IDOperario"
    Me.GridEncuesta.Size = New System.Drawing.Size(742, 160)
    Me.GridEncuesta.TabIndex = 1
    Me.GridEncuesta.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[True]
    Me.GridEncuesta.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.GridEncuesta.ViewName = "vMntoRHOperarioEncuesta"
    '
    'pnllblEncuesta
    '
    Me.pnllblEncuesta.Controls.Add(Me.lblEncuesta)
    Me.pnllblEncuesta.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnllblEncuesta.Location = New System.Drawing.Point(0, 0)
    Me.pnllblEncuesta.Name = "pnllblEncuesta"
    Me.pnllblEncuesta.Size = New System.Drawing.Size(742, 24)
    Me.pnllblEncuesta.TabIndex = 0
    '
    'lblEncuesta
    '
    Me.lblEncuesta.Location = New System.Drawing.Point(4, 4)
    Me.lblEncuesta.Name = "lblEncuesta"
    Me.lblEncuesta.Size = New System.Drawing.Size(58, 13)
    Me.lblEncuesta.TabIndex = 0
    Me.lblEncuesta.Text = "Encuesta"
    '
    'TabPagePanelesAux
    '
    Me.TabPagePanelesAux.Controls.Add(Me.pnlResumenContrato)
    Me.TabPagePanelesAux.Key = "PanelesAuxiliares"
    Me.TabPagePanelesAux.Location = New System.Drawing.Point(1, 21)
    Me.TabPagePanelesAux.Name = "TabPagePanelesAux"
    Me.TabPagePanelesAux.Size = New System.Drawing.Size(742, 540)
    Me.TabPagePanelesAux.TabStop = True
    Me.TabPagePanelesAux.Text = "Paneles"
    '
    'pnlResumenContrato
    '
    Me.pnlResumenContrato.Controls.Add(Me.CtlContrato2)
    Me.pnlResumenContrato.Location = New System.Drawing.Point(408, 8)
    Me.pnlResumenContrato.Name = "pnlResumenContrato"
    Me.pnlResumenContrato.Size = New System.Drawing.Size(288, 480)
    Me.pnlResumenContrato.TabIndex = 3
    Me.pnlResumenContrato.Visible = False
    '
    'CtlContrato2
    '
    Me.CtlContrato2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.CtlContrato2.Location = New System.Drawing.Point(0, 0)
    Me.CtlContrato2.Name = "CtlContrato2"
    Me.CtlContrato2.Size = New System.Drawing.Size(288, 480)
    Me.CtlContrato2.TabIndex = 0
    '
    'UiTabPage1
    '
    Me.UiTabPage1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UiTabPage1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
    Me.UiTabPage1.Location = New System.Drawing.Point(1, 22)
    Me.UiTabPage1.Name = "UiTabPage1"
    Me.UiTabPage1.Size = New System.Drawing.Size(740, 89)
    Me.UiTabPage1.TabStop = True
    Me.UiTabPage1.Text = "Datos Seguridad Social"
    '
    'btnFiltro
    '
    Me.btnFiltro.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.btnTrabajadores1, Me.btnCandidatos1, Me.btnTodos1, Me.Separator6, Me.btnFilterPanelContratos1, Me.btnClearFilterPanelContratos1})
    Me.btnFiltro.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
    Me.btnFiltro.Icon = CType(resources.GetObject("btnFiltro.Icon"), System.Drawing.Icon)
    Me.btnFiltro.IsEditableControl = Janus.Windows.UI.InheritableBoolean.[False]
    Me.btnFiltro.Key = "btnFiltro"
    Me.btnFiltro.Name = "btnFiltro"
    Me.btnFiltro.ToolTipText = "Filtro trabajadores/candidatos"
    '
    'btnTrabajadores1
    '
    Me.btnTrabajadores1.Key = "btnTrabajadores"
    Me.btnTrabajadores1.Name = "btnTrabajadores1"
    '
    'btnCandidatos1
    '
    Me.btnCandidatos1.Key = "btnCandidatos"
    Me.btnCandidatos1.Name = "btnCandidatos1"
    '
    'btnTodos1
    '
    Me.btnTodos1.Key = "btnTodos"
    Me.btnTodos1.Name = "btnTodos1"
    '
    'Separator6
    '
    Me.Separator6.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator6.Key = "Separator"
    Me.Separator6.Name = "Separator6"
    '
    'btnFilterPanelContratos1
    '
    Me.btnFilterPanelContratos1.Key = "btnFilterPanelContratos"
    Me.btnFilterPanelContratos1.Name = "btnFilterPanelContratos1"
    '
    'btnClearFilterPanelContratos1
    '
    Me.btnClearFilterPanelContratos1.Key = "btnClearFilterPanelContratos"
    Me.btnClearFilterPanelContratos1.Name = "btnClearFilterPanelContratos1"
    '
    'btnTrabajadores
    '
    Me.btnTrabajadores.Key = "btnTrabajadores"
    Me.btnTrabajadores.Name = "btnTrabajadores"
    Me.btnTrabajadores.Text = "Ver Trabajadores"
    '
    'btnCandidatos
    '
    Me.btnCandidatos.Key = "btnCandidatos"
    Me.btnCandidatos.Name = "btnCandidatos"
    Me.btnCandidatos.Text = "Ver Candidatos"
    '
    'btnTodos
    '
    Me.btnTodos.Checked = Janus.Windows.UI.InheritableBoolean.[True]
    Me.btnTodos.Key = "btnTodos"
    Me.btnTodos.Name = "btnTodos"
    Me.btnTodos.Text = "Ver Todos"
    '
    'Separator4
    '
    Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator4.Key = "Separator"
    Me.Separator4.Name = "Separator4"
    '
    'TipoFiltro
    '
    Me.TipoFiltro.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
    Me.TipoFiltro.CommandType = Janus.Windows.UI.CommandBars.CommandType.ComboBoxCommand
    Me.TipoFiltro.ControlWidth = 300
    Me.TipoFiltro.Key = "TipoFiltro"
    Me.TipoFiltro.Name = "TipoFiltro"
    Me.TipoFiltro.Text = "TODOS"
    '
    'btnFilterPanelContratos
    '
    Me.btnFilterPanelContratos.Icon = CType(resources.GetObject("btnFilterPanelContratos.Icon"), System.Drawing.Icon)
    Me.btnFilterPanelContratos.Key = "btnFilterPanelContratos"
    Me.btnFilterPanelContratos.Name = "btnFilterPanelContratos"
    Me.btnFilterPanelContratos.Text = "Filtrar panel Contratos"
    '
    'btnClearFilterPanelContratos
    '
    Me.btnClearFilterPanelContratos.Icon = CType(resources.GetObject("btnClearFilterPanelContratos.Icon"), System.Drawing.Icon)
    Me.btnClearFilterPanelContratos.Key = "btnClearFilterPanelContratos"
    Me.btnClearFilterPanelContratos.Name = "btnClearFilterPanelContratos"
    Me.btnClearFilterPanelContratos.Text = "Borrar Filtros Panel Contratos"
    '
    'btnFiltro1
    '
    Me.btnFiltro1.Key = "btnFiltro"
    Me.btnFiltro1.Name = "btnFiltro1"
    '
    'TipoFiltro1
    '
    Me.TipoFiltro1.Key = "TipoFiltro"
    Me.TipoFiltro1.Name = "TipoFiltro1"
    '
    'MntoFichaTrabajador
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(752, 667)
    Me.CreateTransaction = True
    Me.EntityName = "RHOperario"
    Me.Name = "MntoFichaTrabajador"
    Me.NavigationFields = "IDOperario"
    Me.Text = "MntoFichaTrabajador"
    Me.ViewName = "vMntoRHOperario"
    CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    Me.pnlTop.ResumeLayout(False)
    Me.pnlTop.PerformLayout()
    CType(Me.TabOperario, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabOperario.ResumeLayout(False)
    Me.TabPageCabecera.ResumeLayout(False)
    Me.TabPageCabecera.PerformLayout()
    Me.pnlDatosGeneralesTop.ResumeLayout(False)
    Me.pnlDatosGeneralesTop.PerformLayout()
    Me.FraDatosPersonales.ResumeLayout(False)
    Me.FraDatosPersonales.PerformLayout()
    CType(Me.cmbTipoDocIdentidad, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbIDEstadoCivil, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbSexo, System.ComponentModel.ISupportInitialize).EndInit()
    Me.FraSituacionActual.ResumeLayout(False)
    Me.FraSituacionActual.PerformLayout()
    CType(Me.cbxCalendarioRef, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PicFoto, System.ComponentModel.ISupportInitialize).EndInit()
    Me.FraCarnet.ResumeLayout(False)
    Me.FraCarnet.PerformLayout()
    CType(Me.cmbIDCarnet, System.ComponentModel.ISupportInitialize).EndInit()
    Me.FraDatosContacto.ResumeLayout(False)
    Me.FraDatosContacto.PerformLayout()
    Me.TabPageDiscapacidad.ResumeLayout(False)
    Me.pnlDatosDiscapacidad.ResumeLayout(False)
    Me.pnlDatosDiscapacidad.PerformLayout()
    CType(Me.cmbIDColectivo, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPagePersonaContacto.ResumeLayout(False)
    CType(Me.GridPersContacto, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPagePerfil.ResumeLayout(False)
    CType(Me.TabPerfilProfesional, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPerfilProfesional.ResumeLayout(False)
    Me.TabPageIdiomas.ResumeLayout(False)
    CType(Me.GridPerfilIdiomas, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPageNivelAcademico.ResumeLayout(False)
    Me.pnlEstudios.ResumeLayout(False)
    CType(Me.GridEstudios, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnllblEstudios.ResumeLayout(False)
    Me.pnllblEstudios.PerformLayout()
    Me.pnlFormacionNR.ResumeLayout(False)
    CType(Me.GridFormacionNR, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnllblFormacionNR.ResumeLayout(False)
    Me.pnllblFormacionNR.PerformLayout()
    Me.TabPageExperiencia.ResumeLayout(False)
    Me.pnlExperiencia.ResumeLayout(False)
    CType(Me.GridExperiencia, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnllblExperiencia.ResumeLayout(False)
    Me.pnllblExperiencia.PerformLayout()
    Me.TabPageFormacion.ResumeLayout(False)
    CType(Me.GridFormacion, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPageContratos.ResumeLayout(False)
    CType(Me.TabDatosContrato, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabDatosContrato.ResumeLayout(False)
    Me.TabPageDetalleContrato.ResumeLayout(False)
    CType(Me.TabDetallesContrato, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabDetallesContrato.ResumeLayout(False)
    Me.TabPageSustituye.ResumeLayout(False)
    Me.TabPageSustituye.PerformLayout()
    CType(Me.cbxCausa, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPageSubvencion.ResumeLayout(False)
    Me.pnlSubvencionTexto.ResumeLayout(False)
    Me.pnlSubvencionTexto.PerformLayout()
    Me.pnlSubvencionTop.ResumeLayout(False)
    Me.pnlSubvencionTop.PerformLayout()
    Me.TabPageSS.ResumeLayout(False)
    Me.pnlOtrosDatos.ResumeLayout(False)
    Me.pnlOtrosDatos.PerformLayout()
    Me.pnlSituacionContrato.ResumeLayout(False)
    Me.pnlSituacionContrato.PerformLayout()
    Me.pnlFichaContrato.ResumeLayout(False)
    Me.pnlFichaContrato.PerformLayout()
    Me.FraBajaContrato.ResumeLayout(False)
    Me.FraBajaContrato.PerformLayout()
    CType(Me.cbxIDTipoBaja, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cbxCausaBaja, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPageExcedencias.ResumeLayout(False)
    CType(Me.GridExcedencias, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPageContratoAnotaciones.ResumeLayout(False)
    CType(Me.GridAnotacionesContrato, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPageHistorial.ResumeLayout(False)
    CType(Me.GridHistorial, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GridContratos, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPageAbsentismo.ResumeLayout(False)
    CType(Me.TabAbsentismo, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabAbsentismo.ResumeLayout(False)
    Me.TabPageIT.ResumeLayout(False)
    CType(Me.GridIT, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPageSanciones.ResumeLayout(False)
    CType(Me.GridSanciones, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPageReconocimientos.ResumeLayout(False)
    CType(Me.GridReconocimientos, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPageSeguimiento.ResumeLayout(False)
    CType(Me.GridSeguimiento, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPageSatisfaccion.ResumeLayout(False)
    Me.pnlResultadoEncuesta.ResumeLayout(False)
    CType(Me.GridResultadoEncuesta, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnllblResultadoEncuesta.ResumeLayout(False)
    Me.pnllblResultadoEncuesta.PerformLayout()
    Me.pnlDimensiones.ResumeLayout(False)
    CType(Me.GridDimension, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnllblDimensiones.ResumeLayout(False)
    Me.pnllblDimensiones.PerformLayout()
    Me.pnlEncuesta.ResumeLayout(False)
    CType(Me.GridEncuesta, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnllblEncuesta.ResumeLayout(False)
    Me.pnllblEncuesta.PerformLayout()
    Me.TabPagePanelesAux.ResumeLayout(False)
    Me.pnlResumenContrato.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
