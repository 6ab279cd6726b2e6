Partial Public Class BdgTipoOperacion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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

    Friend WithEvents lblIdClasificacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDescClasificacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ulbDescClasificacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents IDAnalisis As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents IDEstadoVino As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents TipoDestino As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents TipoOrigen As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents TipoMovimiento As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents DescTipoOperacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents IDTipoOperacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents tabs As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents tbpMateriales As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents tbpMaquinas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents tbpMOD As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents tbpVarios As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents chkRequiereOF As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoMovimiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblClase As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDClasificacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents pnlMateriales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents chkImputacionRealMaterial As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents GrdMateriales As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnCentros As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GrdCentros As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlMOD As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GrdMOD As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents chkImputacionRealMod As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents pnlVarios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GrdVarios As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents chlImputacionRealCentro As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkImputacionRealVarios As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkImputacionPrevCentro As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkImputacionPrevMod As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chbImputacionPrevVarios As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkProponerArticulo As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents frameOpciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkPermitirMerma As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxPorcMermaMaxima As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FrmImputacionGlobalMateriales As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmImputacionesGlobalesCentros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmImputacionesGlobalesMOD As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmImputacionesGlobalesVarios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents AdvIDTipoRuta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipoRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulblDescTipoRuta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GrdRepartoCoste As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents frameMovimiento As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameTipoOperacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameVarios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameMermaVino As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblDecimalesRepartoMerma As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbDecimalesRepartoMerma As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents frameProduccion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkImputacionPrevMaterial As Cyrinex.Expertis.Engine.UI.CheckBox

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrdMateriales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdCentros_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayoutData1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.ButtonImage")
        Dim GrdMOD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayoutData2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.ButtonImage")
        Dim GrdVarios_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdRepartoCoste_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim IDAnalisis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim IDEstadoVino_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim TipoDestino_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim TipoMovimiento_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim TipoOrigen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgTipoOperacion))
        Me.lblIdClasificacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDescClasificacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.frameOpciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkProponerArticulo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.frameProduccion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkRequiereOF = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.AdvIDTipoRuta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipoRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblDescTipoRuta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.frameMermaVino = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblDecimalesRepartoMerma = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbDecimalesRepartoMerma = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.chkPermitirMerma = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxPorcMermaMaxima = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.frameVarios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.IDAnalisis = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.IDEstadoVino = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDClasificacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblClase = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDescClasificacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.frameMovimiento = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TipoMovimiento = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoMovimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.TipoOrigen = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.TipoDestino = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.frameTipoOperacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.DescTipoOperacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.IDTipoOperacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.tabs = New Cyrinex.Expertis.Engine.UI.Tab
        Me.tbpMateriales = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdMateriales = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlMateriales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmImputacionGlobalMateriales = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkImputacionPrevMaterial = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkImputacionRealMaterial = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.tbpMaquinas = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdCentros = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnCentros = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmImputacionesGlobalesCentros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkImputacionPrevCentro = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chlImputacionRealCentro = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.tbpMOD = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdMOD = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlMOD = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmImputacionesGlobalesMOD = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkImputacionPrevMod = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkImputacionRealMod = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.tbpVarios = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdVarios = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlVarios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmImputacionesGlobalesVarios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chbImputacionPrevVarios = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkImputacionRealVarios = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdRepartoCoste = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlTop.suspendlayout()
        Me.frameOpciones.SuspendLayout()
        Me.frameProduccion.SuspendLayout()
        Me.frameMermaVino.SuspendLayout()
        Me.frameVarios.SuspendLayout()
        CType(Me.IDAnalisis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IDEstadoVino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frameMovimiento.SuspendLayout()
        CType(Me.TipoMovimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TipoOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TipoDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frameTipoOperacion.SuspendLayout()
        CType(Me.tabs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabs.SuspendLayout()
        Me.tbpMateriales.SuspendLayout()
        CType(Me.GrdMateriales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMateriales.suspendlayout()
        Me.FrmImputacionGlobalMateriales.SuspendLayout()
        Me.tbpMaquinas.SuspendLayout()
        CType(Me.GrdCentros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnCentros.suspendlayout()
        Me.FrmImputacionesGlobalesCentros.SuspendLayout()
        Me.tbpMOD.SuspendLayout()
        CType(Me.GrdMOD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMOD.suspendlayout()
        Me.FrmImputacionesGlobalesMOD.SuspendLayout()
        Me.tbpVarios.SuspendLayout()
        CType(Me.GrdVarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVarios.suspendlayout()
        Me.FrmImputacionesGlobalesVarios.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        CType(Me.GrdRepartoCoste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.tabs)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Size = New System.Drawing.Size(776, 557)
        '
        'lblIdClasificacion
        '
        Me.lblIdClasificacion.Location = New System.Drawing.Point(304, 60)
        Me.lblIdClasificacion.Name = "lblIdClasificacion"
        Me.lblIdClasificacion.Size = New System.Drawing.Size(86, 17)
        Me.lblIdClasificacion.TabIndex = 1
        Me.lblIdClasificacion.Text = "IdClasificacion"
        '
        'lblDescClasificacion
        '
        Me.lblDescClasificacion.Location = New System.Drawing.Point(392, 60)
        Me.lblDescClasificacion.Name = "lblDescClasificacion"
        Me.lblDescClasificacion.Size = New System.Drawing.Size(101, 17)
        Me.lblDescClasificacion.TabIndex = 1
        Me.lblDescClasificacion.Text = "DescClasificacion"
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.frameOpciones)
        Me.pnlTop.Controls.Add(Me.frameProduccion)
        Me.pnlTop.Controls.Add(Me.frameMermaVino)
        Me.pnlTop.Controls.Add(Me.frameVarios)
        Me.pnlTop.Controls.Add(Me.frameMovimiento)
        Me.pnlTop.Controls.Add(Me.frameTipoOperacion)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(776, 284)
        Me.pnlTop.TabIndex = 18
        '
        'frameOpciones
        '
        Me.frameOpciones.Controls.Add(Me.chkProponerArticulo)
        Me.frameOpciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frameOpciones.Location = New System.Drawing.Point(0, 241)
        Me.frameOpciones.Name = "frameOpciones"
        Me.frameOpciones.Size = New System.Drawing.Size(776, 43)
        Me.frameOpciones.TabIndex = 5
        Me.frameOpciones.TabStop = False
        Me.frameOpciones.Text = "Opciones"
        '
        'chkProponerArticulo
        '
        Me.TryDataBinding(Me.chkProponerArticulo, New System.Windows.Forms.Binding("BindableValue", Me, "ProponerArticulo", True))
        Me.chkProponerArticulo.Location = New System.Drawing.Point(8, 16)
        Me.chkProponerArticulo.Name = "chkProponerArticulo"
        Me.chkProponerArticulo.Size = New System.Drawing.Size(392, 23)
        Me.chkProponerArticulo.TabIndex = 0
        Me.chkProponerArticulo.Text = "Proponer en el Destino el mismo Artículo del Origen"
        '
        'frameProduccion
        '
        Me.frameProduccion.Controls.Add(Me.chkRequiereOF)
        Me.frameProduccion.Controls.Add(Me.AdvIDTipoRuta)
        Me.frameProduccion.Controls.Add(Me.lblTipoRuta)
        Me.frameProduccion.Controls.Add(Me.ulblDescTipoRuta)
        Me.frameProduccion.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameProduccion.Location = New System.Drawing.Point(0, 194)
        Me.frameProduccion.Name = "frameProduccion"
        Me.frameProduccion.Size = New System.Drawing.Size(776, 47)
        Me.frameProduccion.TabIndex = 4
        Me.frameProduccion.TabStop = False
        Me.frameProduccion.Text = "Producción"
        '
        'chkRequiereOF
        '
        Me.TryDataBinding(Me.chkRequiereOF, New System.Windows.Forms.Binding("BindableValue", Me, "RequiereOF", True))
        Me.chkRequiereOF.Location = New System.Drawing.Point(8, 18)
        Me.chkRequiereOF.Name = "chkRequiereOF"
        Me.chkRequiereOF.Size = New System.Drawing.Size(97, 23)
        Me.chkRequiereOF.TabIndex = 1
        Me.chkRequiereOF.Text = "Requiere OF"
        '
        'AdvIDTipoRuta
        '
        Me.TryDataBinding(Me.AdvIDTipoRuta, New System.Windows.Forms.Binding("Text", Me, "IDTipoRuta", True))
        Me.AdvIDTipoRuta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoRuta.EntityName = "TipoRuta"
        Me.AdvIDTipoRuta.Location = New System.Drawing.Point(384, 18)
        Me.AdvIDTipoRuta.Name = "AdvIDTipoRuta"
        Me.AdvIDTipoRuta.PrimaryDataFields = "IDTipoRuta"
        Me.AdvIDTipoRuta.SecondaryDataFields = "IDTipoRuta"
        Me.AdvIDTipoRuta.Size = New System.Drawing.Size(120, 23)
        Me.AdvIDTipoRuta.TabIndex = 8
        Me.AdvIDTipoRuta.ViewName = "tbTipoRuta"
        '
        'lblTipoRuta
        '
        Me.lblTipoRuta.Location = New System.Drawing.Point(262, 23)
        Me.lblTipoRuta.Name = "lblTipoRuta"
        Me.lblTipoRuta.Size = New System.Drawing.Size(61, 13)
        Me.lblTipoRuta.TabIndex = 34
        Me.lblTipoRuta.Text = "Tipo Ruta"
        '
        'ulblDescTipoRuta
        '
        Me.TryDataBinding(Me.ulblDescTipoRuta, New System.Windows.Forms.Binding("Text", Me.AdvIDTipoRuta, "DescTipoRuta", True))
        Me.ulblDescTipoRuta.Location = New System.Drawing.Point(524, 18)
        Me.ulblDescTipoRuta.Name = "ulblDescTipoRuta"
        Me.ulblDescTipoRuta.Size = New System.Drawing.Size(238, 23)
        Me.ulblDescTipoRuta.TabIndex = 37
        Me.ulblDescTipoRuta.UseMnemonic = False
        '
        'frameMermaVino
        '
        Me.frameMermaVino.Controls.Add(Me.lblDecimalesRepartoMerma)
        Me.frameMermaVino.Controls.Add(Me.ntbDecimalesRepartoMerma)
        Me.frameMermaVino.Controls.Add(Me.chkPermitirMerma)
        Me.frameMermaVino.Controls.Add(Me.Label1)
        Me.frameMermaVino.Controls.Add(Me.ntxPorcMermaMaxima)
        Me.frameMermaVino.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameMermaVino.Location = New System.Drawing.Point(0, 152)
        Me.frameMermaVino.Name = "frameMermaVino"
        Me.frameMermaVino.Size = New System.Drawing.Size(776, 42)
        Me.frameMermaVino.TabIndex = 3
        Me.frameMermaVino.TabStop = False
        Me.frameMermaVino.Text = "Merma del Vino"
        '
        'lblDecimalesRepartoMerma
        '
        Me.lblDecimalesRepartoMerma.Location = New System.Drawing.Point(524, 20)
        Me.lblDecimalesRepartoMerma.Name = "lblDecimalesRepartoMerma"
        Me.lblDecimalesRepartoMerma.Size = New System.Drawing.Size(158, 13)
        Me.lblDecimalesRepartoMerma.TabIndex = 41
        Me.lblDecimalesRepartoMerma.Text = "Decimales Reparto Merma"
        '
        'ntbDecimalesRepartoMerma
        '
        Me.TryDataBinding(Me.ntbDecimalesRepartoMerma, New System.Windows.Forms.Binding("Value", Me, "DecimalesRepartoMerma", True))
        Me.ntbDecimalesRepartoMerma.DisabledBackColor = System.Drawing.Color.White
        Me.ntbDecimalesRepartoMerma.Location = New System.Drawing.Point(697, 16)
        Me.ntbDecimalesRepartoMerma.Name = "ntbDecimalesRepartoMerma"
        Me.ntbDecimalesRepartoMerma.Size = New System.Drawing.Size(65, 21)
        Me.ntbDecimalesRepartoMerma.TabIndex = 40
        Me.ntbDecimalesRepartoMerma.ValueType = Janus.Windows.GridEX.NumericEditValueType.Integer
        '
        'chkPermitirMerma
        '
        Me.TryDataBinding(Me.chkPermitirMerma, New System.Windows.Forms.Binding("BindableValue", Me, "PermitirMerma", True))
        Me.chkPermitirMerma.Location = New System.Drawing.Point(8, 15)
        Me.chkPermitirMerma.Name = "chkPermitirMerma"
        Me.chkPermitirMerma.Size = New System.Drawing.Size(157, 23)
        Me.chkPermitirMerma.TabIndex = 2
        Me.chkPermitirMerma.Text = "Permitir Merma"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(262, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "% Merma Máxima"
        '
        'ntxPorcMermaMaxima
        '
        Me.TryDataBinding(Me.ntxPorcMermaMaxima, New System.Windows.Forms.Binding("Value", Me, "PorcMermaMaxima", True))
        Me.ntxPorcMermaMaxima.DisabledBackColor = System.Drawing.Color.White
        Me.ntxPorcMermaMaxima.Location = New System.Drawing.Point(384, 16)
        Me.ntxPorcMermaMaxima.Name = "ntxPorcMermaMaxima"
        Me.ntxPorcMermaMaxima.Size = New System.Drawing.Size(65, 21)
        Me.ntxPorcMermaMaxima.TabIndex = 3
        '
        'frameVarios
        '
        Me.frameVarios.Controls.Add(Me.IDAnalisis)
        Me.frameVarios.Controls.Add(Me.lblAnalisis)
        Me.frameVarios.Controls.Add(Me.IDEstadoVino)
        Me.frameVarios.Controls.Add(Me.lblEstado)
        Me.frameVarios.Controls.Add(Me.advIDClasificacion)
        Me.frameVarios.Controls.Add(Me.lblClase)
        Me.frameVarios.Controls.Add(Me.ulbDescClasificacion)
        Me.frameVarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameVarios.Location = New System.Drawing.Point(0, 86)
        Me.frameVarios.Name = "frameVarios"
        Me.frameVarios.Size = New System.Drawing.Size(776, 66)
        Me.frameVarios.TabIndex = 2
        Me.frameVarios.TabStop = False
        '
        'IDAnalisis
        '
        Me.TryDataBinding(Me.IDAnalisis, New System.Windows.Forms.Binding("Value", Me, "IDAnalisis", True))
        IDAnalisis_DesignTimeLayout.LayoutString = resources.GetString("IDAnalisis_DesignTimeLayout.LayoutString")
        Me.IDAnalisis.DesignTimeLayout = IDAnalisis_DesignTimeLayout
        Me.IDAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.IDAnalisis.DisplayMember = "DescAnalisis"
        Me.IDAnalisis.EntityName = "BdgAnalisis"
        Me.IDAnalisis.Location = New System.Drawing.Point(130, 40)
        Me.IDAnalisis.Name = "IDAnalisis"
        Me.IDAnalisis.PrimaryDataFields = "IDAnalisis"
        Me.IDAnalisis.SecondaryDataFields = "IDAnalisis"
        Me.IDAnalisis.SelectedIndex = -1
        Me.IDAnalisis.SelectedItem = Nothing
        Me.IDAnalisis.Size = New System.Drawing.Size(120, 21)
        Me.IDAnalisis.TabIndex = 6
        Me.IDAnalisis.ValueMember = "IDAnalisis"
        Me.IDAnalisis.ViewName = "tbBdgAnalisis"
        '
        'lblAnalisis
        '
        Me.lblAnalisis.Location = New System.Drawing.Point(8, 44)
        Me.lblAnalisis.Name = "lblAnalisis"
        Me.lblAnalisis.Size = New System.Drawing.Size(50, 13)
        Me.lblAnalisis.TabIndex = 31
        Me.lblAnalisis.Text = "Análisis"
        '
        'IDEstadoVino
        '
        Me.TryDataBinding(Me.IDEstadoVino, New System.Windows.Forms.Binding("Value", Me, "IDEstadoVino", True))
        IDEstadoVino_DesignTimeLayout.LayoutString = resources.GetString("IDEstadoVino_DesignTimeLayout.LayoutString")
        Me.IDEstadoVino.DesignTimeLayout = IDEstadoVino_DesignTimeLayout
        Me.IDEstadoVino.DisabledBackColor = System.Drawing.Color.White
        Me.IDEstadoVino.DisplayMember = "DescEstadoVino"
        Me.IDEstadoVino.EntityName = "BdgEstadoVino"
        Me.IDEstadoVino.Location = New System.Drawing.Point(384, 40)
        Me.IDEstadoVino.Name = "IDEstadoVino"
        Me.IDEstadoVino.PrimaryDataFields = "IDEstadoVino"
        Me.IDEstadoVino.SecondaryDataFields = "IDEstadoVino"
        Me.IDEstadoVino.SelectedIndex = -1
        Me.IDEstadoVino.SelectedItem = Nothing
        Me.IDEstadoVino.Size = New System.Drawing.Size(120, 21)
        Me.IDEstadoVino.TabIndex = 7
        Me.IDEstadoVino.ValueMember = "IDEstadoVino"
        Me.IDEstadoVino.ViewName = "tbBdgEstadoVino"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(262, 44)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(95, 13)
        Me.lblEstado.TabIndex = 30
        Me.lblEstado.Text = "Estado del Vino"
        '
        'advIDClasificacion
        '
        Me.TryDataBinding(Me.advIDClasificacion, New System.Windows.Forms.Binding("Text", Me, "IdClasificacion", True))
        Me.advIDClasificacion.DisabledBackColor = System.Drawing.Color.White
        Me.advIDClasificacion.EntityName = "BdgClasificacionTipoOp"
        Me.advIDClasificacion.Location = New System.Drawing.Point(130, 14)
        Me.advIDClasificacion.Name = "advIDClasificacion"
        Me.advIDClasificacion.PrimaryDataFields = "IdClasificacion"
        Me.advIDClasificacion.SecondaryDataFields = "IdClasificacion"
        Me.advIDClasificacion.Size = New System.Drawing.Size(120, 23)
        Me.advIDClasificacion.TabIndex = 5
        Me.advIDClasificacion.ViewName = "tbBdgClasificacionTipoOp"
        '
        'lblClase
        '
        Me.lblClase.Location = New System.Drawing.Point(8, 19)
        Me.lblClase.Name = "lblClase"
        Me.lblClase.Size = New System.Drawing.Size(39, 13)
        Me.lblClase.TabIndex = 32
        Me.lblClase.Text = "Clase"
        '
        'ulbDescClasificacion
        '
        Me.TryDataBinding(Me.ulbDescClasificacion, New System.Windows.Forms.Binding("Text", Me.advIDClasificacion, "DescClasificacion", True))
        Me.ulbDescClasificacion.Location = New System.Drawing.Point(262, 14)
        Me.ulbDescClasificacion.Name = "ulbDescClasificacion"
        Me.ulbDescClasificacion.Size = New System.Drawing.Size(242, 23)
        Me.ulbDescClasificacion.TabIndex = 33
        Me.ulbDescClasificacion.UseMnemonic = False
        '
        'frameMovimiento
        '
        Me.frameMovimiento.Controls.Add(Me.TipoMovimiento)
        Me.frameMovimiento.Controls.Add(Me.lblTipoMovimiento)
        Me.frameMovimiento.Controls.Add(Me.TipoOrigen)
        Me.frameMovimiento.Controls.Add(Me.lblTipoOrigen)
        Me.frameMovimiento.Controls.Add(Me.TipoDestino)
        Me.frameMovimiento.Controls.Add(Me.lblTipoDestino)
        Me.frameMovimiento.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameMovimiento.Location = New System.Drawing.Point(0, 44)
        Me.frameMovimiento.Name = "frameMovimiento"
        Me.frameMovimiento.Size = New System.Drawing.Size(776, 42)
        Me.frameMovimiento.TabIndex = 1
        Me.frameMovimiento.TabStop = False
        Me.frameMovimiento.Text = "Movimiento"
        '
        'TipoMovimiento
        '
        Me.TryDataBinding(Me.TipoMovimiento, New System.Windows.Forms.Binding("Value", Me, "TipoMovimiento", True))
        TipoMovimiento_DesignTimeLayout.LayoutString = resources.GetString("TipoMovimiento_DesignTimeLayout.LayoutString")
        Me.TipoMovimiento.DesignTimeLayout = TipoMovimiento_DesignTimeLayout
        Me.TipoMovimiento.DisabledBackColor = System.Drawing.Color.White
        Me.TipoMovimiento.Location = New System.Drawing.Point(130, 16)
        Me.TipoMovimiento.Name = "TipoMovimiento"
        Me.TipoMovimiento.SelectedIndex = -1
        Me.TipoMovimiento.SelectedItem = Nothing
        Me.TipoMovimiento.Size = New System.Drawing.Size(116, 21)
        Me.TipoMovimiento.TabIndex = 2
        '
        'lblTipoMovimiento
        '
        Me.lblTipoMovimiento.Location = New System.Drawing.Point(8, 20)
        Me.lblTipoMovimiento.Name = "lblTipoMovimiento"
        Me.lblTipoMovimiento.Size = New System.Drawing.Size(100, 13)
        Me.lblTipoMovimiento.TabIndex = 24
        Me.lblTipoMovimiento.Text = "Tipo Movimiento"
        '
        'TipoOrigen
        '
        Me.TryDataBinding(Me.TipoOrigen, New System.Windows.Forms.Binding("Value", Me, "TipoOrigen", True))
        TipoOrigen_DesignTimeLayout.LayoutString = resources.GetString("TipoOrigen_DesignTimeLayout.LayoutString")
        Me.TipoOrigen.DesignTimeLayout = TipoOrigen_DesignTimeLayout
        Me.TipoOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.TipoOrigen.Location = New System.Drawing.Point(384, 16)
        Me.TipoOrigen.Name = "TipoOrigen"
        Me.TipoOrigen.SelectedIndex = -1
        Me.TipoOrigen.SelectedItem = Nothing
        Me.TipoOrigen.Size = New System.Drawing.Size(116, 21)
        Me.TipoOrigen.TabIndex = 3
        '
        'lblTipoOrigen
        '
        Me.lblTipoOrigen.Location = New System.Drawing.Point(262, 20)
        Me.lblTipoOrigen.Name = "lblTipoOrigen"
        Me.lblTipoOrigen.Size = New System.Drawing.Size(73, 13)
        Me.lblTipoOrigen.TabIndex = 27
        Me.lblTipoOrigen.Text = "Tipo Origen"
        '
        'TipoDestino
        '
        Me.TryDataBinding(Me.TipoDestino, New System.Windows.Forms.Binding("Value", Me, "TipoDestino", True))
        TipoDestino_DesignTimeLayout.LayoutString = resources.GetString("TipoDestino_DesignTimeLayout.LayoutString")
        Me.TipoDestino.DesignTimeLayout = TipoDestino_DesignTimeLayout
        Me.TipoDestino.DisabledBackColor = System.Drawing.Color.White
        Me.TipoDestino.Location = New System.Drawing.Point(646, 16)
        Me.TipoDestino.Name = "TipoDestino"
        Me.TipoDestino.SelectedIndex = -1
        Me.TipoDestino.SelectedItem = Nothing
        Me.TipoDestino.Size = New System.Drawing.Size(116, 21)
        Me.TipoDestino.TabIndex = 4
        '
        'lblTipoDestino
        '
        Me.lblTipoDestino.Location = New System.Drawing.Point(524, 20)
        Me.lblTipoDestino.Name = "lblTipoDestino"
        Me.lblTipoDestino.Size = New System.Drawing.Size(78, 13)
        Me.lblTipoDestino.TabIndex = 29
        Me.lblTipoDestino.Text = "Tipo Destino"
        '
        'frameTipoOperacion
        '
        Me.frameTipoOperacion.Controls.Add(Me.DescTipoOperacion)
        Me.frameTipoOperacion.Controls.Add(Me.IDTipoOperacion)
        Me.frameTipoOperacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameTipoOperacion.Location = New System.Drawing.Point(0, 0)
        Me.frameTipoOperacion.Name = "frameTipoOperacion"
        Me.frameTipoOperacion.Size = New System.Drawing.Size(776, 44)
        Me.frameTipoOperacion.TabIndex = 0
        Me.frameTipoOperacion.TabStop = False
        Me.frameTipoOperacion.Text = "Tipo Operación"
        '
        'DescTipoOperacion
        '
        Me.TryDataBinding(Me.DescTipoOperacion, New System.Windows.Forms.Binding("Text", Me, "DescTipoOperacion", True))
        Me.DescTipoOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.DescTipoOperacion.Location = New System.Drawing.Point(130, 18)
        Me.DescTipoOperacion.Name = "DescTipoOperacion"
        Me.DescTipoOperacion.Size = New System.Drawing.Size(635, 21)
        Me.DescTipoOperacion.TabIndex = 1
        '
        'IDTipoOperacion
        '
        Me.TryDataBinding(Me.IDTipoOperacion, New System.Windows.Forms.Binding("Text", Me, "IDTipoOperacion", True))
        Me.IDTipoOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.IDTipoOperacion.Location = New System.Drawing.Point(10, 18)
        Me.IDTipoOperacion.Name = "IDTipoOperacion"
        Me.IDTipoOperacion.Size = New System.Drawing.Size(116, 21)
        Me.IDTipoOperacion.TabIndex = 0
        '
        'tabs
        '
        Me.tabs.BackColor = System.Drawing.Color.White
        Me.tabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabs.Location = New System.Drawing.Point(0, 284)
        Me.tabs.Name = "tabs"
        Me.tabs.Size = New System.Drawing.Size(776, 273)
        Me.tabs.TabIndex = 6
        Me.tabs.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tbpMateriales, Me.tbpMaquinas, Me.tbpMOD, Me.tbpVarios, Me.UiTabPage1})
        Me.tabs.UseThemes = True
        '
        'tbpMateriales
        '
        Me.tbpMateriales.Controls.Add(Me.GrdMateriales)
        Me.tbpMateriales.Controls.Add(Me.pnlMateriales)
        Me.tbpMateriales.Key = "Materiales"
        Me.tbpMateriales.Location = New System.Drawing.Point(1, 21)
        Me.tbpMateriales.Name = "tbpMateriales"
        Me.tbpMateriales.Size = New System.Drawing.Size(774, 251)
        Me.tbpMateriales.TabStop = True
        Me.tbpMateriales.Text = "Materiales"
        '
        'GrdMateriales
        '
        GrdMateriales_DesignTimeLayout.LayoutString = resources.GetString("GrdMateriales_DesignTimeLayout.LayoutString")
        Me.GrdMateriales.DesignTimeLayout = GrdMateriales_DesignTimeLayout
        Me.GrdMateriales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdMateriales.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdMateriales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdMateriales.EntityName = "BdgTipoOperacionMaterial"
        Me.GrdMateriales.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdMateriales.Location = New System.Drawing.Point(0, 81)
        Me.GrdMateriales.Name = "GrdMateriales"
        Me.GrdMateriales.PrimaryDataFields = "IDTipoOperacion"
        Me.GrdMateriales.SecondaryDataFields = "IDTipoOperacion"
        Me.GrdMateriales.Size = New System.Drawing.Size(774, 170)
        Me.GrdMateriales.TabIndex = 13
        Me.GrdMateriales.ViewName = "frmBdgTipoOperacionMaterial"
        '
        'pnlMateriales
        '
        Me.pnlMateriales.Controls.Add(Me.FrmImputacionGlobalMateriales)
        Me.pnlMateriales.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMateriales.Location = New System.Drawing.Point(0, 0)
        Me.pnlMateriales.Name = "pnlMateriales"
        Me.pnlMateriales.size = New System.Drawing.Size(774, 81)
        Me.pnlMateriales.TabIndex = 10
        '
        'FrmImputacionGlobalMateriales
        '
        Me.FrmImputacionGlobalMateriales.Controls.Add(Me.chkImputacionPrevMaterial)
        Me.FrmImputacionGlobalMateriales.Controls.Add(Me.chkImputacionRealMaterial)
        Me.FrmImputacionGlobalMateriales.Location = New System.Drawing.Point(10, 3)
        Me.FrmImputacionGlobalMateriales.Name = "FrmImputacionGlobalMateriales"
        Me.FrmImputacionGlobalMateriales.Size = New System.Drawing.Size(157, 72)
        Me.FrmImputacionGlobalMateriales.TabIndex = 13
        Me.FrmImputacionGlobalMateriales.TabStop = False
        Me.FrmImputacionGlobalMateriales.Text = "Imputaciones Globales"
        '
        'chkImputacionPrevMaterial
        '
        Me.TryDataBinding(Me.chkImputacionPrevMaterial, New System.Windows.Forms.Binding("BindableValue", Me, "ImputacionPrevMaterial", True))
        Me.chkImputacionPrevMaterial.Location = New System.Drawing.Point(6, 20)
        Me.chkImputacionPrevMaterial.Name = "chkImputacionPrevMaterial"
        Me.chkImputacionPrevMaterial.Size = New System.Drawing.Size(91, 23)
        Me.chkImputacionPrevMaterial.TabIndex = 11
        Me.chkImputacionPrevMaterial.Text = "Planificadas"
        '
        'chkImputacionRealMaterial
        '
        Me.TryDataBinding(Me.chkImputacionRealMaterial, New System.Windows.Forms.Binding("BindableValue", Me, "ImputacionRealMaterial", True))
        Me.chkImputacionRealMaterial.Location = New System.Drawing.Point(6, 44)
        Me.chkImputacionRealMaterial.Name = "chkImputacionRealMaterial"
        Me.chkImputacionRealMaterial.Size = New System.Drawing.Size(71, 23)
        Me.chkImputacionRealMaterial.TabIndex = 12
        Me.chkImputacionRealMaterial.Text = "Reales"
        '
        'tbpMaquinas
        '
        Me.tbpMaquinas.Controls.Add(Me.GrdCentros)
        Me.tbpMaquinas.Controls.Add(Me.pnCentros)
        Me.tbpMaquinas.Key = "Centros"
        Me.tbpMaquinas.Location = New System.Drawing.Point(1, 21)
        Me.tbpMaquinas.Name = "tbpMaquinas"
        Me.tbpMaquinas.Size = New System.Drawing.Size(774, 251)
        Me.tbpMaquinas.TabStop = True
        Me.tbpMaquinas.Text = "Centros"
        Me.tbpMaquinas.Visible = False
        '
        'GrdCentros
        '
        Me.GrdCentros.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentro", "Centro", "IDCentro", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCentro", "DescCentro")}))})
        GridEXLayoutData1.Instance = CType(resources.GetObject("GrdCentros_DesignTimeLayout_Reference_0.Instance"), Object)
        GrdCentros_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayoutData1})
        GrdCentros_DesignTimeLayout.LayoutString = resources.GetString("GrdCentros_DesignTimeLayout.LayoutString")
        Me.GrdCentros.DesignTimeLayout = GrdCentros_DesignTimeLayout
        Me.GrdCentros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdCentros.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdCentros.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdCentros.EntityName = "BdgTipoOperacionCentro"
        Me.GrdCentros.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdCentros.Location = New System.Drawing.Point(0, 84)
        Me.GrdCentros.Name = "GrdCentros"
        Me.GrdCentros.PrimaryDataFields = "IDTipoOperacion"
        Me.GrdCentros.SecondaryDataFields = "IDTipoOperacion"
        Me.GrdCentros.Size = New System.Drawing.Size(774, 167)
        Me.GrdCentros.TabIndex = 17
        Me.GrdCentros.ViewName = "frmBdgTipoOperacionCentro"
        '
        'pnCentros
        '
        Me.pnCentros.Controls.Add(Me.FrmImputacionesGlobalesCentros)
        Me.pnCentros.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnCentros.Location = New System.Drawing.Point(0, 0)
        Me.pnCentros.Name = "pnCentros"
        Me.pnCentros.size = New System.Drawing.Size(774, 84)
        Me.pnCentros.TabIndex = 14
        '
        'FrmImputacionesGlobalesCentros
        '
        Me.FrmImputacionesGlobalesCentros.Controls.Add(Me.chkImputacionPrevCentro)
        Me.FrmImputacionesGlobalesCentros.Controls.Add(Me.chlImputacionRealCentro)
        Me.FrmImputacionesGlobalesCentros.Location = New System.Drawing.Point(10, 3)
        Me.FrmImputacionesGlobalesCentros.Name = "FrmImputacionesGlobalesCentros"
        Me.FrmImputacionesGlobalesCentros.Size = New System.Drawing.Size(152, 76)
        Me.FrmImputacionesGlobalesCentros.TabIndex = 17
        Me.FrmImputacionesGlobalesCentros.TabStop = False
        Me.FrmImputacionesGlobalesCentros.Text = "Imputaciones Globales"
        '
        'chkImputacionPrevCentro
        '
        Me.TryDataBinding(Me.chkImputacionPrevCentro, New System.Windows.Forms.Binding("BindableValue", Me, "ImputacionPrevCentro", True))
        Me.chkImputacionPrevCentro.Location = New System.Drawing.Point(6, 20)
        Me.chkImputacionPrevCentro.Name = "chkImputacionPrevCentro"
        Me.chkImputacionPrevCentro.Size = New System.Drawing.Size(102, 23)
        Me.chkImputacionPrevCentro.TabIndex = 15
        Me.chkImputacionPrevCentro.Tag = ""
        Me.chkImputacionPrevCentro.Text = "Planificadas"
        '
        'chlImputacionRealCentro
        '
        Me.TryDataBinding(Me.chlImputacionRealCentro, New System.Windows.Forms.Binding("BindableValue", Me, "ImputacionRealCentro", True))
        Me.chlImputacionRealCentro.Location = New System.Drawing.Point(6, 49)
        Me.chlImputacionRealCentro.Name = "chlImputacionRealCentro"
        Me.chlImputacionRealCentro.Size = New System.Drawing.Size(74, 23)
        Me.chlImputacionRealCentro.TabIndex = 16
        Me.chlImputacionRealCentro.Text = "Reales"
        '
        'tbpMOD
        '
        Me.tbpMOD.Controls.Add(Me.GrdMOD)
        Me.tbpMOD.Controls.Add(Me.pnlMOD)
        Me.tbpMOD.Key = "MOD"
        Me.tbpMOD.Location = New System.Drawing.Point(1, 21)
        Me.tbpMOD.Name = "tbpMOD"
        Me.tbpMOD.Size = New System.Drawing.Size(774, 251)
        Me.tbpMOD.TabStop = True
        Me.tbpMOD.Text = "Mano de Obra"
        Me.tbpMOD.Visible = False
        '
        'GrdMOD
        '
        Me.GrdMOD.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperario")}))})
        GridEXLayoutData2.Instance = CType(resources.GetObject("GrdMOD_DesignTimeLayout_Reference_0.Instance"), Object)
        GrdMOD_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayoutData2})
        GrdMOD_DesignTimeLayout.LayoutString = resources.GetString("GrdMOD_DesignTimeLayout.LayoutString")
        Me.GrdMOD.DesignTimeLayout = GrdMOD_DesignTimeLayout
        Me.GrdMOD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdMOD.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdMOD.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdMOD.EntityName = "BdgTipoOperacionMod"
        Me.GrdMOD.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdMOD.Location = New System.Drawing.Point(0, 85)
        Me.GrdMOD.Name = "GrdMOD"
        Me.GrdMOD.PrimaryDataFields = "IDTipoOperacion"
        Me.GrdMOD.SecondaryDataFields = "IDTipoOperacion"
        Me.GrdMOD.Size = New System.Drawing.Size(774, 166)
        Me.GrdMOD.TabIndex = 21
        Me.GrdMOD.ViewName = "frmBdgTipoOperacionMod"
        '
        'pnlMOD
        '
        Me.pnlMOD.Controls.Add(Me.FrmImputacionesGlobalesMOD)
        Me.pnlMOD.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMOD.Location = New System.Drawing.Point(0, 0)
        Me.pnlMOD.Name = "pnlMOD"
        Me.pnlMOD.size = New System.Drawing.Size(774, 85)
        Me.pnlMOD.TabIndex = 18
        '
        'FrmImputacionesGlobalesMOD
        '
        Me.FrmImputacionesGlobalesMOD.Controls.Add(Me.chkImputacionPrevMod)
        Me.FrmImputacionesGlobalesMOD.Controls.Add(Me.chkImputacionRealMod)
        Me.FrmImputacionesGlobalesMOD.Location = New System.Drawing.Point(10, 3)
        Me.FrmImputacionesGlobalesMOD.Name = "FrmImputacionesGlobalesMOD"
        Me.FrmImputacionesGlobalesMOD.Size = New System.Drawing.Size(160, 76)
        Me.FrmImputacionesGlobalesMOD.TabIndex = 21
        Me.FrmImputacionesGlobalesMOD.TabStop = False
        Me.FrmImputacionesGlobalesMOD.Text = "Imputaciones Globales"
        '
        'chkImputacionPrevMod
        '
        Me.TryDataBinding(Me.chkImputacionPrevMod, New System.Windows.Forms.Binding("BindableValue", Me, "ImputacionPrevMod", True))
        Me.chkImputacionPrevMod.Location = New System.Drawing.Point(6, 20)
        Me.chkImputacionPrevMod.Name = "chkImputacionPrevMod"
        Me.chkImputacionPrevMod.Size = New System.Drawing.Size(97, 23)
        Me.chkImputacionPrevMod.TabIndex = 19
        Me.chkImputacionPrevMod.Text = "Planificadas"
        '
        'chkImputacionRealMod
        '
        Me.TryDataBinding(Me.chkImputacionRealMod, New System.Windows.Forms.Binding("BindableValue", Me, "ImputacionRealMod", True))
        Me.chkImputacionRealMod.Location = New System.Drawing.Point(6, 49)
        Me.chkImputacionRealMod.Name = "chkImputacionRealMod"
        Me.chkImputacionRealMod.Size = New System.Drawing.Size(73, 23)
        Me.chkImputacionRealMod.TabIndex = 20
        Me.chkImputacionRealMod.Text = "Reales"
        '
        'tbpVarios
        '
        Me.tbpVarios.Controls.Add(Me.GrdVarios)
        Me.tbpVarios.Controls.Add(Me.pnlVarios)
        Me.tbpVarios.Key = "Varios"
        Me.tbpVarios.Location = New System.Drawing.Point(1, 21)
        Me.tbpVarios.Name = "tbpVarios"
        Me.tbpVarios.Size = New System.Drawing.Size(774, 251)
        Me.tbpVarios.TabStop = True
        Me.tbpVarios.Text = "Varios"
        Me.tbpVarios.Visible = False
        '
        'GrdVarios
        '
        Me.GrdVarios.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDVarios", "Varios", "IDVarios", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescVarios", "DescVarios")}))})
        GrdVarios_DesignTimeLayout.LayoutString = resources.GetString("GrdVarios_DesignTimeLayout.LayoutString")
        Me.GrdVarios.DesignTimeLayout = GrdVarios_DesignTimeLayout
        Me.GrdVarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdVarios.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdVarios.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdVarios.EntityName = "BdgTipoOperacionVarios"
        Me.GrdVarios.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdVarios.Location = New System.Drawing.Point(0, 83)
        Me.GrdVarios.Name = "GrdVarios"
        Me.GrdVarios.PrimaryDataFields = "IDTipoOperacion"
        Me.GrdVarios.SecondaryDataFields = "IDTipoOperacion"
        Me.GrdVarios.Size = New System.Drawing.Size(774, 168)
        Me.GrdVarios.TabIndex = 25
        Me.GrdVarios.ViewName = "tbBdgTipoOperacionVarios"
        '
        'pnlVarios
        '
        Me.pnlVarios.Controls.Add(Me.FrmImputacionesGlobalesVarios)
        Me.pnlVarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVarios.Location = New System.Drawing.Point(0, 0)
        Me.pnlVarios.Name = "pnlVarios"
        Me.pnlVarios.size = New System.Drawing.Size(774, 83)
        Me.pnlVarios.TabIndex = 22
        '
        'FrmImputacionesGlobalesVarios
        '
        Me.FrmImputacionesGlobalesVarios.Controls.Add(Me.chbImputacionPrevVarios)
        Me.FrmImputacionesGlobalesVarios.Controls.Add(Me.chkImputacionRealVarios)
        Me.FrmImputacionesGlobalesVarios.Location = New System.Drawing.Point(10, 3)
        Me.FrmImputacionesGlobalesVarios.Name = "FrmImputacionesGlobalesVarios"
        Me.FrmImputacionesGlobalesVarios.Size = New System.Drawing.Size(155, 75)
        Me.FrmImputacionesGlobalesVarios.TabIndex = 25
        Me.FrmImputacionesGlobalesVarios.TabStop = False
        Me.FrmImputacionesGlobalesVarios.Text = "Imputaciones Globales"
        '
        'chbImputacionPrevVarios
        '
        Me.TryDataBinding(Me.chbImputacionPrevVarios, New System.Windows.Forms.Binding("BindableValue", Me, "ImputacionPrevVarios", True))
        Me.chbImputacionPrevVarios.Location = New System.Drawing.Point(6, 20)
        Me.chbImputacionPrevVarios.Name = "chbImputacionPrevVarios"
        Me.chbImputacionPrevVarios.Size = New System.Drawing.Size(102, 23)
        Me.chbImputacionPrevVarios.TabIndex = 23
        Me.chbImputacionPrevVarios.Text = "Planificadas"
        '
        'chkImputacionRealVarios
        '
        Me.TryDataBinding(Me.chkImputacionRealVarios, New System.Windows.Forms.Binding("BindableValue", Me, "ImputacionRealVarios", True))
        Me.chkImputacionRealVarios.Location = New System.Drawing.Point(6, 49)
        Me.chkImputacionRealVarios.Name = "chkImputacionRealVarios"
        Me.chkImputacionRealVarios.Size = New System.Drawing.Size(79, 23)
        Me.chkImputacionRealVarios.TabIndex = 24
        Me.chkImputacionRealVarios.Text = "Reales"
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.GrdRepartoCoste)
        Me.UiTabPage1.Key = "RepartoCoste"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(774, 214)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Reparto de Coste"
        '
        'GrdRepartoCoste
        '
        Me.GrdRepartoCoste.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipo", "TipoArticulo", "IDTipo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipo", "DescTipo")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFamilia", "Familia", "IDFamilia", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFamilia", "DescFamilia")}))})
        GrdRepartoCoste_DesignTimeLayout.LayoutString = resources.GetString("GrdRepartoCoste_DesignTimeLayout.LayoutString")
        Me.GrdRepartoCoste.DesignTimeLayout = GrdRepartoCoste_DesignTimeLayout
        Me.GrdRepartoCoste.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdRepartoCoste.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdRepartoCoste.EntityName = "BdgTipoOperacionRepartoCoste"
        Me.GrdRepartoCoste.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdRepartoCoste.Location = New System.Drawing.Point(0, 0)
        Me.GrdRepartoCoste.Name = "GrdRepartoCoste"
        Me.GrdRepartoCoste.PrimaryDataFields = "IDTipoOperacion"
        Me.GrdRepartoCoste.SecondaryDataFields = "IDTipoOperacion"
        Me.GrdRepartoCoste.Size = New System.Drawing.Size(774, 214)
        Me.GrdRepartoCoste.TabIndex = 14
        Me.GrdRepartoCoste.ViewName = "frmBdgTipoOperacionRepartoCoste"
        '
        'BdgTipoOperacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(784, 630)
        Me.CreateTransaction = True
        Me.EntityName = "BdgTipoOperacion"
        Me.Name = "BdgTipoOperacion"
        Me.NavigationFields = "IDTipoOperacion"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.IDTipoOperacion})
        Me.ViewName = "tbBdgTipoOperacion"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.frameOpciones.ResumeLayout(False)
        Me.frameProduccion.ResumeLayout(False)
        Me.frameProduccion.PerformLayout()
        Me.frameMermaVino.ResumeLayout(False)
        Me.frameMermaVino.PerformLayout()
        Me.frameVarios.ResumeLayout(False)
        Me.frameVarios.PerformLayout()
        CType(Me.IDAnalisis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IDEstadoVino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frameMovimiento.ResumeLayout(False)
        Me.frameMovimiento.PerformLayout()
        CType(Me.TipoMovimiento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TipoOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TipoDestino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frameTipoOperacion.ResumeLayout(False)
        Me.frameTipoOperacion.PerformLayout()
        CType(Me.tabs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabs.ResumeLayout(False)
        Me.tbpMateriales.ResumeLayout(False)
        CType(Me.GrdMateriales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMateriales.ResumeLayout(False)
        Me.FrmImputacionGlobalMateriales.ResumeLayout(False)
        Me.tbpMaquinas.ResumeLayout(False)
        CType(Me.GrdCentros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnCentros.ResumeLayout(False)
        Me.FrmImputacionesGlobalesCentros.ResumeLayout(False)
        Me.tbpMOD.ResumeLayout(False)
        CType(Me.GrdMOD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMOD.ResumeLayout(False)
        Me.FrmImputacionesGlobalesMOD.ResumeLayout(False)
        Me.tbpVarios.ResumeLayout(False)
        CType(Me.GrdVarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVarios.ResumeLayout(False)
        Me.FrmImputacionesGlobalesVarios.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        CType(Me.GrdRepartoCoste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
