<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIPrevReal
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents pnlCriteriosSeleccion As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FilterPanel As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblTotalPrevisto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TabPageMateriales As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageMOD As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageCentros As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridMateriales As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridMod As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageTrabajos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblTotalReal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtTotalPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents GridGastos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageGastos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridOrdenes As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblOTHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOTDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOTHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvOTDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblPreventivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvPreventivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvClaseActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblClaseActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCentroCoste As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCentroCoste As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PanelOT As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents AdvZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PanelMateriales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents AdvMateriales As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblMaterial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PanelGastos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents AdvGastos As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblGastos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvHora As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblHora As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCategoria As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PanelContratas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents AdvOficio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblOficio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PanelMOD As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TabOT As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents GridContratas As Cyrinex.Expertis.Engine.UI.Grid

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridOrdenes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridOrdenes_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIPrevReal))
        Dim GridMateriales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridMateriales_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridMod_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridMod_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridContratas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridContratas_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridGastos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridGastos_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.pnlCriteriosSeleccion = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FilterPanel = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.PanelGastos = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.AdvGastos = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblGastos = New Cyrinex.Expertis.Engine.UI.Label()
        Me.PanelMOD = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.AdvHora = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblHora = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblCategoria = New Cyrinex.Expertis.Engine.UI.Label()
        Me.PanelContratas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.AdvOficio = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblOficio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.PanelMateriales = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.AdvMateriales = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblMaterial = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvCentroCoste = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblCentroCoste = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvClaseActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblClaseActivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.PanelOT = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.AdvZona = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblOTHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblOTDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblActivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblPreventivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvOTHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvOTDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvPreventivo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.pnlTotales = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.txtTotalReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtTotalPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblTotalPrevisto = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTotalReal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TabOT = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPageTrabajos = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridOrdenes = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageMateriales = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridMateriales = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageMOD = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridMod = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageCentros = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridContratas = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageGastos = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridGastos = New Cyrinex.Expertis.Engine.UI.Grid()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pnlCriteriosSeleccion.SuspendLayout()
        Me.FilterPanel.SuspendLayout()
        Me.PanelGastos.SuspendLayout()
        Me.PanelMOD.SuspendLayout()
        Me.PanelContratas.SuspendLayout()
        Me.PanelMateriales.SuspendLayout()
        Me.PanelOT.SuspendLayout()
        Me.pnlTotales.SuspendLayout()
        CType(Me.TabOT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabOT.SuspendLayout()
        Me.TabPageTrabajos.SuspendLayout()
        CType(Me.GridOrdenes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageMateriales.SuspendLayout()
        CType(Me.GridMateriales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageMOD.SuspendLayout()
        CType(Me.GridMod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageCentros.SuspendLayout()
        CType(Me.GridContratas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageGastos.SuspendLayout()
        CType(Me.GridGastos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(298, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabOT)
        Me.MainPanel.Controls.Add(Me.pnlCriteriosSeleccion)
        Me.MainPanel.Size = New System.Drawing.Size(800, 405)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(800, 405)
        '
        'pnlCriteriosSeleccion
        '
        Me.pnlCriteriosSeleccion.Controls.Add(Me.FilterPanel)
        Me.pnlCriteriosSeleccion.Controls.Add(Me.pnlTotales)
        Me.pnlCriteriosSeleccion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCriteriosSeleccion.Location = New System.Drawing.Point(0, 289)
        Me.pnlCriteriosSeleccion.Name = "pnlCriteriosSeleccion"
        Me.pnlCriteriosSeleccion.Size = New System.Drawing.Size(800, 116)
        Me.pnlCriteriosSeleccion.TabIndex = 8
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.PanelGastos)
        Me.FilterPanel.Controls.Add(Me.PanelMOD)
        Me.FilterPanel.Controls.Add(Me.PanelMateriales)
        Me.FilterPanel.Controls.Add(Me.AdvCentroCoste)
        Me.FilterPanel.Controls.Add(Me.lblCentroCoste)
        Me.FilterPanel.Controls.Add(Me.AdvClaseActivo)
        Me.FilterPanel.Controls.Add(Me.lblClaseActivo)
        Me.FilterPanel.Controls.Add(Me.PanelOT)
        Me.FilterPanel.Controls.Add(Me.AdvActivo)
        Me.FilterPanel.Controls.Add(Me.lblOTHasta)
        Me.FilterPanel.Controls.Add(Me.lblOTDesde)
        Me.FilterPanel.Controls.Add(Me.lblActivo)
        Me.FilterPanel.Controls.Add(Me.lblPreventivo)
        Me.FilterPanel.Controls.Add(Me.AdvOTHasta)
        Me.FilterPanel.Controls.Add(Me.AdvOTDesde)
        Me.FilterPanel.Controls.Add(Me.AdvPreventivo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(648, 116)
        Me.FilterPanel.TabIndex = 8
        Me.FilterPanel.TabStop = False
        Me.FilterPanel.Text = " Criterios de Selección  "
        '
        'PanelGastos
        '
        Me.PanelGastos.Controls.Add(Me.AdvGastos)
        Me.PanelGastos.Controls.Add(Me.LblGastos)
        Me.PanelGastos.Location = New System.Drawing.Point(0, 72)
        Me.PanelGastos.Name = "PanelGastos"
        Me.PanelGastos.Size = New System.Drawing.Size(176, 24)
        Me.PanelGastos.TabIndex = 129
        '
        'AdvGastos
        '
        Me.AdvGastos.DisabledBackColor = System.Drawing.Color.White
        Me.AdvGastos.EntityName = "Gasto"
        Me.AdvGastos.Location = New System.Drawing.Point(88, 0)
        Me.AdvGastos.Name = "AdvGastos"
        Me.AdvGastos.SecondaryDataFields = "IDGasto"
        Me.AdvGastos.Size = New System.Drawing.Size(80, 23)
        Me.AdvGastos.TabIndex = 115
        '
        'LblGastos
        '
        Me.LblGastos.Location = New System.Drawing.Point(8, 0)
        Me.LblGastos.Name = "LblGastos"
        Me.LblGastos.Size = New System.Drawing.Size(46, 13)
        Me.LblGastos.TabIndex = 116
        Me.LblGastos.Text = "Gastos"
        Me.LblGastos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelMOD
        '
        Me.PanelMOD.Controls.Add(Me.AdvHora)
        Me.PanelMOD.Controls.Add(Me.LblHora)
        Me.PanelMOD.Controls.Add(Me.AdvCategoria)
        Me.PanelMOD.Controls.Add(Me.LblCategoria)
        Me.PanelMOD.Controls.Add(Me.PanelContratas)
        Me.PanelMOD.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMOD.ForeColor = System.Drawing.Color.FromArgb(96, 96, 80)
        Me.PanelMOD.Location = New System.Drawing.Point(0, 72)
        Me.PanelMOD.Name = "PanelMOD"
        Me.PanelMOD.Size = New System.Drawing.Size(640, 24)
        Me.PanelMOD.TabIndex = 128
        '
        'AdvHora
        '
        Me.AdvHora.DisabledBackColor = System.Drawing.Color.White
        Me.AdvHora.EntityName = "Hora"
        Me.AdvHora.Location = New System.Drawing.Point(304, 0)
        Me.AdvHora.Name = "AdvHora"
        Me.AdvHora.SecondaryDataFields = "IDHora"
        Me.AdvHora.Size = New System.Drawing.Size(80, 23)
        Me.AdvHora.TabIndex = 117
        '
        'LblHora
        '
        Me.LblHora.Location = New System.Drawing.Point(216, 0)
        Me.LblHora.Name = "LblHora"
        Me.LblHora.Size = New System.Drawing.Size(34, 13)
        Me.LblHora.TabIndex = 118
        Me.LblHora.Text = "Hora"
        Me.LblHora.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCategoria
        '
        Me.AdvCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCategoria.EntityName = "Categoria"
        Me.AdvCategoria.Location = New System.Drawing.Point(88, 0)
        Me.AdvCategoria.Name = "AdvCategoria"
        Me.AdvCategoria.SecondaryDataFields = "IDCategoria"
        Me.AdvCategoria.Size = New System.Drawing.Size(80, 23)
        Me.AdvCategoria.TabIndex = 115
        Me.AdvCategoria.ViewName = "tbMaestroCategoria"
        '
        'LblCategoria
        '
        Me.LblCategoria.Location = New System.Drawing.Point(8, 0)
        Me.LblCategoria.Name = "LblCategoria"
        Me.LblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.LblCategoria.TabIndex = 116
        Me.LblCategoria.Text = "Categoría"
        Me.LblCategoria.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelContratas
        '
        Me.PanelContratas.Controls.Add(Me.AdvOficio)
        Me.PanelContratas.Controls.Add(Me.LblOficio)
        Me.PanelContratas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelContratas.ForeColor = System.Drawing.Color.FromArgb(96, 96, 80)
        Me.PanelContratas.Location = New System.Drawing.Point(440, 0)
        Me.PanelContratas.Name = "PanelContratas"
        Me.PanelContratas.Size = New System.Drawing.Size(176, 24)
        Me.PanelContratas.TabIndex = 129
        '
        'AdvOficio
        '
        Me.AdvOficio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOficio.EntityName = "Oficio"
        Me.AdvOficio.Location = New System.Drawing.Point(96, 0)
        Me.AdvOficio.Name = "AdvOficio"
        Me.AdvOficio.SecondaryDataFields = "IDOficio"
        Me.AdvOficio.Size = New System.Drawing.Size(80, 23)
        Me.AdvOficio.TabIndex = 119
        '
        'LblOficio
        '
        Me.LblOficio.Location = New System.Drawing.Point(0, 0)
        Me.LblOficio.Name = "LblOficio"
        Me.LblOficio.Size = New System.Drawing.Size(39, 13)
        Me.LblOficio.TabIndex = 120
        Me.LblOficio.Text = "Oficio"
        Me.LblOficio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelMateriales
        '
        Me.PanelMateriales.Controls.Add(Me.AdvMateriales)
        Me.PanelMateriales.Controls.Add(Me.LblMaterial)
        Me.PanelMateriales.Location = New System.Drawing.Point(0, 72)
        Me.PanelMateriales.Name = "PanelMateriales"
        Me.PanelMateriales.Size = New System.Drawing.Size(224, 24)
        Me.PanelMateriales.TabIndex = 127
        '
        'AdvMateriales
        '
        Me.AdvMateriales.DisabledBackColor = System.Drawing.Color.White
        Me.AdvMateriales.EntityName = "Articulo"
        Me.AdvMateriales.Location = New System.Drawing.Point(88, 0)
        Me.AdvMateriales.Name = "AdvMateriales"
        Me.AdvMateriales.SecondaryDataFields = "IDArticulo"
        Me.AdvMateriales.Size = New System.Drawing.Size(120, 23)
        Me.AdvMateriales.TabIndex = 115
        Me.AdvMateriales.ViewName = "tbMaestroArticulo"
        '
        'LblMaterial
        '
        Me.LblMaterial.Location = New System.Drawing.Point(8, 0)
        Me.LblMaterial.Name = "LblMaterial"
        Me.LblMaterial.Size = New System.Drawing.Size(52, 13)
        Me.LblMaterial.TabIndex = 116
        Me.LblMaterial.Text = "Material"
        Me.LblMaterial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCentroCoste
        '
        Me.AdvCentroCoste.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroCoste.EntityName = "MntoCentroCoste"
        Me.AdvCentroCoste.Location = New System.Drawing.Point(536, 48)
        Me.AdvCentroCoste.Name = "AdvCentroCoste"
        Me.AdvCentroCoste.SecondaryDataFields = "IDCentroCoste"
        Me.AdvCentroCoste.Size = New System.Drawing.Size(104, 23)
        Me.AdvCentroCoste.TabIndex = 125
        '
        'lblCentroCoste
        '
        Me.lblCentroCoste.Location = New System.Drawing.Point(440, 48)
        Me.lblCentroCoste.Name = "lblCentroCoste"
        Me.lblCentroCoste.Size = New System.Drawing.Size(83, 13)
        Me.lblCentroCoste.TabIndex = 126
        Me.lblCentroCoste.Text = "Centro Coste"
        Me.lblCentroCoste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvClaseActivo
        '
        Me.AdvClaseActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvClaseActivo.EntityName = "MntoClaseActivo"
        Me.AdvClaseActivo.Location = New System.Drawing.Point(304, 48)
        Me.AdvClaseActivo.Name = "AdvClaseActivo"
        Me.AdvClaseActivo.SecondaryDataFields = "IDClaseActivo"
        Me.AdvClaseActivo.Size = New System.Drawing.Size(104, 23)
        Me.AdvClaseActivo.TabIndex = 123
        '
        'lblClaseActivo
        '
        Me.lblClaseActivo.Location = New System.Drawing.Point(216, 48)
        Me.lblClaseActivo.Name = "lblClaseActivo"
        Me.lblClaseActivo.Size = New System.Drawing.Size(78, 13)
        Me.lblClaseActivo.TabIndex = 124
        Me.lblClaseActivo.Text = "Clase Activo"
        '
        'PanelOT
        '
        Me.PanelOT.Controls.Add(Me.AdvZona)
        Me.PanelOT.Controls.Add(Me.lblZona)
        Me.PanelOT.Location = New System.Drawing.Point(0, 72)
        Me.PanelOT.Name = "PanelOT"
        Me.PanelOT.Size = New System.Drawing.Size(192, 24)
        Me.PanelOT.TabIndex = 117
        '
        'AdvZona
        '
        Me.AdvZona.DisabledBackColor = System.Drawing.Color.White
        Me.AdvZona.EntityName = "MntoZona"
        Me.AdvZona.Location = New System.Drawing.Point(88, 0)
        Me.AdvZona.Name = "AdvZona"
        Me.AdvZona.SecondaryDataFields = "IDZona"
        Me.AdvZona.Size = New System.Drawing.Size(80, 23)
        Me.AdvZona.TabIndex = 115
        Me.AdvZona.ViewName = "tbMntoZona"
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(8, 0)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 116
        Me.lblZona.Text = "Zona"
        Me.lblZona.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvActivo
        '
        Me.AdvActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvActivo.EntityName = "Activo"
        Me.AdvActivo.Location = New System.Drawing.Point(88, 48)
        Me.AdvActivo.Name = "AdvActivo"
        Me.AdvActivo.SecondaryDataFields = "IDActivo"
        Me.AdvActivo.Size = New System.Drawing.Size(96, 23)
        Me.AdvActivo.TabIndex = 11
        '
        'lblOTHasta
        '
        Me.lblOTHasta.Location = New System.Drawing.Point(216, 24)
        Me.lblOTHasta.Name = "lblOTHasta"
        Me.lblOTHasta.Size = New System.Drawing.Size(65, 13)
        Me.lblOTHasta.TabIndex = 110
        Me.lblOTHasta.Text = "O.T. Hasta"
        '
        'lblOTDesde
        '
        Me.lblOTDesde.Location = New System.Drawing.Point(7, 24)
        Me.lblOTDesde.Name = "lblOTDesde"
        Me.lblOTDesde.Size = New System.Drawing.Size(69, 13)
        Me.lblOTDesde.TabIndex = 112
        Me.lblOTDesde.Text = "O.T. Desde"
        Me.lblOTDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(8, 48)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 114
        Me.lblActivo.Text = "Activo"
        Me.lblActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPreventivo
        '
        Me.lblPreventivo.Location = New System.Drawing.Point(440, 24)
        Me.lblPreventivo.Name = "lblPreventivo"
        Me.lblPreventivo.Size = New System.Drawing.Size(68, 13)
        Me.lblPreventivo.TabIndex = 115
        Me.lblPreventivo.Text = "Preventivo"
        Me.lblPreventivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvOTHasta
        '
        Me.AdvOTHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOTHasta.DisplayField = "NROT"
        Me.AdvOTHasta.EntityName = "MntoOT"
        Me.AdvOTHasta.Location = New System.Drawing.Point(304, 24)
        Me.AdvOTHasta.Name = "AdvOTHasta"
        Me.AdvOTHasta.SecondaryDataFields = "IDOT"
        Me.AdvOTHasta.Size = New System.Drawing.Size(104, 23)
        Me.AdvOTHasta.TabIndex = 1
        '
        'AdvOTDesde
        '
        Me.AdvOTDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOTDesde.DisplayField = "NROT"
        Me.AdvOTDesde.EntityName = "Mntoot"
        Me.AdvOTDesde.Location = New System.Drawing.Point(88, 24)
        Me.AdvOTDesde.Name = "AdvOTDesde"
        Me.AdvOTDesde.SecondaryDataFields = "IDOT"
        Me.AdvOTDesde.Size = New System.Drawing.Size(96, 23)
        Me.AdvOTDesde.TabIndex = 0
        '
        'AdvPreventivo
        '
        Me.AdvPreventivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPreventivo.EntityName = "PreventivoCabecera"
        Me.AdvPreventivo.Location = New System.Drawing.Point(536, 24)
        Me.AdvPreventivo.Name = "AdvPreventivo"
        Me.AdvPreventivo.SecondaryDataFields = "IDPreventivo"
        Me.AdvPreventivo.Size = New System.Drawing.Size(104, 23)
        Me.AdvPreventivo.TabIndex = 2
        '
        'pnlTotales
        '
        Me.pnlTotales.Controls.Add(Me.txtTotalReal)
        Me.pnlTotales.Controls.Add(Me.txtTotalPrev)
        Me.pnlTotales.Controls.Add(Me.lblTotalPrevisto)
        Me.pnlTotales.Controls.Add(Me.lblTotalReal)
        Me.pnlTotales.Location = New System.Drawing.Point(648, 0)
        Me.pnlTotales.Name = "pnlTotales"
        Me.pnlTotales.Size = New System.Drawing.Size(256, 116)
        Me.pnlTotales.TabIndex = 7
        '
        'txtTotalReal
        '
        Me.txtTotalReal.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalReal.Enabled = False
        Me.txtTotalReal.Location = New System.Drawing.Point(8, 80)
        Me.txtTotalReal.Name = "txtTotalReal"
        Me.txtTotalReal.Size = New System.Drawing.Size(136, 21)
        Me.txtTotalReal.TabIndex = 53
        Me.txtTotalReal.TabStop = False
        '
        'txtTotalPrev
        '
        Me.txtTotalPrev.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalPrev.Enabled = False
        Me.txtTotalPrev.Location = New System.Drawing.Point(8, 32)
        Me.txtTotalPrev.Name = "txtTotalPrev"
        Me.txtTotalPrev.Size = New System.Drawing.Size(136, 21)
        Me.txtTotalPrev.TabIndex = 52
        Me.txtTotalPrev.TabStop = False
        '
        'lblTotalPrevisto
        '
        Me.lblTotalPrevisto.AutoSize = False
        Me.lblTotalPrevisto.Location = New System.Drawing.Point(8, 16)
        Me.lblTotalPrevisto.Name = "lblTotalPrevisto"
        Me.lblTotalPrevisto.Size = New System.Drawing.Size(136, 17)
        Me.lblTotalPrevisto.TabIndex = 102
        Me.lblTotalPrevisto.Text = "Total Previsto"
        Me.lblTotalPrevisto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalReal
        '
        Me.lblTotalReal.AutoSize = False
        Me.lblTotalReal.Location = New System.Drawing.Point(8, 64)
        Me.lblTotalReal.Name = "lblTotalReal"
        Me.lblTotalReal.Size = New System.Drawing.Size(136, 17)
        Me.lblTotalReal.TabIndex = 103
        Me.lblTotalReal.Text = "Total Real"
        Me.lblTotalReal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabOT
        '
        Me.TabOT.BackColor = System.Drawing.Color.FromArgb(238, 238, 238)
        Me.TabOT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabOT.Location = New System.Drawing.Point(0, 0)
        Me.TabOT.Name = "TabOT"
        Me.TabOT.Size = New System.Drawing.Size(800, 289)
        Me.TabOT.TabIndex = 21
        Me.TabOT.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageTrabajos, Me.TabPageMateriales, Me.TabPageMOD, Me.TabPageCentros, Me.TabPageGastos})
        Me.TabOT.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Left
        Me.TabOT.Text = "Varios"
        Me.TabOT.TextOrientation = Janus.Windows.UI.Tab.TextOrientation.Horizontal
        Me.TabOT.UseThemes = True
        '
        'TabPageTrabajos
        '
        Me.TabPageTrabajos.Controls.Add(Me.GridOrdenes)
        Me.TabPageTrabajos.Key = "OrdenesOT"
        Me.TabPageTrabajos.Location = New System.Drawing.Point(1, 1)
        Me.TabPageTrabajos.Name = "TabPageTrabajos"
        Me.TabPageTrabajos.Size = New System.Drawing.Size(777, 287)
        Me.TabPageTrabajos.TabStop = True
        Me.TabPageTrabajos.Text = "Ordenes General"
        '
        'GridOrdenes
        '
        Me.GridOrdenes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridOrdenes.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridOrdenes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridOrdenes_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridOrdenes_DesignTimeLayout_Reference_0.Instance")
        GridOrdenes_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridOrdenes_DesignTimeLayout_Reference_0})
        GridOrdenes_DesignTimeLayout.LayoutString = resources.GetString("GridOrdenes_DesignTimeLayout.LayoutString")
        Me.GridOrdenes.DesignTimeLayout = GridOrdenes_DesignTimeLayout
        Me.GridOrdenes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOrdenes.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridOrdenes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridOrdenes.EntityName = "MntoOT"
        Me.GridOrdenes.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridOrdenes.FrozenColumns = 2
        Me.GridOrdenes.Location = New System.Drawing.Point(0, 0)
        Me.GridOrdenes.Name = "GridOrdenes"
        Me.GridOrdenes.PrimaryDataFields = Nothing
        Me.GridOrdenes.SecondaryDataFields = Nothing
        Me.GridOrdenes.Size = New System.Drawing.Size(777, 287)
        Me.GridOrdenes.TabIndex = 24
        Me.GridOrdenes.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridOrdenes.ViewName = "VMntoEstadisticaPrevRealOT"
        '
        'TabPageMateriales
        '
        Me.TabPageMateriales.Controls.Add(Me.GridMateriales)
        Me.TabPageMateriales.Key = "Materiales"
        Me.TabPageMateriales.Location = New System.Drawing.Point(1, 1)
        Me.TabPageMateriales.Name = "TabPageMateriales"
        Me.TabPageMateriales.Size = New System.Drawing.Size(777, 287)
        Me.TabPageMateriales.TabStop = True
        Me.TabPageMateriales.Text = "Materiales"
        '
        'GridMateriales
        '
        Me.GridMateriales.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridMateriales.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridMateriales.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridMateriales_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridMateriales_DesignTimeLayout_Reference_0.Instance")
        GridMateriales_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridMateriales_DesignTimeLayout_Reference_0})
        GridMateriales_DesignTimeLayout.LayoutString = resources.GetString("GridMateriales_DesignTimeLayout.LayoutString")
        Me.GridMateriales.DesignTimeLayout = GridMateriales_DesignTimeLayout
        Me.GridMateriales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMateriales.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridMateriales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridMateriales.EntityName = "MntoOTControlLinea"
        Me.GridMateriales.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridMateriales.FrozenColumns = 2
        Me.GridMateriales.Location = New System.Drawing.Point(0, 0)
        Me.GridMateriales.Name = "GridMateriales"
        Me.GridMateriales.PrimaryDataFields = Nothing
        Me.GridMateriales.SecondaryDataFields = Nothing
        Me.GridMateriales.Size = New System.Drawing.Size(777, 287)
        Me.GridMateriales.TabIndex = 30
        Me.GridMateriales.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridMateriales.ViewName = "VMntoEstadisticaPrevRealMateriales"
        '
        'TabPageMOD
        '
        Me.TabPageMOD.Controls.Add(Me.GridMod)
        Me.TabPageMOD.Key = "MOD"
        Me.TabPageMOD.Location = New System.Drawing.Point(1, 1)
        Me.TabPageMOD.Name = "TabPageMOD"
        Me.TabPageMOD.Size = New System.Drawing.Size(881, 291)
        Me.TabPageMOD.TabStop = True
        Me.TabPageMOD.Text = "MOD"
        Me.TabPageMOD.Visible = False
        '
        'GridMod
        '
        Me.GridMod.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridMod.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridMod.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridMod_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridMod_DesignTimeLayout_Reference_0.Instance")
        GridMod_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridMod_DesignTimeLayout_Reference_0})
        GridMod_DesignTimeLayout.LayoutString = resources.GetString("GridMod_DesignTimeLayout.LayoutString")
        Me.GridMod.DesignTimeLayout = GridMod_DesignTimeLayout
        Me.GridMod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMod.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridMod.EntityName = "MntoOTControlLinea"
        Me.GridMod.FrozenColumns = 2
        Me.GridMod.Location = New System.Drawing.Point(0, 0)
        Me.GridMod.Name = "GridMod"
        Me.GridMod.PrimaryDataFields = Nothing
        Me.GridMod.SecondaryDataFields = Nothing
        Me.GridMod.Size = New System.Drawing.Size(881, 291)
        Me.GridMod.TabIndex = 31
        Me.GridMod.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridMod.ViewName = "VMntoEstadisticaPrevRealMOD"
        '
        'TabPageCentros
        '
        Me.TabPageCentros.Controls.Add(Me.GridContratas)
        Me.TabPageCentros.Key = "Contratas"
        Me.TabPageCentros.Location = New System.Drawing.Point(1, 1)
        Me.TabPageCentros.Name = "TabPageCentros"
        Me.TabPageCentros.Size = New System.Drawing.Size(777, 287)
        Me.TabPageCentros.TabStop = True
        Me.TabPageCentros.Text = "Contratas"
        Me.TabPageCentros.Visible = False
        '
        'GridContratas
        '
        Me.GridContratas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridContratas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridContratas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridContratas_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridContratas_DesignTimeLayout_Reference_0.Instance")
        GridContratas_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridContratas_DesignTimeLayout_Reference_0})
        GridContratas_DesignTimeLayout.LayoutString = resources.GetString("GridContratas_DesignTimeLayout.LayoutString")
        Me.GridContratas.DesignTimeLayout = GridContratas_DesignTimeLayout
        Me.GridContratas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridContratas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridContratas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridContratas.EntityName = "MntoOTControlLinea"
        Me.GridContratas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridContratas.FrozenColumns = 2
        Me.GridContratas.Location = New System.Drawing.Point(0, 0)
        Me.GridContratas.Name = "GridContratas"
        Me.GridContratas.PrimaryDataFields = Nothing
        Me.GridContratas.SecondaryDataFields = Nothing
        Me.GridContratas.Size = New System.Drawing.Size(777, 287)
        Me.GridContratas.TabIndex = 32
        Me.GridContratas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridContratas.ViewName = "VMntoEstadisticaPrevRealContrata"
        '
        'TabPageGastos
        '
        Me.TabPageGastos.Controls.Add(Me.GridGastos)
        Me.TabPageGastos.Key = "Gastos"
        Me.TabPageGastos.Location = New System.Drawing.Point(1, 1)
        Me.TabPageGastos.Name = "TabPageGastos"
        Me.TabPageGastos.Size = New System.Drawing.Size(777, 291)
        Me.TabPageGastos.TabStop = True
        Me.TabPageGastos.Text = "Gastos"
        '
        'GridGastos
        '
        Me.GridGastos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridGastos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridGastos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridGastos_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridGastos_DesignTimeLayout_Reference_0.Instance")
        GridGastos_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridGastos_DesignTimeLayout_Reference_0})
        GridGastos_DesignTimeLayout.LayoutString = resources.GetString("GridGastos_DesignTimeLayout.LayoutString")
        Me.GridGastos.DesignTimeLayout = GridGastos_DesignTimeLayout
        Me.GridGastos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridGastos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridGastos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridGastos.EntityName = "MntoOTControlLinea"
        Me.GridGastos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridGastos.FrozenColumns = 2
        Me.GridGastos.Location = New System.Drawing.Point(0, 0)
        Me.GridGastos.Name = "GridGastos"
        Me.GridGastos.PrimaryDataFields = Nothing
        Me.GridGastos.SecondaryDataFields = Nothing
        Me.GridGastos.Size = New System.Drawing.Size(777, 291)
        Me.GridGastos.TabIndex = 2
        Me.GridGastos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridGastos.ViewName = "VMntoEstadisticaPrevRealGastos"
        '
        'CIPrevReal
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(808, 493)
        Me.Name = "CIPrevReal"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pnlCriteriosSeleccion.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.PanelGastos.ResumeLayout(False)
        Me.PanelGastos.PerformLayout()
        Me.PanelMOD.ResumeLayout(False)
        Me.PanelMOD.PerformLayout()
        Me.PanelContratas.ResumeLayout(False)
        Me.PanelContratas.PerformLayout()
        Me.PanelMateriales.ResumeLayout(False)
        Me.PanelMateriales.PerformLayout()
        Me.PanelOT.ResumeLayout(False)
        Me.PanelOT.PerformLayout()
        Me.pnlTotales.ResumeLayout(False)
        Me.pnlTotales.PerformLayout()
        CType(Me.TabOT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabOT.ResumeLayout(False)
        Me.TabPageTrabajos.ResumeLayout(False)
        CType(Me.GridOrdenes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageMateriales.ResumeLayout(False)
        CType(Me.GridMateriales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageMOD.ResumeLayout(False)
        CType(Me.GridMod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageCentros.ResumeLayout(False)
        CType(Me.GridContratas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageGastos.ResumeLayout(False)
        CType(Me.GridGastos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
