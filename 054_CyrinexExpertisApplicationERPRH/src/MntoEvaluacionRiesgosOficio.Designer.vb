Partial Class MntoEvaluacionRiesgosOficio
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ulbDescOficio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescSeccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents txtIdOficio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIdSeccion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIdEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblIdEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdOficio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlRevision As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlLblRevision As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblRevisiones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridEvalOficioRevision As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pnlDetalleRevision As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridEvalOficioDetalle As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlLblDetalleRevision As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblDetalleRevision As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents chbEvaluado As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chbRiesgoEP As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chbVigente As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents txtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblMateriales As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtMateriales As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblMaquinaria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtMaquinaria As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents btnMateriales As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnMaquinaria As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnObservaciones As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblObservaciones As Cyrinex.Expertis.Engine.UI.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEvalOficioDetalle_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim GridEvalOficioRevision_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        GridEvalOficioDetalle_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoEvaluacionRiesgosOficio))
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnObservaciones = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnMaquinaria = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnMateriales = New Cyrinex.Expertis.Engine.UI.Button
        Me.txtMaquinaria = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtMateriales = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.chbVigente = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chbRiesgoEP = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chbEvaluado = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ulbDescOficio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbDescSeccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.txtIdOficio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtIdSeccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtIdEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIdEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIdSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIdOficio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblObservaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMateriales = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMaquinaria = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlRevision = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridEvalOficioRevision = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlLblRevision = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblRevisiones = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pnlDetalleRevision = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridEvalOficioDetalle = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlLblDetalleRevision = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblDetalleRevision = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlTop.suspendlayout()
        Me.pnlRevision.suspendlayout()
        CType(Me.GridEvalOficioRevision, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblRevision.suspendlayout()
        Me.pnlDetalleRevision.suspendlayout()
        CType(Me.GridEvalOficioDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblDetalleRevision.suspendlayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(669, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'Delete
        '
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'NewRow
        '
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.pnlDetalleRevision)
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.pnlRevision)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Size = New System.Drawing.Size(816, 445)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.btnObservaciones)
        Me.pnlTop.Controls.Add(Me.btnMaquinaria)
        Me.pnlTop.Controls.Add(Me.btnMateriales)
        Me.pnlTop.Controls.Add(Me.txtMaquinaria)
        Me.pnlTop.Controls.Add(Me.txtMateriales)
        Me.pnlTop.Controls.Add(Me.txtTexto)
        Me.pnlTop.Controls.Add(Me.chbVigente)
        Me.pnlTop.Controls.Add(Me.chbRiesgoEP)
        Me.pnlTop.Controls.Add(Me.chbEvaluado)
        Me.pnlTop.Controls.Add(Me.ulbDescOficio)
        Me.pnlTop.Controls.Add(Me.ulbDescSeccion)
        Me.pnlTop.Controls.Add(Me.ulbDescEmpresa)
        Me.pnlTop.Controls.Add(Me.txtIdOficio)
        Me.pnlTop.Controls.Add(Me.txtIdSeccion)
        Me.pnlTop.Controls.Add(Me.txtIdEmpresa)
        Me.pnlTop.Controls.Add(Me.lblIdEmpresa)
        Me.pnlTop.Controls.Add(Me.lblIdSeccion)
        Me.pnlTop.Controls.Add(Me.lblIdOficio)
        Me.pnlTop.Controls.Add(Me.lblObservaciones)
        Me.pnlTop.Controls.Add(Me.lblMateriales)
        Me.pnlTop.Controls.Add(Me.lblMaquinaria)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(816, 106)
        Me.pnlTop.TabIndex = 9
        '
        'btnObservaciones
        '
        Me.btnObservaciones.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Borderless
        Me.btnObservaciones.Icon = CType(resources.GetObject("btnObservaciones.Icon"), System.Drawing.Icon)
        Me.btnObservaciones.Location = New System.Drawing.Point(790, 82)
        Me.btnObservaciones.Name = "btnObservaciones"
        Me.btnObservaciones.Size = New System.Drawing.Size(21, 21)
        Me.btnObservaciones.TabIndex = 32
        '
        'btnMaquinaria
        '
        Me.btnMaquinaria.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Borderless
        Me.btnMaquinaria.Icon = CType(resources.GetObject("btnMaquinaria.Icon"), System.Drawing.Icon)
        Me.btnMaquinaria.Location = New System.Drawing.Point(790, 57)
        Me.btnMaquinaria.Name = "btnMaquinaria"
        Me.btnMaquinaria.Size = New System.Drawing.Size(21, 21)
        Me.btnMaquinaria.TabIndex = 31
        '
        'btnMateriales
        '
        Me.btnMateriales.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Borderless
        Me.btnMateriales.Icon = CType(resources.GetObject("btnMateriales.Icon"), System.Drawing.Icon)
        Me.btnMateriales.Location = New System.Drawing.Point(403, 57)
        Me.btnMateriales.Name = "btnMateriales"
        Me.btnMateriales.Size = New System.Drawing.Size(21, 21)
        Me.btnMateriales.TabIndex = 30
        '
        'txtMaquinaria
        '
        Me.TryDataBinding(Me.txtMaquinaria, New System.Windows.Forms.Binding("Text", Me, "Maquinaria", True))
        Me.txtMaquinaria.DisabledBackColor = System.Drawing.Color.White
        Me.txtMaquinaria.Enabled = False
        Me.txtMaquinaria.Location = New System.Drawing.Point(512, 57)
        Me.txtMaquinaria.Name = "txtMaquinaria"
        Me.txtMaquinaria.Size = New System.Drawing.Size(274, 21)
        Me.txtMaquinaria.TabIndex = 29
        '
        'txtMateriales
        '
        Me.TryDataBinding(Me.txtMateriales, New System.Windows.Forms.Binding("Text", Me, "Materiales", True))
        Me.txtMateriales.DisabledBackColor = System.Drawing.Color.White
        Me.txtMateriales.Enabled = False
        Me.txtMateriales.Location = New System.Drawing.Point(99, 57)
        Me.txtMateriales.Name = "txtMateriales"
        Me.txtMateriales.Size = New System.Drawing.Size(300, 21)
        Me.txtMateriales.TabIndex = 27
        '
        'txtTexto
        '
        Me.txtTexto.AcceptsReturn = True
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.txtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTexto.Location = New System.Drawing.Point(99, 82)
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(687, 21)
        Me.txtTexto.TabIndex = 25
        '
        'chbVigente
        '
        Me.TryDataBinding(Me.chbVigente, New System.Windows.Forms.Binding("BindableValue", Me, "Vigente", True))
        Me.chbVigente.Enabled = False
        Me.chbVigente.Location = New System.Drawing.Point(682, 31)
        Me.chbVigente.Name = "chbVigente"
        Me.chbVigente.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chbVigente.Size = New System.Drawing.Size(72, 23)
        Me.chbVigente.TabIndex = 23
        Me.chbVigente.Text = "Vigente"
        Me.chbVigente.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'chbRiesgoEP
        '
        Me.TryDataBinding(Me.chbRiesgoEP, New System.Windows.Forms.Binding("BindableValue", Me, "RiesgoEP", True))
        Me.chbRiesgoEP.Enabled = False
        Me.chbRiesgoEP.Location = New System.Drawing.Point(554, 31)
        Me.chbRiesgoEP.Name = "chbRiesgoEP"
        Me.chbRiesgoEP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chbRiesgoEP.Size = New System.Drawing.Size(96, 23)
        Me.chbRiesgoEP.TabIndex = 21
        Me.chbRiesgoEP.Text = "Riesgo E. P"
        Me.chbRiesgoEP.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'chbEvaluado
        '
        Me.TryDataBinding(Me.chbEvaluado, New System.Windows.Forms.Binding("BindableValue", Me, "Evaluado", True))
        Me.chbEvaluado.Enabled = False
        Me.chbEvaluado.Location = New System.Drawing.Point(437, 31)
        Me.chbEvaluado.Name = "chbEvaluado"
        Me.chbEvaluado.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chbEvaluado.Size = New System.Drawing.Size(89, 23)
        Me.chbEvaluado.TabIndex = 19
        Me.chbEvaluado.Text = "Evaluado"
        Me.chbEvaluado.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'ulbDescOficio
        '
        Me.TryDataBinding(Me.ulbDescOficio, New System.Windows.Forms.Binding("Text", Me, "DescOficio", True))
        Me.ulbDescOficio.Location = New System.Drawing.Point(183, 31)
        Me.ulbDescOficio.Name = "ulbDescOficio"
        Me.ulbDescOficio.Size = New System.Drawing.Size(241, 23)
        Me.ulbDescOficio.TabIndex = 17
        '
        'ulbDescSeccion
        '
        Me.TryDataBinding(Me.ulbDescSeccion, New System.Windows.Forms.Binding("Text", Me, "DescSeccion", True))
        Me.ulbDescSeccion.Location = New System.Drawing.Point(597, 6)
        Me.ulbDescSeccion.Name = "ulbDescSeccion"
        Me.ulbDescSeccion.Size = New System.Drawing.Size(211, 23)
        Me.ulbDescSeccion.TabIndex = 16
        '
        'ulbDescEmpresa
        '
        Me.TryDataBinding(Me.ulbDescEmpresa, New System.Windows.Forms.Binding("Text", Me, "DescEmpresa", True))
        Me.ulbDescEmpresa.Location = New System.Drawing.Point(183, 6)
        Me.ulbDescEmpresa.Name = "ulbDescEmpresa"
        Me.ulbDescEmpresa.Size = New System.Drawing.Size(241, 23)
        Me.ulbDescEmpresa.TabIndex = 15
        '
        'txtIdOficio
        '
        Me.TryDataBinding(Me.txtIdOficio, New System.Windows.Forms.Binding("Text", Me, "IdOficio", True))
        Me.txtIdOficio.DisabledBackColor = System.Drawing.Color.White
        Me.txtIdOficio.Enabled = False
        Me.txtIdOficio.Location = New System.Drawing.Point(99, 33)
        Me.txtIdOficio.Name = "txtIdOficio"
        Me.txtIdOficio.Size = New System.Drawing.Size(78, 21)
        Me.txtIdOficio.TabIndex = 14
        '
        'txtIdSeccion
        '
        Me.TryDataBinding(Me.txtIdSeccion, New System.Windows.Forms.Binding("Text", Me, "IdSeccion", True))
        Me.txtIdSeccion.DisabledBackColor = System.Drawing.Color.White
        Me.txtIdSeccion.Enabled = False
        Me.txtIdSeccion.Location = New System.Drawing.Point(512, 8)
        Me.txtIdSeccion.Name = "txtIdSeccion"
        Me.txtIdSeccion.Size = New System.Drawing.Size(78, 21)
        Me.txtIdSeccion.TabIndex = 12
        '
        'txtIdEmpresa
        '
        Me.TryDataBinding(Me.txtIdEmpresa, New System.Windows.Forms.Binding("Text", Me, "IdEmpresa", True))
        Me.txtIdEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.txtIdEmpresa.Enabled = False
        Me.txtIdEmpresa.Location = New System.Drawing.Point(99, 8)
        Me.txtIdEmpresa.Name = "txtIdEmpresa"
        Me.txtIdEmpresa.Size = New System.Drawing.Size(78, 21)
        Me.txtIdEmpresa.TabIndex = 10
        '
        'lblIdEmpresa
        '
        Me.lblIdEmpresa.Location = New System.Drawing.Point(5, 8)
        Me.lblIdEmpresa.Name = "lblIdEmpresa"
        Me.lblIdEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblIdEmpresa.TabIndex = 9
        Me.lblIdEmpresa.Text = "Empresa"
        '
        'lblIdSeccion
        '
        Me.lblIdSeccion.Location = New System.Drawing.Point(437, 10)
        Me.lblIdSeccion.Name = "lblIdSeccion"
        Me.lblIdSeccion.Size = New System.Drawing.Size(51, 13)
        Me.lblIdSeccion.TabIndex = 11
        Me.lblIdSeccion.Text = "Sección"
        '
        'lblIdOficio
        '
        Me.lblIdOficio.Location = New System.Drawing.Point(5, 34)
        Me.lblIdOficio.Name = "lblIdOficio"
        Me.lblIdOficio.Size = New System.Drawing.Size(39, 13)
        Me.lblIdOficio.TabIndex = 13
        Me.lblIdOficio.Text = "Oficio"
        '
        'lblObservaciones
        '
        Me.lblObservaciones.Location = New System.Drawing.Point(5, 82)
        Me.lblObservaciones.Name = "lblObservaciones"
        Me.lblObservaciones.Size = New System.Drawing.Size(91, 13)
        Me.lblObservaciones.TabIndex = 24
        Me.lblObservaciones.Text = "Observaciones"
        '
        'lblMateriales
        '
        Me.lblMateriales.Location = New System.Drawing.Point(5, 58)
        Me.lblMateriales.Name = "lblMateriales"
        Me.lblMateriales.Size = New System.Drawing.Size(65, 13)
        Me.lblMateriales.TabIndex = 26
        Me.lblMateriales.Text = "Materiales"
        '
        'lblMaquinaria
        '
        Me.lblMaquinaria.Location = New System.Drawing.Point(437, 58)
        Me.lblMaquinaria.Name = "lblMaquinaria"
        Me.lblMaquinaria.Size = New System.Drawing.Size(69, 13)
        Me.lblMaquinaria.TabIndex = 28
        Me.lblMaquinaria.Text = "Maquinaria"
        '
        'pnlRevision
        '
        Me.pnlRevision.Controls.Add(Me.GridEvalOficioRevision)
        Me.pnlRevision.Controls.Add(Me.pnlLblRevision)
        Me.pnlRevision.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlRevision.Location = New System.Drawing.Point(0, 106)
        Me.pnlRevision.Name = "pnlRevision"
        Me.pnlRevision.Size = New System.Drawing.Size(816, 112)
        Me.pnlRevision.TabIndex = 10
        '
        'GridEvalOficioRevision
        '
        Me.GridEvalOficioRevision.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdOperarioAutor", "RHOperario", "IDoperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperario")}))})
        Me.GridEvalOficioRevision.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEvalOficioRevision_DesignTimeLayout.LayoutString = resources.GetString("GridEvalOficioRevision_DesignTimeLayout.LayoutString")
        Me.GridEvalOficioRevision.DesignTimeLayout = GridEvalOficioRevision_DesignTimeLayout
        Me.GridEvalOficioRevision.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEvalOficioRevision.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEvalOficioRevision.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GridEvalOficioRevision.EntityName = "RHEvaluacionOficioRevision"
        Me.GridEvalOficioRevision.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEvalOficioRevision.Location = New System.Drawing.Point(0, 24)
        Me.GridEvalOficioRevision.Name = "GridEvalOficioRevision"
        Me.GridEvalOficioRevision.PrimaryDataFields = "IDEmpresa;IDSeccion;IDOficio"
        Me.GridEvalOficioRevision.SecondaryDataFields = "IDEmpresa;IDSeccion;IDOficio"
        Me.GridEvalOficioRevision.Size = New System.Drawing.Size(816, 88)
        Me.GridEvalOficioRevision.TabIndex = 3
        Me.GridEvalOficioRevision.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridEvalOficioRevision.ViewName = "vMntoRHEvalOficioRev"
        '
        'pnlLblRevision
        '
        Me.pnlLblRevision.Controls.Add(Me.lblRevisiones)
        Me.pnlLblRevision.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblRevision.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblRevision.Name = "pnlLblRevision"
        Me.pnlLblRevision.Size = New System.Drawing.Size(816, 24)
        Me.pnlLblRevision.TabIndex = 0
        '
        'lblRevisiones
        '
        Me.lblRevisiones.Location = New System.Drawing.Point(5, 5)
        Me.lblRevisiones.Name = "lblRevisiones"
        Me.lblRevisiones.Size = New System.Drawing.Size(68, 13)
        Me.lblRevisiones.TabIndex = 0
        Me.lblRevisiones.Text = "Revisiones"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 218)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(816, 5)
        Me.Splitter1.TabIndex = 12
        Me.Splitter1.TabStop = False
        '
        'pnlDetalleRevision
        '
        Me.pnlDetalleRevision.Controls.Add(Me.GridEvalOficioDetalle)
        Me.pnlDetalleRevision.Controls.Add(Me.pnlLblDetalleRevision)
        Me.pnlDetalleRevision.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDetalleRevision.Location = New System.Drawing.Point(0, 223)
        Me.pnlDetalleRevision.Name = "pnlDetalleRevision"
        Me.pnlDetalleRevision.Size = New System.Drawing.Size(816, 222)
        Me.pnlDetalleRevision.TabIndex = 13
        '
        'GridEvalOficioDetalle
        '
        Me.GridEvalOficioDetalle.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdRiesgo", "RHRiesgo", "IdRiesgo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescRiesgo", "DescRiesgo")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdProbabilidad", "RHRiesgoProbabilidad", "IdProbabilidad", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Nivel", "NivelProbabilidad")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdConsecuencia", "RHRiesgoConsecuencia", "IdConsecuencia", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Nivel", "NivelConsecuencia")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdAccion", "RHRiesgoAccionCorrectora", "IdAccion"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdResponsable", "RHResponsable", "IdResponsable", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescResponsable", "DescResponsable")}))})
        Me.GridEvalOficioDetalle.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEvalOficioDetalle.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEvalOficioDetalle.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEvalOficioDetalle.AlternatingColors = True
        GridEvalOficioDetalle_DesignTimeLayout.LayoutString = resources.GetString("GridEvalOficioDetalle_DesignTimeLayout.LayoutString")
        Me.GridEvalOficioDetalle.DesignTimeLayout = GridEvalOficioDetalle_DesignTimeLayout
        Me.GridEvalOficioDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEvalOficioDetalle.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEvalOficioDetalle.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GridEvalOficioDetalle.EntityName = "RHEvaluacionOficioDetalle"
        Me.GridEvalOficioDetalle.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEvalOficioDetalle.Location = New System.Drawing.Point(0, 24)
        Me.GridEvalOficioDetalle.Name = "GridEvalOficioDetalle"
        Me.GridEvalOficioDetalle.PrimaryDataFields = Nothing
        Me.GridEvalOficioDetalle.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Filter
        Me.GridEvalOficioDetalle.RequeryManually = True
        Me.GridEvalOficioDetalle.SecondaryDataFields = Nothing
        Me.GridEvalOficioDetalle.Size = New System.Drawing.Size(816, 198)
        Me.GridEvalOficioDetalle.TabIndex = 2
        Me.GridEvalOficioDetalle.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridEvalOficioDetalle.ViewName = "vMntoRHEvalOficioDet"
        '
        'pnlLblDetalleRevision
        '
        Me.pnlLblDetalleRevision.Controls.Add(Me.lblDetalleRevision)
        Me.pnlLblDetalleRevision.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblDetalleRevision.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblDetalleRevision.Name = "pnlLblDetalleRevision"
        Me.pnlLblDetalleRevision.Size = New System.Drawing.Size(816, 24)
        Me.pnlLblDetalleRevision.TabIndex = 0
        '
        'lblDetalleRevision
        '
        Me.lblDetalleRevision.Location = New System.Drawing.Point(5, 5)
        Me.lblDetalleRevision.Name = "lblDetalleRevision"
        Me.lblDetalleRevision.Size = New System.Drawing.Size(117, 13)
        Me.lblDetalleRevision.TabIndex = 0
        Me.lblDetalleRevision.Text = "Detalle Revisión Nº"
        '
        'MntoEvaluacionRiesgosOficio
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(824, 518)
        Me.EntityName = "RHSeccionOficio"
        Me.Name = "MntoEvaluacionRiesgosOficio"
        Me.NavigationFields = "IdEmpresa;IDSeccion;IDOficio"
        Me.Text = "MntoEvaluacionRiesgosOficio"
        Me.ViewName = "vMntoRHRiesgoOficio"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.pnlRevision.ResumeLayout(False)
        CType(Me.GridEvalOficioRevision, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblRevision.ResumeLayout(False)
        Me.pnlLblRevision.PerformLayout()
        Me.pnlDetalleRevision.ResumeLayout(False)
        CType(Me.GridEvalOficioDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblDetalleRevision.ResumeLayout(False)
        Me.pnlLblDetalleRevision.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
