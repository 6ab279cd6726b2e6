Partial Public Class BdgCartillista

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TspLineas As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPagepicMunicipios As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents jngMunicipio As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPagepicFincas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents jngFinca As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageVariedad As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents jngVariedad As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPagepicHistorial As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents jngHistorial As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbTipoCartillista As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiCupoCartillaPor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiDescCartillista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiTalon As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiPrecioOrigenB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiPrecioOrigenT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiIDTarifaB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiIDTarifaT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiIDGrupo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDCartillista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCupoCartillaPor As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents fwiDescCartillista As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiTalon As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiPrecioOrigenB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiPrecioOrigenT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblcfwiIDTarifaB As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiIDTarifaT As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiIDGrupo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcFwiIDProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiIDCartillista As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTipoCartillista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblExplotadorFincas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbExplotadorFincas As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advExplotadorFincas As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AltaProv As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents AltaProv1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents AltaExplotador1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents AltaExplotador As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents TxtGrupo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtTarifaT As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtTarifaB As Cyrinex.Expertis.Engine.UI.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Janus_Windows_Common_Layouts_JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column2.ButtonImage")
        Dim Janus_Windows_Common_Layouts_JanusLayoutReference2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.ButtonImage")
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCartillista))
        Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.prvtCV = New Cyrinex.Expertis.Application.ERP.Bodega.prvtCV
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TxtTarifaB = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtTarifaT = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtGrupo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblExplotadorFincas = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbExplotadorFincas = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advExplotadorFincas = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cmbTipoCartillista = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiCupoCartillaPor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiDescCartillista = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiTalon = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiPrecioOrigenB = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiPrecioOrigenT = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiIDTarifaB = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiIDTarifaT = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiIDGrupo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDCartillista = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCupoCartillaPor = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fwiDescCartillista = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiTalon = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiPrecioOrigenB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiPrecioOrigenT = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblcfwiIDTarifaB = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiIDTarifaT = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiIDGrupo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcFwiIDProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwiIDCartillista = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTipoCartillista = New Cyrinex.Expertis.Engine.UI.Label
        Me.TspLineas = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagepicHistorial = New Janus.Windows.UI.Tab.UITabPage
        Me.jngHistorial = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagepicMunicipios = New Janus.Windows.UI.Tab.UITabPage
        Me.jngMunicipio = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagepicFincas = New Janus.Windows.UI.Tab.UITabPage
        Me.jngFinca = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageVariedad = New Janus.Windows.UI.Tab.UITabPage
        Me.jngVariedad = New Cyrinex.Expertis.Engine.UI.Grid
        Me.AltaProv = New Janus.Windows.UI.CommandBars.UICommand("AltaProv")
        Me.AltaProv1 = New Janus.Windows.UI.CommandBars.UICommand("AltaProv")
        Me.AltaExplotador = New Janus.Windows.UI.CommandBars.UICommand("AltaExplotador")
        Me.AltaExplotador1 = New Janus.Windows.UI.CommandBars.UICommand("AltaExplotador")
        Me.TabPageDatosGenerales = New Janus.Windows.UI.Tab.UITabPage
        Me.frameDireccion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCifCartillista = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTelefono = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCifCartillista = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCodPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCodPostal = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.Panel1.suspendlayout()
        Me.Panel2.suspendlayout()
        CType(Me.cmbTipoCartillista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiCupoCartillaPor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TspLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TspLineas.SuspendLayout()
        Me.TabPagepicHistorial.SuspendLayout()
        CType(Me.jngHistorial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagepicMunicipios.SuspendLayout()
        CType(Me.jngMunicipio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagepicFincas.SuspendLayout()
        CType(Me.jngFinca, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageVariedad.SuspendLayout()
        CType(Me.jngVariedad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDatosGenerales.SuspendLayout()
        Me.frameDireccion.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.AltaProv1, Me.AltaExplotador1})
        Me.ToolBar.Size = New System.Drawing.Size(747, 39)
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.AltaProv, Me.AltaExplotador})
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
        Me.MainPanel.Controls.Add(Me.TspLineas)
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Size = New System.Drawing.Size(739, 546)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.prvtCV)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(739, 255)
        Me.Panel1.TabIndex = 34
        '
        'prvtCV
        '
        Me.prvtCV.AddCartillistaVendimia = False
        Me.prvtCV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.prvtCV.Enabled = False
        Me.prvtCV.LinkFields = Nothing
        Me.prvtCV.Location = New System.Drawing.Point(480, 0)
        Me.prvtCV.Name = "prvtCV"
        Me.prvtCV.ParentData = Nothing
        Me.prvtCV.ParentLinkFields = Nothing
        Me.prvtCV.Size = New System.Drawing.Size(259, 255)
        Me.prvtCV.TabIndex = 11
        Me.prvtCV.UpdateOrder = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TxtTarifaB)
        Me.Panel2.Controls.Add(Me.TxtTarifaT)
        Me.Panel2.Controls.Add(Me.TxtGrupo)
        Me.Panel2.Controls.Add(Me.lblExplotadorFincas)
        Me.Panel2.Controls.Add(Me.ulbExplotadorFincas)
        Me.Panel2.Controls.Add(Me.advExplotadorFincas)
        Me.Panel2.Controls.Add(Me.cmbTipoCartillista)
        Me.Panel2.Controls.Add(Me.lblfwiCupoCartillaPor)
        Me.Panel2.Controls.Add(Me.lblfwiDescCartillista)
        Me.Panel2.Controls.Add(Me.lblfwiTalon)
        Me.Panel2.Controls.Add(Me.lblfwiPrecioOrigenB)
        Me.Panel2.Controls.Add(Me.lblfwiPrecioOrigenT)
        Me.Panel2.Controls.Add(Me.lblfwiIDTarifaB)
        Me.Panel2.Controls.Add(Me.lblfwiIDTarifaT)
        Me.Panel2.Controls.Add(Me.lblfwiIDGrupo)
        Me.Panel2.Controls.Add(Me.lblFwiIDProveedor)
        Me.Panel2.Controls.Add(Me.lblFwiIDCartillista)
        Me.Panel2.Controls.Add(Me.fwiCupoCartillaPor)
        Me.Panel2.Controls.Add(Me.fwiDescCartillista)
        Me.Panel2.Controls.Add(Me.fwiTalon)
        Me.Panel2.Controls.Add(Me.fwiPrecioOrigenB)
        Me.Panel2.Controls.Add(Me.fwiPrecioOrigenT)
        Me.Panel2.Controls.Add(Me.lblcfwiIDTarifaB)
        Me.Panel2.Controls.Add(Me.lblcfwiIDTarifaT)
        Me.Panel2.Controls.Add(Me.lblcfwiIDGrupo)
        Me.Panel2.Controls.Add(Me.lblcFwiIDProveedor)
        Me.Panel2.Controls.Add(Me.FwiIDProveedor)
        Me.Panel2.Controls.Add(Me.FwiIDCartillista)
        Me.Panel2.Controls.Add(Me.lblTipoCartillista)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(480, 255)
        Me.Panel2.TabIndex = 60
        '
        'TxtTarifaB
        '
        Me.TxtTarifaB.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "IDTarifaB", True))
        Me.TxtTarifaB.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTarifaB.Enabled = False
        Me.TxtTarifaB.Location = New System.Drawing.Point(119, 182)
        Me.TxtTarifaB.Name = "TxtTarifaB"
        Me.TxtTarifaB.Size = New System.Drawing.Size(113, 21)
        Me.TxtTarifaB.TabIndex = 91
        '
        'TxtTarifaT
        '
        Me.TxtTarifaT.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "IDTarifaT", True))
        Me.TxtTarifaT.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTarifaT.Enabled = False
        Me.TxtTarifaT.Location = New System.Drawing.Point(119, 158)
        Me.TxtTarifaT.Name = "TxtTarifaT"
        Me.TxtTarifaT.Size = New System.Drawing.Size(113, 21)
        Me.TxtTarifaT.TabIndex = 90
        '
        'TxtGrupo
        '
        Me.TxtGrupo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "IDGrupo", True))
        Me.TxtGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtGrupo.Enabled = False
        Me.TxtGrupo.Location = New System.Drawing.Point(119, 134)
        Me.TxtGrupo.Name = "TxtGrupo"
        Me.TxtGrupo.Size = New System.Drawing.Size(113, 21)
        Me.TxtGrupo.TabIndex = 89
        '
        'lblExplotadorFincas
        '
        Me.lblExplotadorFincas.Location = New System.Drawing.Point(7, 115)
        Me.lblExplotadorFincas.Name = "lblExplotadorFincas"
        Me.lblExplotadorFincas.Size = New System.Drawing.Size(107, 13)
        Me.lblExplotadorFincas.TabIndex = 87
        Me.lblExplotadorFincas.Text = "Explotador Fincas"
        '
        'ulbExplotadorFincas
        '
        Me.ulbExplotadorFincas.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.advExplotadorFincas, "DescExplotadorFincas", True))
        Me.ulbExplotadorFincas.Location = New System.Drawing.Point(240, 110)
        Me.ulbExplotadorFincas.Name = "ulbExplotadorFincas"
        Me.ulbExplotadorFincas.Size = New System.Drawing.Size(232, 21)
        Me.ulbExplotadorFincas.TabIndex = 88
        '
        'advExplotadorFincas
        '
        Me.advExplotadorFincas.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "IDExplotadorFincas", True))
        Me.advExplotadorFincas.DisabledBackColor = System.Drawing.Color.White
        Me.advExplotadorFincas.EntityName = "BdgExplotadorFincas"
        Me.advExplotadorFincas.Location = New System.Drawing.Point(119, 110)
        Me.advExplotadorFincas.Name = "advExplotadorFincas"
        Me.advExplotadorFincas.PrimaryDataFields = "IDExplotadorFincas"
        Me.advExplotadorFincas.SecondaryDataFields = "IDExplotadorFincas"
        Me.advExplotadorFincas.Size = New System.Drawing.Size(113, 23)
        Me.advExplotadorFincas.TabIndex = 5
        Me.advExplotadorFincas.ViewName = "tbBdgMaestroExplotadorFincas"
        '
        'cmbTipoCartillista
        '
        Me.cmbTipoCartillista.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me, "TipoCartillista", True))
        GridEXLayout1.LayoutString = resources.GetString("cmbTipoCartillista_DesignTimeLayout.LayoutString")
        Me.cmbTipoCartillista.DesignTimeLayout = GridEXLayout1
        Me.cmbTipoCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.cmbTipoCartillista.Location = New System.Drawing.Point(119, 62)
        Me.cmbTipoCartillista.Name = "cmbTipoCartillista"
        Me.cmbTipoCartillista.PrimaryDataFields = "TipoCartillista"
        Me.cmbTipoCartillista.SelectedIndex = -1
        Me.cmbTipoCartillista.SelectedItem = Nothing
        Me.cmbTipoCartillista.Size = New System.Drawing.Size(113, 21)
        Me.cmbTipoCartillista.TabIndex = 3
        '
        'lblfwiCupoCartillaPor
        '
        Me.lblfwiCupoCartillaPor.Location = New System.Drawing.Point(253, 14)
        Me.lblfwiCupoCartillaPor.Name = "lblfwiCupoCartillaPor"
        Me.lblfwiCupoCartillaPor.Size = New System.Drawing.Size(115, 13)
        Me.lblfwiCupoCartillaPor.TabIndex = 71
        Me.lblfwiCupoCartillaPor.Text = "Cupo Cartilla por..."
        '
        'lblfwiDescCartillista
        '
        Me.lblfwiDescCartillista.Location = New System.Drawing.Point(7, 38)
        Me.lblfwiDescCartillista.Name = "lblfwiDescCartillista"
        Me.lblfwiDescCartillista.Size = New System.Drawing.Size(52, 13)
        Me.lblfwiDescCartillista.TabIndex = 72
        Me.lblfwiDescCartillista.Text = "Nombre"
        '
        'lblfwiTalon
        '
        Me.lblfwiTalon.Location = New System.Drawing.Point(7, 230)
        Me.lblfwiTalon.Name = "lblfwiTalon"
        Me.lblfwiTalon.Size = New System.Drawing.Size(37, 13)
        Me.lblfwiTalon.TabIndex = 73
        Me.lblfwiTalon.Text = "Talón"
        '
        'lblfwiPrecioOrigenB
        '
        Me.lblfwiPrecioOrigenB.Location = New System.Drawing.Point(256, 206)
        Me.lblfwiPrecioOrigenB.Name = "lblfwiPrecioOrigenB"
        Me.lblfwiPrecioOrigenB.Size = New System.Drawing.Size(100, 13)
        Me.lblfwiPrecioOrigenB.TabIndex = 74
        Me.lblfwiPrecioOrigenB.Text = "Precio Origen B."
        '
        'lblfwiPrecioOrigenT
        '
        Me.lblfwiPrecioOrigenT.Location = New System.Drawing.Point(7, 206)
        Me.lblfwiPrecioOrigenT.Name = "lblfwiPrecioOrigenT"
        Me.lblfwiPrecioOrigenT.Size = New System.Drawing.Size(97, 13)
        Me.lblfwiPrecioOrigenT.TabIndex = 75
        Me.lblfwiPrecioOrigenT.Text = "Precio Origen T."
        '
        'lblfwiIDTarifaB
        '
        Me.lblfwiIDTarifaB.Location = New System.Drawing.Point(7, 182)
        Me.lblfwiIDTarifaB.Name = "lblfwiIDTarifaB"
        Me.lblfwiIDTarifaB.Size = New System.Drawing.Size(107, 13)
        Me.lblfwiIDTarifaB.TabIndex = 76
        Me.lblfwiIDTarifaB.Text = "Tarifa Uva Blanca"
        '
        'lblfwiIDTarifaT
        '
        Me.lblfwiIDTarifaT.Location = New System.Drawing.Point(7, 158)
        Me.lblfwiIDTarifaT.Name = "lblfwiIDTarifaT"
        Me.lblfwiIDTarifaT.Size = New System.Drawing.Size(97, 13)
        Me.lblfwiIDTarifaT.TabIndex = 78
        Me.lblfwiIDTarifaT.Text = "Tarifa Uva Tinta"
        '
        'lblfwiIDGrupo
        '
        Me.lblfwiIDGrupo.Location = New System.Drawing.Point(7, 137)
        Me.lblfwiIDGrupo.Name = "lblfwiIDGrupo"
        Me.lblfwiIDGrupo.Size = New System.Drawing.Size(42, 13)
        Me.lblfwiIDGrupo.TabIndex = 80
        Me.lblfwiIDGrupo.Text = "Grupo"
        '
        'lblFwiIDProveedor
        '
        Me.lblFwiIDProveedor.Location = New System.Drawing.Point(7, 91)
        Me.lblFwiIDProveedor.Name = "lblFwiIDProveedor"
        Me.lblFwiIDProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblFwiIDProveedor.TabIndex = 82
        Me.lblFwiIDProveedor.Text = "Proveedor"
        '
        'lblFwiIDCartillista
        '
        Me.lblFwiIDCartillista.Location = New System.Drawing.Point(7, 14)
        Me.lblFwiIDCartillista.Name = "lblFwiIDCartillista"
        Me.lblFwiIDCartillista.Size = New System.Drawing.Size(47, 13)
        Me.lblFwiIDCartillista.TabIndex = 84
        Me.lblFwiIDCartillista.Text = "Código"
        '
        'fwiCupoCartillaPor
        '
        Me.fwiCupoCartillaPor.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me, "CupoCartillaPor", True))
        GridEXLayout2.LayoutString = resources.GetString("fwiCupoCartillaPor_DesignTimeLayout.LayoutString")
        Me.fwiCupoCartillaPor.DesignTimeLayout = GridEXLayout2
        Me.fwiCupoCartillaPor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCupoCartillaPor.DisplayMember = "Text"
        Me.fwiCupoCartillaPor.Location = New System.Drawing.Point(373, 14)
        Me.fwiCupoCartillaPor.Name = "fwiCupoCartillaPor"
        Me.fwiCupoCartillaPor.PrimaryDataFields = "CupoCartillaPor"
        Me.fwiCupoCartillaPor.SecondaryDataFields = "Value"
        Me.fwiCupoCartillaPor.SelectedIndex = -1
        Me.fwiCupoCartillaPor.SelectedItem = Nothing
        Me.fwiCupoCartillaPor.Size = New System.Drawing.Size(100, 21)
        Me.fwiCupoCartillaPor.TabIndex = 1
        Me.fwiCupoCartillaPor.ValueMember = "Value"
        '
        'fwiDescCartillista
        '
        Me.fwiDescCartillista.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "DescCartillista", True))
        Me.fwiDescCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescCartillista.Location = New System.Drawing.Point(119, 38)
        Me.fwiDescCartillista.Name = "fwiDescCartillista"
        Me.fwiDescCartillista.Size = New System.Drawing.Size(354, 21)
        Me.fwiDescCartillista.TabIndex = 2
        '
        'fwiTalon
        '
        Me.fwiTalon.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "Talon", True))
        Me.fwiTalon.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTalon.Location = New System.Drawing.Point(119, 230)
        Me.fwiTalon.Name = "fwiTalon"
        Me.fwiTalon.Size = New System.Drawing.Size(113, 21)
        Me.fwiTalon.TabIndex = 11
        '
        'fwiPrecioOrigenB
        '
        Me.fwiPrecioOrigenB.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me, "PrecioOrigenB", True))
        Me.fwiPrecioOrigenB.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPrecioOrigenB.Enabled = False
        Me.fwiPrecioOrigenB.Location = New System.Drawing.Point(360, 206)
        Me.fwiPrecioOrigenB.Name = "fwiPrecioOrigenB"
        Me.fwiPrecioOrigenB.Size = New System.Drawing.Size(112, 21)
        Me.fwiPrecioOrigenB.TabIndex = 10
        '
        'fwiPrecioOrigenT
        '
        Me.fwiPrecioOrigenT.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me, "PrecioOrigenT", True))
        Me.fwiPrecioOrigenT.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPrecioOrigenT.Enabled = False
        Me.fwiPrecioOrigenT.Location = New System.Drawing.Point(119, 206)
        Me.fwiPrecioOrigenT.Name = "fwiPrecioOrigenT"
        Me.fwiPrecioOrigenT.Size = New System.Drawing.Size(113, 21)
        Me.fwiPrecioOrigenT.TabIndex = 9
        '
        'lblcfwiIDTarifaB
        '
        Me.lblcfwiIDTarifaB.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "DescTarifaB", True))
        Me.lblcfwiIDTarifaB.Location = New System.Drawing.Point(240, 182)
        Me.lblcfwiIDTarifaB.Name = "lblcfwiIDTarifaB"
        Me.lblcfwiIDTarifaB.Size = New System.Drawing.Size(232, 21)
        Me.lblcfwiIDTarifaB.TabIndex = 77
        '
        'lblcfwiIDTarifaT
        '
        Me.lblcfwiIDTarifaT.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "DescTarifaT", True))
        Me.lblcfwiIDTarifaT.Location = New System.Drawing.Point(240, 161)
        Me.lblcfwiIDTarifaT.Name = "lblcfwiIDTarifaT"
        Me.lblcfwiIDTarifaT.Size = New System.Drawing.Size(232, 21)
        Me.lblcfwiIDTarifaT.TabIndex = 79
        '
        'lblcfwiIDGrupo
        '
        Me.lblcfwiIDGrupo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "DescGrupo", True))
        Me.lblcfwiIDGrupo.Location = New System.Drawing.Point(240, 134)
        Me.lblcfwiIDGrupo.Name = "lblcfwiIDGrupo"
        Me.lblcfwiIDGrupo.Size = New System.Drawing.Size(232, 21)
        Me.lblcfwiIDGrupo.TabIndex = 81
        '
        'lblcFwiIDProveedor
        '
        Me.lblcFwiIDProveedor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.FwiIDProveedor, "DescProveedor", True))
        Me.lblcFwiIDProveedor.Location = New System.Drawing.Point(240, 86)
        Me.lblcFwiIDProveedor.Name = "lblcFwiIDProveedor"
        Me.lblcFwiIDProveedor.Size = New System.Drawing.Size(232, 21)
        Me.lblcFwiIDProveedor.TabIndex = 83
        '
        'FwiIDProveedor
        '
        Me.FwiIDProveedor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "IDProveedor", True))
        Me.FwiIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedor.EntityName = "Proveedor"
        Me.FwiIDProveedor.Location = New System.Drawing.Point(119, 86)
        Me.FwiIDProveedor.Name = "FwiIDProveedor"
        Me.FwiIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedor.Size = New System.Drawing.Size(113, 23)
        Me.FwiIDProveedor.TabIndex = 4
        Me.FwiIDProveedor.ViewName = "tbMaestroProveedor"
        '
        'FwiIDCartillista
        '
        Me.FwiIDCartillista.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "IDCartillista", True))
        Me.FwiIDCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDCartillista.Location = New System.Drawing.Point(71, 14)
        Me.FwiIDCartillista.Name = "FwiIDCartillista"
        Me.FwiIDCartillista.Size = New System.Drawing.Size(168, 21)
        Me.FwiIDCartillista.TabIndex = 0
        '
        'lblTipoCartillista
        '
        Me.lblTipoCartillista.Location = New System.Drawing.Point(7, 66)
        Me.lblTipoCartillista.Name = "lblTipoCartillista"
        Me.lblTipoCartillista.Size = New System.Drawing.Size(89, 13)
        Me.lblTipoCartillista.TabIndex = 85
        Me.lblTipoCartillista.Text = "Tipo Cartillista"
        '
        'TspLineas
        '
        Me.TspLineas.BackColor = System.Drawing.Color.White
        Me.TspLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TspLineas.Location = New System.Drawing.Point(0, 255)
        Me.TspLineas.Name = "TspLineas"
        Me.TspLineas.Size = New System.Drawing.Size(739, 291)
        Me.TspLineas.TabIndex = 12
        Me.TspLineas.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageDatosGenerales, Me.TabPagepicHistorial, Me.TabPagepicMunicipios, Me.TabPagepicFincas, Me.TabPageVariedad})
        Me.TspLineas.Text = "Historial"
        Me.TspLineas.UseThemes = True
        '
        'TabPagepicHistorial
        '
        Me.TabPagepicHistorial.Controls.Add(Me.jngHistorial)
        Me.TabPagepicHistorial.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicHistorial.Name = "TabPagepicHistorial"
        Me.TabPagepicHistorial.Size = New System.Drawing.Size(737, 269)
        Me.TabPagepicHistorial.TabStop = True
        Me.TabPagepicHistorial.Text = "Historial"
        Me.TabPagepicHistorial.Visible = False
        '
        'jngHistorial
        '
        Me.jngHistorial.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngHistorial.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout3.LayoutString = resources.GetString("jngHistorial_DesignTimeLayout.LayoutString")
        Me.jngHistorial.DesignTimeLayout = GridEXLayout3
        Me.jngHistorial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngHistorial.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngHistorial.EntityName = "BdgCartillistaVendimia"
        Me.jngHistorial.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngHistorial.Location = New System.Drawing.Point(0, 0)
        Me.jngHistorial.Name = "jngHistorial"
        Me.jngHistorial.PrimaryDataFields = "IDCartillista"
        Me.jngHistorial.SecondaryDataFields = "IDCartillista"
        Me.jngHistorial.Size = New System.Drawing.Size(737, 269)
        Me.jngHistorial.TabIndex = 18
        Me.jngHistorial.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngHistorial.ViewName = "frmBdgCartillistaVendimia"
        '
        'TabPagepicMunicipios
        '
        Me.TabPagepicMunicipios.Controls.Add(Me.jngMunicipio)
        Me.TabPagepicMunicipios.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicMunicipios.Name = "TabPagepicMunicipios"
        Me.TabPagepicMunicipios.Size = New System.Drawing.Size(737, 269)
        Me.TabPagepicMunicipios.TabStop = True
        Me.TabPagepicMunicipios.Text = "Municipios"
        '
        'jngMunicipio
        '
        Me.jngMunicipio.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDMunicipio", "BdgMunicipio", "IDMunicipio", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescMunicipio", "DescMunicipio")}))})
        Janus_Windows_Common_Layouts_JanusLayoutReference1.Instance = CType(resources.GetObject("jngMunicipio_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout4.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Janus_Windows_Common_Layouts_JanusLayoutReference1})
        GridEXLayout4.LayoutString = resources.GetString("jngMunicipio_DesignTimeLayout.LayoutString")
        Me.jngMunicipio.DesignTimeLayout = GridEXLayout4
        Me.jngMunicipio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngMunicipio.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngMunicipio.EntityName = "BdgCartillistaMunicipio"
        Me.jngMunicipio.Location = New System.Drawing.Point(0, 0)
        Me.jngMunicipio.Name = "jngMunicipio"
        Me.jngMunicipio.PrimaryDataFields = "IDCartillista"
        Me.jngMunicipio.SecondaryDataFields = "IDCartillista"
        Me.jngMunicipio.Size = New System.Drawing.Size(737, 269)
        Me.jngMunicipio.TabIndex = 11
        Me.jngMunicipio.ViewName = "frmBdgCartillistaMunicipio"
        '
        'TabPagepicFincas
        '
        Me.TabPagepicFincas.Controls.Add(Me.jngFinca)
        Me.TabPagepicFincas.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicFincas.Name = "TabPagepicFincas"
        Me.TabPagepicFincas.Size = New System.Drawing.Size(737, 269)
        Me.TabPagepicFincas.TabStop = True
        Me.TabPagepicFincas.Text = "Fincas"
        Me.TabPagepicFincas.Visible = False
        '
        'jngFinca
        '
        Me.jngFinca.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFinca", "DescFinca"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFinca"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Superficie", "Superficie"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("SuperficieViñedo", "SuperficieViñedo")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDExplotadorFincas", "BdgExplotadorFincas", "IDExplotadorFincas", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescExplotadorFincas", "DescExplotadorFincas")}))})
        Janus_Windows_Common_Layouts_JanusLayoutReference2.Instance = CType(resources.GetObject("jngFinca_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout5.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Janus_Windows_Common_Layouts_JanusLayoutReference2})
        GridEXLayout5.LayoutString = resources.GetString("jngFinca_DesignTimeLayout.LayoutString")
        Me.jngFinca.DesignTimeLayout = GridEXLayout5
        Me.jngFinca.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngFinca.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngFinca.EntityName = "BdgCartillistaFinca"
        Me.jngFinca.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngFinca.Location = New System.Drawing.Point(0, 0)
        Me.jngFinca.Name = "jngFinca"
        Me.jngFinca.PrimaryDataFields = "IDCartillista"
        Me.jngFinca.SecondaryDataFields = "IDCartillista"
        Me.jngFinca.Size = New System.Drawing.Size(737, 269)
        Me.jngFinca.TabIndex = 13
        Me.jngFinca.ViewName = "frmBdgCartillistaFinca"
        '
        'TabPageVariedad
        '
        Me.TabPageVariedad.Controls.Add(Me.jngVariedad)
        Me.TabPageVariedad.Location = New System.Drawing.Point(1, 21)
        Me.TabPageVariedad.Name = "TabPageVariedad"
        Me.TabPageVariedad.Size = New System.Drawing.Size(737, 269)
        Me.TabPageVariedad.TabStop = True
        Me.TabPageVariedad.Text = "Variedades"
        Me.TabPageVariedad.Visible = False
        '
        'jngVariedad
        '
        Me.jngVariedad.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDVariedad", "BdgVariedad", "IDVariedad", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescVariedad", "DescVariedad")}))})
        GridEXLayout6.LayoutString = resources.GetString("jngVariedad_DesignTimeLayout.LayoutString")
        Me.jngVariedad.DesignTimeLayout = GridEXLayout6
        Me.jngVariedad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngVariedad.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngVariedad.EntityName = "BdgCartillistaVariedad"
        Me.jngVariedad.Location = New System.Drawing.Point(0, 0)
        Me.jngVariedad.Name = "jngVariedad"
        Me.jngVariedad.PrimaryDataFields = "IDCartillista"
        Me.jngVariedad.SecondaryDataFields = "IDCartillista"
        Me.jngVariedad.Size = New System.Drawing.Size(737, 269)
        Me.jngVariedad.TabIndex = 0
        Me.jngVariedad.ViewName = "frmBdgCartillistaVariedad"
        '
        'AltaProv
        '
        Me.AltaProv.Key = "AltaProv"
        Me.AltaProv.Name = "AltaProv"
        Me.AltaProv.Text = "Alta Proveedor"
        '
        'AltaProv1
        '
        Me.AltaProv1.Icon = CType(resources.GetObject("AltaProv1.Icon"), System.Drawing.Icon)
        Me.AltaProv1.Key = "AltaProv"
        Me.AltaProv1.Name = "AltaProv1"
        Me.AltaProv1.ToolTipText = "Alta Proveedor"
        '
        'AltaExplotador
        '
        Me.AltaExplotador.Key = "AltaExplotador"
        Me.AltaExplotador.Name = "AltaExplotador"
        Me.AltaExplotador.Text = "Alta Explotador"
        '
        'AltaExplotador1
        '
        Me.AltaExplotador1.Icon = CType(resources.GetObject("AltaExplotador1.Icon"), System.Drawing.Icon)
        Me.AltaExplotador1.Key = "AltaExplotador"
        Me.AltaExplotador1.Name = "AltaExplotador1"
        Me.AltaExplotador1.ToolTipText = "Alta Explotador"
        '
        'TabPageDatosGenerales
        '
        Me.TabPageDatosGenerales.Controls.Add(Me.frameDireccion)
        Me.TabPageDatosGenerales.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDatosGenerales.Name = "TabPageDatosGenerales"
        Me.TabPageDatosGenerales.Size = New System.Drawing.Size(737, 269)
        Me.TabPageDatosGenerales.TabStop = True
        Me.TabPageDatosGenerales.Text = "Datos Generales"
        '
        'frameDireccion
        '
        Me.frameDireccion.Controls.Add(Me.txtProvincia)
        Me.frameDireccion.Controls.Add(Me.lblTelefono)
        Me.frameDireccion.Controls.Add(Me.txtCifCartillista)
        Me.frameDireccion.Controls.Add(Me.txtTelefono)
        Me.frameDireccion.Controls.Add(Me.lblCifCartillista)
        Me.frameDireccion.Controls.Add(Me.lblProvincia)
        Me.frameDireccion.Controls.Add(Me.txtDireccion)
        Me.frameDireccion.Controls.Add(Me.lblDireccion)
        Me.frameDireccion.Controls.Add(Me.lblPoblacion)
        Me.frameDireccion.Controls.Add(Me.txtCodPostal)
        Me.frameDireccion.Controls.Add(Me.txtPoblacion)
        Me.frameDireccion.Controls.Add(Me.lblCodPostal)
        Me.frameDireccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frameDireccion.Location = New System.Drawing.Point(0, 0)
        Me.frameDireccion.Name = "frameDireccion"
        Me.frameDireccion.Size = New System.Drawing.Size(737, 269)
        Me.frameDireccion.TabIndex = 86
        Me.frameDireccion.TabStop = False
        Me.frameDireccion.Text = "Dirección"
        '
        'txtProvincia
        '
        Me.txtProvincia.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Location = New System.Drawing.Point(92, 107)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(639, 21)
        Me.txtProvincia.TabIndex = 5
        '
        'lblTelefono
        '
        Me.lblTelefono.Location = New System.Drawing.Point(231, 30)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(55, 13)
        Me.lblTelefono.TabIndex = 84
        Me.lblTelefono.Text = "Teléfono"
        '
        'txtCifCartillista
        '
        Me.txtCifCartillista.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "CifCartillista", True))
        Me.txtCifCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.txtCifCartillista.Location = New System.Drawing.Point(92, 26)
        Me.txtCifCartillista.Name = "txtCifCartillista"
        Me.txtCifCartillista.Size = New System.Drawing.Size(123, 21)
        Me.txtCifCartillista.TabIndex = 0
        '
        'txtTelefono
        '
        Me.txtTelefono.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "Telefono", True))
        Me.txtTelefono.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefono.Location = New System.Drawing.Point(292, 26)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(123, 21)
        Me.txtTelefono.TabIndex = 1
        '
        'lblCifCartillista
        '
        Me.lblCifCartillista.Location = New System.Drawing.Point(8, 30)
        Me.lblCifCartillista.Name = "lblCifCartillista"
        Me.lblCifCartillista.Size = New System.Drawing.Size(23, 13)
        Me.lblCifCartillista.TabIndex = 74
        Me.lblCifCartillista.Text = "Cif"
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(8, 111)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblProvincia.TabIndex = 82
        Me.lblProvincia.Text = "Provincia"
        '
        'txtDireccion
        '
        Me.txtDireccion.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.txtDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccion.Location = New System.Drawing.Point(92, 53)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(639, 21)
        Me.txtDireccion.TabIndex = 2
        '
        'lblDireccion
        '
        Me.lblDireccion.Location = New System.Drawing.Point(8, 57)
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Size = New System.Drawing.Size(60, 13)
        Me.lblDireccion.TabIndex = 76
        Me.lblDireccion.Text = "Dirección"
        '
        'lblPoblacion
        '
        Me.lblPoblacion.Location = New System.Drawing.Point(231, 84)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.lblPoblacion.TabIndex = 80
        Me.lblPoblacion.Text = "Población"
        '
        'txtCodPostal
        '
        Me.txtCodPostal.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "CodPostal", True))
        Me.txtCodPostal.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodPostal.Location = New System.Drawing.Point(92, 80)
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodPostal.Size = New System.Drawing.Size(123, 21)
        Me.txtCodPostal.TabIndex = 3
        '
        'txtPoblacion
        '
        Me.txtPoblacion.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.txtPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacion.Location = New System.Drawing.Point(292, 80)
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Size = New System.Drawing.Size(439, 21)
        Me.txtPoblacion.TabIndex = 4
        '
        'lblCodPostal
        '
        Me.lblCodPostal.Location = New System.Drawing.Point(8, 84)
        Me.lblCodPostal.Name = "lblCodPostal"
        Me.lblCodPostal.Size = New System.Drawing.Size(58, 13)
        Me.lblCodPostal.TabIndex = 78
        Me.lblCodPostal.Text = "C. Postal"
        '
        'BdgCartillista
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(747, 619)
        Me.CreateTransaction = True
        Me.EntityName = "BdgCartillista"
        Me.Name = "BdgCartillista"
        Me.NavigationFields = "IDCartillista"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.FwiIDCartillista})
        Me.ViewName = "frmBdgCartillista"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.cmbTipoCartillista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiCupoCartillaPor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TspLineas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TspLineas.ResumeLayout(False)
        Me.TabPagepicHistorial.ResumeLayout(False)
        CType(Me.jngHistorial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagepicMunicipios.ResumeLayout(False)
        CType(Me.jngMunicipio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagepicFincas.ResumeLayout(False)
        CType(Me.jngFinca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageVariedad.ResumeLayout(False)
        CType(Me.jngVariedad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDatosGenerales.ResumeLayout(False)
        Me.frameDireccion.ResumeLayout(False)
        Me.frameDireccion.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabPageDatosGenerales As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents frameDireccion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTelefono As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCifCartillista As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtTelefono As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCifCartillista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDireccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCodPostal As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCodPostal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents prvtCV As Cyrinex.Expertis.Application.ERP.Bodega.prvtCV
#End Region

End Class
