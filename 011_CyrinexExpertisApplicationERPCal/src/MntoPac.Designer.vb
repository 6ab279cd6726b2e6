<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoPac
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents PAceptacionGridArriba As System.Windows.Forms.Panel
    Friend WithEvents PAceptacionGridAbajo As System.Windows.Forms.Panel
    Friend WithEvents TbcLineas As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents GridPacRevision As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridPacEquipo As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlEquipo As System.Windows.Forms.Panel
    Friend WithEvents LblJefeEquipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblJefeEquipo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvJefeEquipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FrmObjetivos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridPacObjetivo As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlObjetivos As System.Windows.Forms.Panel
    Friend WithEvents FrmPartidas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridPacDatosPartida As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlDatosPartida As System.Windows.Forms.Panel
    Friend WithEvents LblDatosPartida As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ChkPLanoCliente As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents GridPacCotasCriticas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridPacElementoLinea As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridPacAceptacion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridObjetivo As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TxtNumOferta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ChkPedidoOferta As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblEdicionPlano As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtEdicionPlano As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ChkSeguridad As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkReglamentacion As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents LblQAnualPrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaMuestra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaMuestra As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblNPac As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CntPac As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents LblOfertaComercial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOfertaComercial As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents NtbQAnualPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TbpPacRevision As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TbpPacEquipo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TbpPacDatosPartida As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TbpPacCotasCriticas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TbpPacElementoLinea As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TbpPacAceptacion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents ULblArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents PnlCabecera As System.Windows.Forms.Panel
    Friend WithEvents PnlGridEquipo As System.Windows.Forms.Panel
    Friend WithEvents PnlGridObjetivos As System.Windows.Forms.Panel
    Friend WithEvents PnlGridDatosPartida As System.Windows.Forms.Panel
    Friend WithEvents PnlTab As System.Windows.Forms.Panel
    Friend WithEvents LblObjetivos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ULblOfertaComercial As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridPacRevision_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPac))
        Dim GridPacEquipo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridPacObjetivo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridPacDatosPartida_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridPacCotasCriticas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridPacElementoLinea_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridPacElementoLinea_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridPacAceptacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridObjetivo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.TbcLineas = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TbpPacRevision = New Janus.Windows.UI.Tab.UITabPage
        Me.GridPacRevision = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TbpPacEquipo = New Janus.Windows.UI.Tab.UITabPage
        Me.PnlGridEquipo = New System.Windows.Forms.Panel
        Me.GridPacEquipo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlEquipo = New System.Windows.Forms.Panel
        Me.LblJefeEquipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblJefeEquipo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvJefeEquipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TbpPacDatosPartida = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmObjetivos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlGridObjetivos = New System.Windows.Forms.Panel
        Me.GridPacObjetivo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlObjetivos = New System.Windows.Forms.Panel
        Me.LblObjetivos = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmPartidas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlGridDatosPartida = New System.Windows.Forms.Panel
        Me.GridPacDatosPartida = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlDatosPartida = New System.Windows.Forms.Panel
        Me.LblDatosPartida = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkPLanoCliente = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TbpPacCotasCriticas = New Janus.Windows.UI.Tab.UITabPage
        Me.GridPacCotasCriticas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TbpPacElementoLinea = New Janus.Windows.UI.Tab.UITabPage
        Me.GridPacElementoLinea = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TbpPacAceptacion = New Janus.Windows.UI.Tab.UITabPage
        Me.PAceptacionGridAbajo = New System.Windows.Forms.Panel
        Me.GridPacAceptacion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PAceptacionGridArriba = New System.Windows.Forms.Panel
        Me.GridObjetivo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlCabecera = New System.Windows.Forms.Panel
        Me.TxtNumOferta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ChkPedidoOferta = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblEdicionPlano = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtEdicionPlano = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ChkSeguridad = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkReglamentacion = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblQAnualPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaMuestra = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaMuestra = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNPac = New Cyrinex.Expertis.Engine.UI.Label
        Me.CntPac = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.LblOfertaComercial = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblOfertaComercial = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvOfertaComercial = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.NtbQAnualPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.PnlTab = New System.Windows.Forms.Panel
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.TbcLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbcLineas.SuspendLayout()
        Me.TbpPacRevision.SuspendLayout()
        CType(Me.GridPacRevision, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbpPacEquipo.SuspendLayout()
        Me.PnlGridEquipo.SuspendLayout()
        CType(Me.GridPacEquipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlEquipo.SuspendLayout()
        Me.TbpPacDatosPartida.SuspendLayout()
        Me.FrmObjetivos.SuspendLayout()
        Me.PnlGridObjetivos.SuspendLayout()
        CType(Me.GridPacObjetivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlObjetivos.SuspendLayout()
        Me.FrmPartidas.SuspendLayout()
        Me.PnlGridDatosPartida.SuspendLayout()
        CType(Me.GridPacDatosPartida, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDatosPartida.SuspendLayout()
        Me.TbpPacCotasCriticas.SuspendLayout()
        CType(Me.GridPacCotasCriticas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbpPacElementoLinea.SuspendLayout()
        CType(Me.GridPacElementoLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbpPacAceptacion.SuspendLayout()
        Me.PAceptacionGridAbajo.SuspendLayout()
        CType(Me.GridPacAceptacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PAceptacionGridArriba.SuspendLayout()
        CType(Me.GridObjetivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCabecera.SuspendLayout()
        Me.PnlTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'Duplicate
        '
        Me.Duplicate.Enabled = Janus.Windows.UI.InheritableBoolean.True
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
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Ok
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PnlTab)
        Me.MainPanel.Controls.Add(Me.PnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(688, 476)
        '
        'TbcLineas
        '
        Me.TbcLineas.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TbcLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbcLineas.Location = New System.Drawing.Point(0, 0)
        Me.TbcLineas.Name = "TbcLineas"
        Me.TbcLineas.Size = New System.Drawing.Size(688, 340)
        Me.TbcLineas.TabIndex = 0
        Me.TbcLineas.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TbpPacRevision, Me.TbpPacEquipo, Me.TbpPacDatosPartida, Me.TbpPacCotasCriticas, Me.TbpPacElementoLinea, Me.TbpPacAceptacion})
        Me.TbcLineas.Text = "Aceptación"
        Me.TbcLineas.UseThemes = True
        '
        'TbpPacRevision
        '
        Me.TbpPacRevision.Controls.Add(Me.GridPacRevision)
        Me.TbpPacRevision.Key = "PacRevision"
        Me.TbpPacRevision.Location = New System.Drawing.Point(1, 21)
        Me.TbpPacRevision.Name = "TbpPacRevision"
        Me.TbpPacRevision.Size = New System.Drawing.Size(686, 318)
        Me.TbpPacRevision.TabStop = True
        Me.TbpPacRevision.Text = "Fechas Revisión"
        '
        'GridPacRevision
        '
        GridPacRevision_DesignTimeLayout.LayoutString = resources.GetString("GridPacRevision_DesignTimeLayout.LayoutString")
        Me.GridPacRevision.DesignTimeLayout = GridPacRevision_DesignTimeLayout
        Me.GridPacRevision.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPacRevision.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPacRevision.EntityName = "PacRevision"
        Me.GridPacRevision.KeyField = "IDPacRevision"
        Me.GridPacRevision.Location = New System.Drawing.Point(0, 0)
        Me.GridPacRevision.Name = "GridPacRevision"
        Me.GridPacRevision.PrimaryDataFields = "IDPac"
        Me.GridPacRevision.SecondaryDataFields = "IDPac"
        Me.GridPacRevision.Size = New System.Drawing.Size(686, 318)
        Me.GridPacRevision.TabIndex = 12
        Me.GridPacRevision.ViewName = "tbPacRevision"
        '
        'TbpPacEquipo
        '
        Me.TbpPacEquipo.Controls.Add(Me.PnlGridEquipo)
        Me.TbpPacEquipo.Controls.Add(Me.PnlEquipo)
        Me.TbpPacEquipo.Key = "PacEquipo"
        Me.TbpPacEquipo.Location = New System.Drawing.Point(1, 21)
        Me.TbpPacEquipo.Name = "TbpPacEquipo"
        Me.TbpPacEquipo.Size = New System.Drawing.Size(686, 318)
        Me.TbpPacEquipo.TabStop = True
        Me.TbpPacEquipo.Text = "Equipo Trabajo"
        '
        'PnlGridEquipo
        '
        Me.PnlGridEquipo.Controls.Add(Me.GridPacEquipo)
        Me.PnlGridEquipo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlGridEquipo.Location = New System.Drawing.Point(0, 40)
        Me.PnlGridEquipo.Name = "PnlGridEquipo"
        Me.PnlGridEquipo.Size = New System.Drawing.Size(686, 278)
        Me.PnlGridEquipo.TabIndex = 21
        '
        'GridPacEquipo
        '
        Me.GridPacEquipo.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCargo", "Cargo", "IDCargo", "tbMaestroCargo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUsuario", "Operario", "IDUsuario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperario")}), "tbMaestroOperario")})
        GridPacEquipo_DesignTimeLayout.LayoutString = resources.GetString("GridPacEquipo_DesignTimeLayout.LayoutString")
        Me.GridPacEquipo.DesignTimeLayout = GridPacEquipo_DesignTimeLayout
        Me.GridPacEquipo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPacEquipo.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridPacEquipo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPacEquipo.EntityName = "PacEquipo"
        Me.GridPacEquipo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridPacEquipo.KeyField = "IDPacEquipo"
        Me.GridPacEquipo.Location = New System.Drawing.Point(0, 0)
        Me.GridPacEquipo.Name = "GridPacEquipo"
        Me.GridPacEquipo.PrimaryDataFields = "IDPac"
        Me.GridPacEquipo.SecondaryDataFields = "IDPac"
        Me.GridPacEquipo.Size = New System.Drawing.Size(686, 278)
        Me.GridPacEquipo.TabIndex = 10
        Me.GridPacEquipo.ViewName = "VFrmPacEquipoTrabajo"
        '
        'PnlEquipo
        '
        Me.PnlEquipo.Controls.Add(Me.LblJefeEquipo)
        Me.PnlEquipo.Controls.Add(Me.ULblJefeEquipo)
        Me.PnlEquipo.Controls.Add(Me.AdvJefeEquipo)
        Me.PnlEquipo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlEquipo.Location = New System.Drawing.Point(0, 0)
        Me.PnlEquipo.Name = "PnlEquipo"
        Me.PnlEquipo.Size = New System.Drawing.Size(686, 40)
        Me.PnlEquipo.TabIndex = 20
        '
        'LblJefeEquipo
        '
        Me.LblJefeEquipo.Location = New System.Drawing.Point(51, 8)
        Me.LblJefeEquipo.Name = "LblJefeEquipo"
        Me.LblJefeEquipo.Size = New System.Drawing.Size(90, 13)
        Me.LblJefeEquipo.TabIndex = 20
        Me.LblJefeEquipo.Text = "Jefe de Equipo"
        Me.LblJefeEquipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblJefeEquipo
        '
        Me.TryDataBinding(Me.ULblJefeEquipo, New System.Windows.Forms.Binding("Text", Me.AdvJefeEquipo, "DescResponsable", True))
        Me.ULblJefeEquipo.Location = New System.Drawing.Point(275, 8)
        Me.ULblJefeEquipo.Name = "ULblJefeEquipo"
        Me.ULblJefeEquipo.Size = New System.Drawing.Size(360, 21)
        Me.ULblJefeEquipo.TabIndex = 21
        Me.ULblJefeEquipo.UseMnemonic = False
        '
        'AdvJefeEquipo
        '
        Me.TryDataBinding(Me.AdvJefeEquipo, New System.Windows.Forms.Binding("Text", Me, "IDUsuarioRE", True))
        Me.AdvJefeEquipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvJefeEquipo.EntityName = "Responsable"
        Me.AdvJefeEquipo.Location = New System.Drawing.Point(147, 8)
        Me.AdvJefeEquipo.Name = "AdvJefeEquipo"
        Me.AdvJefeEquipo.PrimaryDataFields = "IDUsuarioRE"
        Me.AdvJefeEquipo.SecondaryDataFields = "IDResponsable"
        Me.AdvJefeEquipo.Size = New System.Drawing.Size(120, 23)
        Me.AdvJefeEquipo.TabIndex = 22
        Me.AdvJefeEquipo.ViewName = "tbMaestroResponsable"
        '
        'TbpPacDatosPartida
        '
        Me.TbpPacDatosPartida.Controls.Add(Me.FrmObjetivos)
        Me.TbpPacDatosPartida.Controls.Add(Me.FrmPartidas)
        Me.TbpPacDatosPartida.Key = "PacDatosPartida"
        Me.TbpPacDatosPartida.Location = New System.Drawing.Point(1, 21)
        Me.TbpPacDatosPartida.Name = "TbpPacDatosPartida"
        Me.TbpPacDatosPartida.Size = New System.Drawing.Size(686, 318)
        Me.TbpPacDatosPartida.TabStop = True
        Me.TbpPacDatosPartida.Text = "Datos Partida y Objetivos"
        '
        'FrmObjetivos
        '
        Me.FrmObjetivos.Controls.Add(Me.PnlGridObjetivos)
        Me.FrmObjetivos.Controls.Add(Me.PnlObjetivos)
        Me.FrmObjetivos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmObjetivos.Location = New System.Drawing.Point(275, 0)
        Me.FrmObjetivos.Name = "FrmObjetivos"
        Me.FrmObjetivos.Size = New System.Drawing.Size(411, 318)
        Me.FrmObjetivos.TabIndex = 17
        Me.FrmObjetivos.TabStop = False
        '
        'PnlGridObjetivos
        '
        Me.PnlGridObjetivos.Controls.Add(Me.GridPacObjetivo)
        Me.PnlGridObjetivos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlGridObjetivos.Location = New System.Drawing.Point(3, 80)
        Me.PnlGridObjetivos.Name = "PnlGridObjetivos"
        Me.PnlGridObjetivos.Size = New System.Drawing.Size(405, 235)
        Me.PnlGridObjetivos.TabIndex = 19
        '
        'GridPacObjetivo
        '
        GridPacObjetivo_DesignTimeLayout.LayoutString = resources.GetString("GridPacObjetivo_DesignTimeLayout.LayoutString")
        Me.GridPacObjetivo.DesignTimeLayout = GridPacObjetivo_DesignTimeLayout
        Me.GridPacObjetivo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPacObjetivo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPacObjetivo.EntityName = "PacObjetivo"
        Me.GridPacObjetivo.KeyField = "IDPacObjetivo"
        Me.GridPacObjetivo.Location = New System.Drawing.Point(0, 0)
        Me.GridPacObjetivo.Name = "GridPacObjetivo"
        Me.GridPacObjetivo.PrimaryDataFields = "IDPac"
        Me.GridPacObjetivo.SecondaryDataFields = "IDPac"
        Me.GridPacObjetivo.Size = New System.Drawing.Size(405, 235)
        Me.GridPacObjetivo.TabIndex = 16
        Me.GridPacObjetivo.ViewName = "tbPacObjetivo"
        '
        'PnlObjetivos
        '
        Me.PnlObjetivos.Controls.Add(Me.LblObjetivos)
        Me.PnlObjetivos.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlObjetivos.Location = New System.Drawing.Point(3, 17)
        Me.PnlObjetivos.Name = "PnlObjetivos"
        Me.PnlObjetivos.Size = New System.Drawing.Size(405, 63)
        Me.PnlObjetivos.TabIndex = 18
        '
        'LblObjetivos
        '
        Me.LblObjetivos.Location = New System.Drawing.Point(8, 12)
        Me.LblObjetivos.Name = "LblObjetivos"
        Me.LblObjetivos.Size = New System.Drawing.Size(73, 13)
        Me.LblObjetivos.TabIndex = 17
        Me.LblObjetivos.Text = "OBJETIVOS"
        Me.LblObjetivos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmPartidas
        '
        Me.FrmPartidas.Controls.Add(Me.PnlGridDatosPartida)
        Me.FrmPartidas.Controls.Add(Me.PnlDatosPartida)
        Me.FrmPartidas.Dock = System.Windows.Forms.DockStyle.Left
        Me.FrmPartidas.Location = New System.Drawing.Point(0, 0)
        Me.FrmPartidas.Name = "FrmPartidas"
        Me.FrmPartidas.Size = New System.Drawing.Size(275, 318)
        Me.FrmPartidas.TabIndex = 15
        Me.FrmPartidas.TabStop = False
        '
        'PnlGridDatosPartida
        '
        Me.PnlGridDatosPartida.Controls.Add(Me.GridPacDatosPartida)
        Me.PnlGridDatosPartida.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlGridDatosPartida.Location = New System.Drawing.Point(3, 80)
        Me.PnlGridDatosPartida.Name = "PnlGridDatosPartida"
        Me.PnlGridDatosPartida.Size = New System.Drawing.Size(269, 235)
        Me.PnlGridDatosPartida.TabIndex = 16
        '
        'GridPacDatosPartida
        '
        GridPacDatosPartida_DesignTimeLayout.LayoutString = resources.GetString("GridPacDatosPartida_DesignTimeLayout.LayoutString")
        Me.GridPacDatosPartida.DesignTimeLayout = GridPacDatosPartida_DesignTimeLayout
        Me.GridPacDatosPartida.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPacDatosPartida.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPacDatosPartida.EntityName = "PacDatosPartida"
        Me.GridPacDatosPartida.KeyField = "IDPacDatosPartida"
        Me.GridPacDatosPartida.Location = New System.Drawing.Point(0, 0)
        Me.GridPacDatosPartida.Name = "GridPacDatosPartida"
        Me.GridPacDatosPartida.PrimaryDataFields = "IDPac"
        Me.GridPacDatosPartida.SecondaryDataFields = "IDPac"
        Me.GridPacDatosPartida.Size = New System.Drawing.Size(269, 235)
        Me.GridPacDatosPartida.TabIndex = 6
        Me.GridPacDatosPartida.ViewName = "tbPacDatosPartida"
        '
        'PnlDatosPartida
        '
        Me.PnlDatosPartida.Controls.Add(Me.LblDatosPartida)
        Me.PnlDatosPartida.Controls.Add(Me.ChkPLanoCliente)
        Me.PnlDatosPartida.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDatosPartida.Location = New System.Drawing.Point(3, 17)
        Me.PnlDatosPartida.Name = "PnlDatosPartida"
        Me.PnlDatosPartida.Size = New System.Drawing.Size(269, 63)
        Me.PnlDatosPartida.TabIndex = 15
        '
        'LblDatosPartida
        '
        Me.LblDatosPartida.Location = New System.Drawing.Point(8, 8)
        Me.LblDatosPartida.Name = "LblDatosPartida"
        Me.LblDatosPartida.Size = New System.Drawing.Size(123, 13)
        Me.LblDatosPartida.TabIndex = 18
        Me.LblDatosPartida.Text = "DATOS DE PARTIDA"
        Me.LblDatosPartida.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkPLanoCliente
        '
        Me.TryDataBinding(Me.ChkPLanoCliente, New System.Windows.Forms.Binding("BindableValue", Me, "PlanoCliente", True))
        Me.ChkPLanoCliente.Location = New System.Drawing.Point(8, 32)
        Me.ChkPLanoCliente.Name = "ChkPLanoCliente"
        Me.ChkPLanoCliente.Size = New System.Drawing.Size(128, 24)
        Me.ChkPLanoCliente.TabIndex = 14
        Me.ChkPLanoCliente.Text = "Plano del Cliente"
        '
        'TbpPacCotasCriticas
        '
        Me.TbpPacCotasCriticas.Controls.Add(Me.GridPacCotasCriticas)
        Me.TbpPacCotasCriticas.Key = "PacCotasCriticas"
        Me.TbpPacCotasCriticas.Location = New System.Drawing.Point(1, 21)
        Me.TbpPacCotasCriticas.Name = "TbpPacCotasCriticas"
        Me.TbpPacCotasCriticas.Size = New System.Drawing.Size(686, 318)
        Me.TbpPacCotasCriticas.TabStop = True
        Me.TbpPacCotasCriticas.Text = "Cotas Criticas"
        '
        'GridPacCotasCriticas
        '
        GridPacCotasCriticas_DesignTimeLayout.LayoutString = resources.GetString("GridPacCotasCriticas_DesignTimeLayout.LayoutString")
        Me.GridPacCotasCriticas.DesignTimeLayout = GridPacCotasCriticas_DesignTimeLayout
        Me.GridPacCotasCriticas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPacCotasCriticas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPacCotasCriticas.EntityName = "PacCotasCriticas"
        Me.GridPacCotasCriticas.KeyField = "IDPacCotasCriticas"
        Me.GridPacCotasCriticas.Location = New System.Drawing.Point(0, 0)
        Me.GridPacCotasCriticas.Name = "GridPacCotasCriticas"
        Me.GridPacCotasCriticas.PrimaryDataFields = "IDPac"
        Me.GridPacCotasCriticas.SecondaryDataFields = "IDPac"
        Me.GridPacCotasCriticas.Size = New System.Drawing.Size(686, 318)
        Me.GridPacCotasCriticas.TabIndex = 4
        Me.GridPacCotasCriticas.ViewName = "tbPacCotasCriticas"
        '
        'TbpPacElementoLinea
        '
        Me.TbpPacElementoLinea.Controls.Add(Me.GridPacElementoLinea)
        Me.TbpPacElementoLinea.Key = "PacElementosLinea"
        Me.TbpPacElementoLinea.Location = New System.Drawing.Point(1, 21)
        Me.TbpPacElementoLinea.Name = "TbpPacElementoLinea"
        Me.TbpPacElementoLinea.Size = New System.Drawing.Size(686, 318)
        Me.TbpPacElementoLinea.TabStop = True
        Me.TbpPacElementoLinea.Text = "Elementos"
        '
        'GridPacElementoLinea
        '
        Me.GridPacElementoLinea.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPacElemento", "PacElemento", "IDPacElemento", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescPacElemento", "DescElemento")}), "tbPacElemento"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDResponsable", "Responsable", "IDResponsable", "tbMaestroResponsable")})
        GridPacElementoLinea_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridPacElementoLinea_DesignTimeLayout_Reference_0.Instance"), Object)
        GridPacElementoLinea_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridPacElementoLinea_DesignTimeLayout_Reference_0})
        GridPacElementoLinea_DesignTimeLayout.LayoutString = resources.GetString("GridPacElementoLinea_DesignTimeLayout.LayoutString")
        Me.GridPacElementoLinea.DesignTimeLayout = GridPacElementoLinea_DesignTimeLayout
        Me.GridPacElementoLinea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPacElementoLinea.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPacElementoLinea.EntityName = "PacElementoLinea"
        Me.GridPacElementoLinea.ImageList = Me.ImageList1
        Me.GridPacElementoLinea.KeyField = "IDPacElementoLinea"
        Me.GridPacElementoLinea.Location = New System.Drawing.Point(0, 0)
        Me.GridPacElementoLinea.Name = "GridPacElementoLinea"
        Me.GridPacElementoLinea.PrimaryDataFields = "IDPac"
        Me.GridPacElementoLinea.SecondaryDataFields = "IDPac"
        Me.GridPacElementoLinea.Size = New System.Drawing.Size(686, 318)
        Me.GridPacElementoLinea.TabIndex = 8
        Me.GridPacElementoLinea.ViewName = "VfrmPacElementoLinea"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(1, "media_play_green.ico")
        '
        'TbpPacAceptacion
        '
        Me.TbpPacAceptacion.Controls.Add(Me.PAceptacionGridAbajo)
        Me.TbpPacAceptacion.Controls.Add(Me.PAceptacionGridArriba)
        Me.TbpPacAceptacion.Key = "PacAceptacion"
        Me.TbpPacAceptacion.Location = New System.Drawing.Point(1, 21)
        Me.TbpPacAceptacion.Name = "TbpPacAceptacion"
        Me.TbpPacAceptacion.Size = New System.Drawing.Size(686, 318)
        Me.TbpPacAceptacion.TabStop = True
        Me.TbpPacAceptacion.Text = "Aceptación"
        '
        'PAceptacionGridAbajo
        '
        Me.PAceptacionGridAbajo.Controls.Add(Me.GridPacAceptacion)
        Me.PAceptacionGridAbajo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PAceptacionGridAbajo.Location = New System.Drawing.Point(0, 120)
        Me.PAceptacionGridAbajo.Name = "PAceptacionGridAbajo"
        Me.PAceptacionGridAbajo.Size = New System.Drawing.Size(686, 198)
        Me.PAceptacionGridAbajo.TabIndex = 36
        '
        'GridPacAceptacion
        '
        GridPacAceptacion_DesignTimeLayout.LayoutString = resources.GetString("GridPacAceptacion_DesignTimeLayout.LayoutString")
        Me.GridPacAceptacion.DesignTimeLayout = GridPacAceptacion_DesignTimeLayout
        Me.GridPacAceptacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPacAceptacion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPacAceptacion.EntityName = "PacAceptacion"
        Me.GridPacAceptacion.KeyField = "IDPacAceptacion"
        Me.GridPacAceptacion.Location = New System.Drawing.Point(0, 0)
        Me.GridPacAceptacion.Name = "GridPacAceptacion"
        Me.GridPacAceptacion.PrimaryDataFields = "IDPac"
        Me.GridPacAceptacion.SecondaryDataFields = "IDPac"
        Me.GridPacAceptacion.Size = New System.Drawing.Size(686, 198)
        Me.GridPacAceptacion.TabIndex = 2
        Me.GridPacAceptacion.ViewName = "tbPacAceptacion"
        '
        'PAceptacionGridArriba
        '
        Me.PAceptacionGridArriba.Controls.Add(Me.GridObjetivo)
        Me.PAceptacionGridArriba.Dock = System.Windows.Forms.DockStyle.Top
        Me.PAceptacionGridArriba.Location = New System.Drawing.Point(0, 0)
        Me.PAceptacionGridArriba.Name = "PAceptacionGridArriba"
        Me.PAceptacionGridArriba.Size = New System.Drawing.Size(686, 120)
        Me.PAceptacionGridArriba.TabIndex = 35
        '
        'GridObjetivo
        '
        Me.GridObjetivo.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridObjetivo.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridObjetivo_DesignTimeLayout.LayoutString = resources.GetString("GridObjetivo_DesignTimeLayout.LayoutString")
        Me.GridObjetivo.DesignTimeLayout = GridObjetivo_DesignTimeLayout
        Me.GridObjetivo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridObjetivo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridObjetivo.EntityName = "PacObjetivo"
        Me.GridObjetivo.Location = New System.Drawing.Point(0, 0)
        Me.GridObjetivo.Name = "GridObjetivo"
        Me.GridObjetivo.PrimaryDataFields = "IDPac"
        Me.GridObjetivo.SecondaryDataFields = "IDPac"
        Me.GridObjetivo.Size = New System.Drawing.Size(686, 120)
        Me.GridObjetivo.TabIndex = 34
        Me.GridObjetivo.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridObjetivo.ViewName = "tbPacObjetivo"
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.TxtNumOferta)
        Me.PnlCabecera.Controls.Add(Me.ChkPedidoOferta)
        Me.PnlCabecera.Controls.Add(Me.LblArticulo)
        Me.PnlCabecera.Controls.Add(Me.ULblArticulo)
        Me.PnlCabecera.Controls.Add(Me.AdvArticulo)
        Me.PnlCabecera.Controls.Add(Me.LblFechaInicio)
        Me.PnlCabecera.Controls.Add(Me.ClbFechaInicio)
        Me.PnlCabecera.Controls.Add(Me.LblEdicionPlano)
        Me.PnlCabecera.Controls.Add(Me.TxtEdicionPlano)
        Me.PnlCabecera.Controls.Add(Me.LblCliente)
        Me.PnlCabecera.Controls.Add(Me.ULblCliente)
        Me.PnlCabecera.Controls.Add(Me.AdvCliente)
        Me.PnlCabecera.Controls.Add(Me.ChkSeguridad)
        Me.PnlCabecera.Controls.Add(Me.ChkReglamentacion)
        Me.PnlCabecera.Controls.Add(Me.LblQAnualPrev)
        Me.PnlCabecera.Controls.Add(Me.LblFechaMuestra)
        Me.PnlCabecera.Controls.Add(Me.ClbFechaMuestra)
        Me.PnlCabecera.Controls.Add(Me.LblLote)
        Me.PnlCabecera.Controls.Add(Me.TxtLote)
        Me.PnlCabecera.Controls.Add(Me.LblNPac)
        Me.PnlCabecera.Controls.Add(Me.CntPac)
        Me.PnlCabecera.Controls.Add(Me.LblOfertaComercial)
        Me.PnlCabecera.Controls.Add(Me.ULblOfertaComercial)
        Me.PnlCabecera.Controls.Add(Me.AdvOfertaComercial)
        Me.PnlCabecera.Controls.Add(Me.NtbQAnualPrev)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(688, 136)
        Me.PnlCabecera.TabIndex = 47
        '
        'TxtNumOferta
        '
        Me.TryDataBinding(Me.TxtNumOferta, New System.Windows.Forms.Binding("Text", Me, "NumOferta", True))
        Me.TxtNumOferta.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNumOferta.Location = New System.Drawing.Point(464, 0)
        Me.TxtNumOferta.Name = "TxtNumOferta"
        Me.TxtNumOferta.Size = New System.Drawing.Size(26, 21)
        Me.TxtNumOferta.TabIndex = 59
        Me.TxtNumOferta.Visible = False
        '
        'ChkPedidoOferta
        '
        Me.ChkPedidoOferta.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkPedidoOferta, New System.Windows.Forms.Binding("BindableValue", Me, "PedidoOferta", True))
        Me.ChkPedidoOferta.Location = New System.Drawing.Point(512, 32)
        Me.ChkPedidoOferta.Name = "ChkPedidoOferta"
        Me.ChkPedidoOferta.Size = New System.Drawing.Size(165, 21)
        Me.ChkPedidoOferta.TabIndex = 8
        Me.ChkPedidoOferta.Text = "Pedido según Oferta"
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(6, 32)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(68, 13)
        Me.LblArticulo.TabIndex = 60
        Me.LblArticulo.Text = "Referencia"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblArticulo
        '
        Me.TryDataBinding(Me.ULblArticulo, New System.Windows.Forms.Binding("Text", Me.AdvArticulo, "DescArticulo", True))
        Me.ULblArticulo.Location = New System.Drawing.Point(224, 30)
        Me.ULblArticulo.Name = "ULblArticulo"
        Me.ULblArticulo.Size = New System.Drawing.Size(272, 21)
        Me.ULblArticulo.TabIndex = 61
        Me.ULblArticulo.UseMnemonic = False
        '
        'AdvArticulo
        '
        Me.TryDataBinding(Me.AdvArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(100, 30)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(116, 23)
        Me.AdvArticulo.TabIndex = 1
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'LblFechaInicio
        '
        Me.LblFechaInicio.Location = New System.Drawing.Point(512, 8)
        Me.LblFechaInicio.Name = "LblFechaInicio"
        Me.LblFechaInicio.Size = New System.Drawing.Size(75, 13)
        Me.LblFechaInicio.TabIndex = 62
        Me.LblFechaInicio.Text = "Fecha Inicio"
        Me.LblFechaInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaInicio
        '
        Me.TryDataBinding(Me.ClbFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicio", True))
        Me.ClbFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicio.Location = New System.Drawing.Point(592, 8)
        Me.ClbFechaInicio.Name = "ClbFechaInicio"
        Me.ClbFechaInicio.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaInicio.TabIndex = 7
        '
        'LblEdicionPlano
        '
        Me.LblEdicionPlano.Location = New System.Drawing.Point(6, 80)
        Me.LblEdicionPlano.Name = "LblEdicionPlano"
        Me.LblEdicionPlano.Size = New System.Drawing.Size(82, 13)
        Me.LblEdicionPlano.TabIndex = 63
        Me.LblEdicionPlano.Text = "Edicion Plano"
        Me.LblEdicionPlano.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtEdicionPlano
        '
        Me.TryDataBinding(Me.TxtEdicionPlano, New System.Windows.Forms.Binding("Text", Me, "EdicionPlano", True))
        Me.TxtEdicionPlano.DisabledBackColor = System.Drawing.Color.White
        Me.TxtEdicionPlano.Location = New System.Drawing.Point(100, 78)
        Me.TxtEdicionPlano.Name = "TxtEdicionPlano"
        Me.TxtEdicionPlano.Size = New System.Drawing.Size(92, 21)
        Me.TxtEdicionPlano.TabIndex = 3
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(6, 56)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblCliente.TabIndex = 64
        Me.LblCliente.Text = "Cliente"
        Me.LblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblCliente
        '
        Me.TryDataBinding(Me.ULblCliente, New System.Windows.Forms.Binding("Text", Me.AdvCliente, "DescCliente", True))
        Me.ULblCliente.Location = New System.Drawing.Point(224, 54)
        Me.ULblCliente.Name = "ULblCliente"
        Me.ULblCliente.Size = New System.Drawing.Size(272, 21)
        Me.ULblCliente.TabIndex = 65
        Me.ULblCliente.UseMnemonic = False
        '
        'AdvCliente
        '
        Me.TryDataBinding(Me.AdvCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.AdvCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(100, 54)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.PrimaryDataFields = "IDCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(116, 23)
        Me.AdvCliente.TabIndex = 2
        Me.AdvCliente.ViewName = "tbMaestroCliente"
        '
        'ChkSeguridad
        '
        Me.ChkSeguridad.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkSeguridad, New System.Windows.Forms.Binding("BindableValue", Me, "Seguridad", True))
        Me.ChkSeguridad.Location = New System.Drawing.Point(512, 56)
        Me.ChkSeguridad.Name = "ChkSeguridad"
        Me.ChkSeguridad.Size = New System.Drawing.Size(165, 21)
        Me.ChkSeguridad.TabIndex = 9
        Me.ChkSeguridad.Text = "Pieza Seguridad"
        '
        'ChkReglamentacion
        '
        Me.ChkReglamentacion.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkReglamentacion, New System.Windows.Forms.Binding("BindableValue", Me, "Reglamentacion", True))
        Me.ChkReglamentacion.Location = New System.Drawing.Point(512, 80)
        Me.ChkReglamentacion.Name = "ChkReglamentacion"
        Me.ChkReglamentacion.Size = New System.Drawing.Size(165, 21)
        Me.ChkReglamentacion.TabIndex = 10
        Me.ChkReglamentacion.Text = "P.Reglamentacion"
        '
        'LblQAnualPrev
        '
        Me.LblQAnualPrev.Location = New System.Drawing.Point(296, 104)
        Me.LblQAnualPrev.Name = "LblQAnualPrev"
        Me.LblQAnualPrev.Size = New System.Drawing.Size(120, 13)
        Me.LblQAnualPrev.TabIndex = 66
        Me.LblQAnualPrev.Text = "Cant.Anual Prevista"
        Me.LblQAnualPrev.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaMuestra
        '
        Me.LblFechaMuestra.Location = New System.Drawing.Point(6, 104)
        Me.LblFechaMuestra.Name = "LblFechaMuestra"
        Me.LblFechaMuestra.Size = New System.Drawing.Size(108, 13)
        Me.LblFechaMuestra.TabIndex = 67
        Me.LblFechaMuestra.Text = "F.Entrega Muestra"
        Me.LblFechaMuestra.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaMuestra
        '
        Me.TryDataBinding(Me.ClbFechaMuestra, New System.Windows.Forms.Binding("BindableValue", Me, "FechaMuestra", True))
        Me.ClbFechaMuestra.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaMuestra.Location = New System.Drawing.Point(128, 104)
        Me.ClbFechaMuestra.Name = "ClbFechaMuestra"
        Me.ClbFechaMuestra.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaMuestra.TabIndex = 4
        '
        'LblLote
        '
        Me.LblLote.Location = New System.Drawing.Point(512, 104)
        Me.LblLote.Name = "LblLote"
        Me.LblLote.Size = New System.Drawing.Size(81, 13)
        Me.LblLote.TabIndex = 68
        Me.LblLote.Text = "Lote Previsto"
        Me.LblLote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtLote
        '
        Me.TryDataBinding(Me.TxtLote, New System.Windows.Forms.Binding("Text", Me, "Lote", True))
        Me.TxtLote.DisabledBackColor = System.Drawing.Color.White
        Me.TxtLote.Location = New System.Drawing.Point(608, 104)
        Me.TxtLote.Name = "TxtLote"
        Me.TxtLote.Size = New System.Drawing.Size(67, 21)
        Me.TxtLote.TabIndex = 11
        '
        'LblNPac
        '
        Me.LblNPac.Location = New System.Drawing.Point(6, 8)
        Me.LblNPac.Name = "LblNPac"
        Me.LblNPac.Size = New System.Drawing.Size(46, 13)
        Me.LblNPac.TabIndex = 69
        Me.LblNPac.Text = "Nº PAc"
        Me.LblNPac.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CntPac
        '
        Me.TryDataBinding(Me.CntPac, New System.Windows.Forms.Binding("Text", Me, "IDPac", True))
        Me.CntPac.DisabledBackColor = System.Drawing.Color.White
        Me.CntPac.Location = New System.Drawing.Point(100, 6)
        Me.CntPac.Name = "CntPac"
        Me.CntPac.Size = New System.Drawing.Size(116, 23)
        Me.CntPac.TabIndex = 0
        '
        'LblOfertaComercial
        '
        Me.LblOfertaComercial.Location = New System.Drawing.Point(224, 80)
        Me.LblOfertaComercial.Name = "LblOfertaComercial"
        Me.LblOfertaComercial.Size = New System.Drawing.Size(61, 13)
        Me.LblOfertaComercial.TabIndex = 70
        Me.LblOfertaComercial.Text = "Nº Oferta"
        Me.LblOfertaComercial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblOfertaComercial
        '
        Me.TryDataBinding(Me.ULblOfertaComercial, New System.Windows.Forms.Binding("Text", Me.AdvOfertaComercial, "DescOfertaComercial", True))
        Me.ULblOfertaComercial.Location = New System.Drawing.Point(371, 78)
        Me.ULblOfertaComercial.Name = "ULblOfertaComercial"
        Me.ULblOfertaComercial.Size = New System.Drawing.Size(125, 21)
        Me.ULblOfertaComercial.TabIndex = 71
        Me.ULblOfertaComercial.UseMnemonic = False
        '
        'AdvOfertaComercial
        '
        Me.TryDataBinding(Me.AdvOfertaComercial, New System.Windows.Forms.Binding("Text", Me, "IDOfertaComercial", True))
        Me.AdvOfertaComercial.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOfertaComercial.DisplayField = "NumOferta"
        Me.AdvOfertaComercial.EntityName = "OfertaComercialCabecera"
        Me.AdvOfertaComercial.Location = New System.Drawing.Point(288, 78)
        Me.AdvOfertaComercial.Name = "AdvOfertaComercial"
        Me.AdvOfertaComercial.PrimaryDataFields = "IDOfertaComercial"
        Me.AdvOfertaComercial.SecondaryDataFields = "IDOfertaComercial"
        Me.AdvOfertaComercial.Size = New System.Drawing.Size(80, 23)
        Me.AdvOfertaComercial.TabIndex = 5
        '
        'NtbQAnualPrev
        '
        Me.TryDataBinding(Me.NtbQAnualPrev, New System.Windows.Forms.Binding("Value", Me, "QAnualPrev", True))
        Me.NtbQAnualPrev.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQAnualPrev.Location = New System.Drawing.Point(416, 104)
        Me.NtbQAnualPrev.Name = "NtbQAnualPrev"
        Me.NtbQAnualPrev.Size = New System.Drawing.Size(80, 21)
        Me.NtbQAnualPrev.TabIndex = 6
        '
        'PnlTab
        '
        Me.PnlTab.Controls.Add(Me.TbcLineas)
        Me.PnlTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlTab.Location = New System.Drawing.Point(0, 136)
        Me.PnlTab.Name = "PnlTab"
        Me.PnlTab.Size = New System.Drawing.Size(688, 340)
        Me.PnlTab.TabIndex = 48
        '
        'MntoPac
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 549)
        Me.EntityName = "Pac"
        Me.Name = "MntoPac"
        Me.NavigationFields = "IDPac"
        Me.ViewName = "tbPac"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TbcLineas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbcLineas.ResumeLayout(False)
        Me.TbpPacRevision.ResumeLayout(False)
        CType(Me.GridPacRevision, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbpPacEquipo.ResumeLayout(False)
        Me.PnlGridEquipo.ResumeLayout(False)
        CType(Me.GridPacEquipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlEquipo.ResumeLayout(False)
        Me.PnlEquipo.PerformLayout()
        Me.TbpPacDatosPartida.ResumeLayout(False)
        Me.FrmObjetivos.ResumeLayout(False)
        Me.PnlGridObjetivos.ResumeLayout(False)
        CType(Me.GridPacObjetivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlObjetivos.ResumeLayout(False)
        Me.PnlObjetivos.PerformLayout()
        Me.FrmPartidas.ResumeLayout(False)
        Me.PnlGridDatosPartida.ResumeLayout(False)
        CType(Me.GridPacDatosPartida, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDatosPartida.ResumeLayout(False)
        Me.PnlDatosPartida.PerformLayout()
        Me.TbpPacCotasCriticas.ResumeLayout(False)
        CType(Me.GridPacCotasCriticas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbpPacElementoLinea.ResumeLayout(False)
        CType(Me.GridPacElementoLinea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbpPacAceptacion.ResumeLayout(False)
        Me.PAceptacionGridAbajo.ResumeLayout(False)
        CType(Me.GridPacAceptacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PAceptacionGridArriba.ResumeLayout(False)
        CType(Me.GridObjetivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        Me.PnlTab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
