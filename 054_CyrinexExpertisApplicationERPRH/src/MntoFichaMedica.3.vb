Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI.CommonClasses
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BC
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.ComponentModel
Imports Cyrinex.Expertis.Application.ERP.XCalendar

Partial Public Class MntoFichaMedica
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFichaMedica))
        Dim cmbBebedor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbFumador_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridVacunas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridVacunas_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridReconocimientos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridReconocimientos_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridPatologia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridPatologia_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridIT_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridIT_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridAnalisis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridAnalisis_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridPruebas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridContratos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulDescEmpresaOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDNI = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulNumSS = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDoperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDescOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDNI = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNSS = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDireccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbCodPostal = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbPoblacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbProvincia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbTelefono = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbTelefono2 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblGrado = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDiagnosticoDiscapacidad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabFichaMedica = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageFicha = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlFichaMedicaFill = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlObservaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnllblObservaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblObservaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabDatosMedicos = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageDatosMedicos = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlDatosMedicosTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtIMC = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMedicacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtEnfermedades = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtMedico = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblMedico = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEnfermedades = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMedicacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIMC = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageHabitos = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlHabitosFill = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtOtrasObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlHabitosTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chkOtrasDrogas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.cmbBebedor = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbFumador = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFumador = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblBebedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlFichaMedicaTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulSexo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbFechaNacimiento = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblEstadoCivil = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDescEstadoCivil = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.PicFoto = New System.Windows.Forms.PictureBox
        Me.FraDatosDiscapacidad = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulGrado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblPorcentaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDiscapacidad = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDDiscapacidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDiagnosticoDiscapacidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulEdad = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblEdad = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraDatosContacto = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulbTelefono3 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaNacimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSexo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageVacunas = New Janus.Windows.UI.Tab.UITabPage
        Me.GridVacunas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPageReconocimientos = New Janus.Windows.UI.Tab.UITabPage
        Me.GridReconocimientos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePatologiasNuevas = New Janus.Windows.UI.Tab.UITabPage
        Me.GridPatologia = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageIT = New Janus.Windows.UI.Tab.UITabPage
        Me.GridIT = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageAnalisis = New Janus.Windows.UI.Tab.UITabPage
        Me.GridAnalisis = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePruebasComplementarias = New Janus.Windows.UI.Tab.UITabPage
        Me.GridPruebas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageSituacionLaboral = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlContratoActivo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraBajas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxFechaBaja = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaBaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdCausaBaja = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescCausaBaja = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIdCausaBaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraFechas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxFechaIngreso = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaIngreso = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaFinContrato = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaInicioContrato = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbReduccionJornada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblReduccionJornada = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDContratoInem = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDContratoInem = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescContratoInem = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDescCategoria = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDContratoSS = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescSeccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescEstado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.txtDuracionContrato = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ulDescContratoSS = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDContratoSS = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRazonContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDuracionContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDEstado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRazonContrato = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlLblDetalleContrato = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblDetalleContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlGridContratos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridContratos = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.TabFichaMedica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFichaMedica.SuspendLayout()
        Me.TabPageFicha.SuspendLayout()
        Me.pnlFichaMedicaFill.SuspendLayout()
        Me.pnlObservaciones.SuspendLayout()
        Me.pnllblObservaciones.SuspendLayout()
        CType(Me.TabDatosMedicos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDatosMedicos.SuspendLayout()
        Me.TabPageDatosMedicos.SuspendLayout()
        Me.pnlDatosMedicosTop.SuspendLayout()
        Me.TabPageHabitos.SuspendLayout()
        Me.pnlHabitosFill.SuspendLayout()
        Me.pnlHabitosTop.SuspendLayout()
        CType(Me.cmbBebedor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFumador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFichaMedicaTop.SuspendLayout()
        CType(Me.PicFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraDatosDiscapacidad.SuspendLayout()
        Me.FraDatosContacto.SuspendLayout()
        Me.TabPageVacunas.SuspendLayout()
        CType(Me.GridVacunas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageReconocimientos.SuspendLayout()
        CType(Me.GridReconocimientos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePatologiasNuevas.SuspendLayout()
        CType(Me.GridPatologia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageIT.SuspendLayout()
        CType(Me.GridIT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageAnalisis.SuspendLayout()
        CType(Me.GridAnalisis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePruebasComplementarias.SuspendLayout()
        CType(Me.GridPruebas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSituacionLaboral.SuspendLayout()
        Me.pnlContratoActivo.SuspendLayout()
        Me.FraBajas.SuspendLayout()
        Me.FraFechas.SuspendLayout()
        Me.pnlLblDetalleContrato.SuspendLayout()
        Me.pnlGridContratos.SuspendLayout()
        CType(Me.GridContratos, System.ComponentModel.ISupportInitialize).BeginInit()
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
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabFichaMedica)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Size = New System.Drawing.Size(792, 557)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.ulDescEmpresaOperario)
        Me.pnlTop.Controls.Add(Me.lblEmpresa)
        Me.pnlTop.Controls.Add(Me.ulDNI)
        Me.pnlTop.Controls.Add(Me.ulNumSS)
        Me.pnlTop.Controls.Add(Me.ulDescOperario)
        Me.pnlTop.Controls.Add(Me.advIDOperario)
        Me.pnlTop.Controls.Add(Me.lblIDoperario)
        Me.pnlTop.Controls.Add(Me.lblDescOperario)
        Me.pnlTop.Controls.Add(Me.lblDNI)
        Me.pnlTop.Controls.Add(Me.lblNSS)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(792, 64)
        Me.pnlTop.TabIndex = 0
        '
        'ulDescEmpresaOperario
        '
        Me.TryDataBinding(Me.ulDescEmpresaOperario, New System.Windows.Forms.Binding("Text", Me, "DescEmpresa", True))
        Me.ulDescEmpresaOperario.Location = New System.Drawing.Point(440, 37)
        Me.ulDescEmpresaOperario.Name = "ulDescEmpresaOperario"
        Me.ulDescEmpresaOperario.Size = New System.Drawing.Size(344, 23)
        Me.ulDescEmpresaOperario.TabIndex = 18
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(376, 39)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 17
        Me.lblEmpresa.Text = "Empresa"
        '
        'ulDNI
        '
        Me.TryDataBinding(Me.ulDNI, New System.Windows.Forms.Binding("Text", Me.advIDOperario, "DNI", True))
        Me.ulDNI.Location = New System.Drawing.Point(71, 37)
        Me.ulDNI.Name = "ulDNI"
        Me.ulDNI.Size = New System.Drawing.Size(112, 23)
        Me.ulDNI.TabIndex = 16
        Me.ulDNI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ulNumSS
        '
        Me.TryDataBinding(Me.ulNumSS, New System.Windows.Forms.Binding("Text", Me, "NumSS", True))
        Me.ulNumSS.Location = New System.Drawing.Point(232, 37)
        Me.ulNumSS.Name = "ulNumSS"
        Me.ulNumSS.Size = New System.Drawing.Size(128, 23)
        Me.ulNumSS.TabIndex = 15
        Me.ulNumSS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ulDescOperario
        '
        Me.TryDataBinding(Me.ulDescOperario, New System.Windows.Forms.Binding("Text", Me.advIDOperario, "DescOperario", True))
        Me.ulDescOperario.Location = New System.Drawing.Point(318, 8)
        Me.ulDescOperario.Name = "ulDescOperario"
        Me.ulDescOperario.Size = New System.Drawing.Size(466, 23)
        Me.ulDescOperario.TabIndex = 14
        '
        'advIDOperario
        '
        Me.TryDataBinding(Me.advIDOperario, New System.Windows.Forms.Binding("Text", Me, "IDOperario", True))
        Me.advIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperario.EntityName = "RHOperario"
        Me.advIDOperario.Location = New System.Drawing.Point(71, 8)
        Me.advIDOperario.Name = "advIDOperario"
        Me.advIDOperario.PrimaryDataFields = "IDOperario"
        Me.advIDOperario.SecondaryDataFields = "IdOperario"
        Me.advIDOperario.Size = New System.Drawing.Size(112, 23)
        Me.advIDOperario.TabIndex = 0
        '
        'lblIDoperario
        '
        Me.lblIDoperario.Location = New System.Drawing.Point(8, 8)
        Me.lblIDoperario.Name = "lblIDoperario"
        Me.lblIDoperario.Size = New System.Drawing.Size(57, 13)
        Me.lblIDoperario.TabIndex = 0
        Me.lblIDoperario.Text = "Operario"
        '
        'lblDescOperario
        '
        Me.lblDescOperario.Location = New System.Drawing.Point(192, 8)
        Me.lblDescOperario.Name = "lblDescOperario"
        Me.lblDescOperario.Size = New System.Drawing.Size(118, 13)
        Me.lblDescOperario.TabIndex = 2
        Me.lblDescOperario.Text = "Nombre y Apellidos"
        '
        'lblDNI
        '
        Me.lblDNI.Location = New System.Drawing.Point(8, 39)
        Me.lblDNI.Name = "lblDNI"
        Me.lblDNI.Size = New System.Drawing.Size(29, 13)
        Me.lblDNI.TabIndex = 4
        Me.lblDNI.Text = "DNI"
        '
        'lblNSS
        '
        Me.lblNSS.Location = New System.Drawing.Point(192, 39)
        Me.lblNSS.Name = "lblNSS"
        Me.lblNSS.Size = New System.Drawing.Size(31, 13)
        Me.lblNSS.TabIndex = 8
        Me.lblNSS.Text = "NSS"
        '
        'ulbDireccion
        '
        Me.TryDataBinding(Me.ulbDireccion, New System.Windows.Forms.Binding("Text", Me.advIDOperario, "Direccion", True))
        Me.ulbDireccion.Location = New System.Drawing.Point(72, 23)
        Me.ulbDireccion.Name = "ulbDireccion"
        Me.ulbDireccion.Size = New System.Drawing.Size(200, 23)
        Me.ulbDireccion.TabIndex = 12
        '
        'ulbCodPostal
        '
        Me.TryDataBinding(Me.ulbCodPostal, New System.Windows.Forms.Binding("Text", Me.advIDOperario, "CodPostal", True))
        Me.ulbCodPostal.Location = New System.Drawing.Point(313, 23)
        Me.ulbCodPostal.Name = "ulbCodPostal"
        Me.ulbCodPostal.Size = New System.Drawing.Size(47, 23)
        Me.ulbCodPostal.TabIndex = 13
        Me.ulbCodPostal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ulbPoblacion
        '
        Me.TryDataBinding(Me.ulbPoblacion, New System.Windows.Forms.Binding("Text", Me.advIDOperario, "Poblacion", True))
        Me.ulbPoblacion.Location = New System.Drawing.Point(432, 23)
        Me.ulbPoblacion.Name = "ulbPoblacion"
        Me.ulbPoblacion.Size = New System.Drawing.Size(168, 23)
        Me.ulbPoblacion.TabIndex = 14
        '
        'ulbProvincia
        '
        Me.TryDataBinding(Me.ulbProvincia, New System.Windows.Forms.Binding("Text", Me.advIDOperario, "Provincia", True))
        Me.ulbProvincia.Location = New System.Drawing.Point(432, 51)
        Me.ulbProvincia.Name = "ulbProvincia"
        Me.ulbProvincia.Size = New System.Drawing.Size(168, 23)
        Me.ulbProvincia.TabIndex = 15
        '
        'ulbTelefono
        '
        Me.TryDataBinding(Me.ulbTelefono, New System.Windows.Forms.Binding("Text", Me.advIDOperario, "Telefono", True))
        Me.ulbTelefono.Location = New System.Drawing.Point(72, 51)
        Me.ulbTelefono.Name = "ulbTelefono"
        Me.ulbTelefono.Size = New System.Drawing.Size(92, 23)
        Me.ulbTelefono.TabIndex = 16
        '
        'ulbTelefono2
        '
        Me.TryDataBinding(Me.ulbTelefono2, New System.Windows.Forms.Binding("Text", Me.advIDOperario, "Telefono2", True))
        Me.ulbTelefono2.Location = New System.Drawing.Point(170, 51)
        Me.ulbTelefono2.Name = "ulbTelefono2"
        Me.ulbTelefono2.Size = New System.Drawing.Size(92, 23)
        Me.ulbTelefono2.TabIndex = 17
        '
        'lblGrado
        '
        Me.lblGrado.Location = New System.Drawing.Point(621, 28)
        Me.lblGrado.Name = "lblGrado"
        Me.lblGrado.Size = New System.Drawing.Size(42, 13)
        Me.lblGrado.TabIndex = 3
        Me.lblGrado.Text = "Grado"
        '
        'txtDiagnosticoDiscapacidad
        '
        Me.TryDataBinding(Me.txtDiagnosticoDiscapacidad, New System.Windows.Forms.Binding("Text", Me.advIDOperario, "DiagnosticoDiscapacidad", True))
        Me.txtDiagnosticoDiscapacidad.DisabledBackColor = System.Drawing.Color.White
        Me.txtDiagnosticoDiscapacidad.Enabled = False
        Me.txtDiagnosticoDiscapacidad.Location = New System.Drawing.Point(96, 53)
        Me.txtDiagnosticoDiscapacidad.Multiline = True
        Me.txtDiagnosticoDiscapacidad.Name = "txtDiagnosticoDiscapacidad"
        Me.txtDiagnosticoDiscapacidad.Size = New System.Drawing.Size(653, 38)
        Me.txtDiagnosticoDiscapacidad.TabIndex = 17
        '
        'TabFichaMedica
        '
        Me.TabFichaMedica.BackColor = System.Drawing.Color.White
        Me.TabFichaMedica.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabFichaMedica.Location = New System.Drawing.Point(0, 64)
        Me.TabFichaMedica.Name = "TabFichaMedica"
        Me.TabFichaMedica.Size = New System.Drawing.Size(792, 493)
        Me.TabFichaMedica.TabIndex = 1
        Me.TabFichaMedica.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageFicha, Me.TabPageVacunas, Me.TabPageReconocimientos, Me.TabPagePatologiasNuevas, Me.TabPageIT, Me.TabPageAnalisis, Me.TabPagePruebasComplementarias, Me.TabPageSituacionLaboral})
        Me.TabFichaMedica.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Left
        Me.TabFichaMedica.UseThemes = True
        '
        'TabPageFicha
        '
        Me.TabPageFicha.Controls.Add(Me.pnlFichaMedicaFill)
        Me.TabPageFicha.Controls.Add(Me.pnlFichaMedicaTop)
        Me.TabPageFicha.Location = New System.Drawing.Point(1, 1)
        Me.TabPageFicha.Name = "TabPageFicha"
        Me.TabPageFicha.Size = New System.Drawing.Size(769, 491)
        Me.TabPageFicha.TabStop = True
        Me.TabPageFicha.Text = "Ficha"
        '
        'pnlFichaMedicaFill
        '
        Me.pnlFichaMedicaFill.Controls.Add(Me.pnlObservaciones)
        Me.pnlFichaMedicaFill.Controls.Add(Me.TabDatosMedicos)
        Me.pnlFichaMedicaFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFichaMedicaFill.Location = New System.Drawing.Point(0, 245)
        Me.pnlFichaMedicaFill.Name = "pnlFichaMedicaFill"
        Me.pnlFichaMedicaFill.Padding = New System.Windows.Forms.Padding(7, 0, 6, 3)
        Me.pnlFichaMedicaFill.Size = New System.Drawing.Size(769, 246)
        Me.pnlFichaMedicaFill.TabIndex = 20
        '
        'pnlObservaciones
        '
        Me.pnlObservaciones.Controls.Add(Me.txtObservaciones)
        Me.pnlObservaciones.Controls.Add(Me.pnllblObservaciones)
        Me.pnlObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlObservaciones.Location = New System.Drawing.Point(7, 171)
        Me.pnlObservaciones.Name = "pnlObservaciones"
        Me.pnlObservaciones.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlObservaciones.Size = New System.Drawing.Size(756, 72)
        Me.pnlObservaciones.TabIndex = 29
        '
        'txtObservaciones
        '
        Me.TryDataBinding(Me.txtObservaciones, New System.Windows.Forms.Binding("Text", Me, "Observaciones", True))
        Me.txtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtObservaciones.Location = New System.Drawing.Point(4, 28)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(748, 40)
        Me.txtObservaciones.TabIndex = 30
        '
        'pnllblObservaciones
        '
        Me.pnllblObservaciones.Controls.Add(Me.lblObservaciones)
        Me.pnllblObservaciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnllblObservaciones.Location = New System.Drawing.Point(4, 4)
        Me.pnllblObservaciones.Name = "pnllblObservaciones"
        Me.pnllblObservaciones.Size = New System.Drawing.Size(748, 24)
        Me.pnllblObservaciones.TabIndex = 9
        '
        'lblObservaciones
        '
        Me.lblObservaciones.Location = New System.Drawing.Point(4, 4)
        Me.lblObservaciones.Name = "lblObservaciones"
        Me.lblObservaciones.Size = New System.Drawing.Size(91, 13)
        Me.lblObservaciones.TabIndex = 13
        Me.lblObservaciones.Text = "Observaciones"
        '
        'TabDatosMedicos
        '
        Me.TabDatosMedicos.BackColor = System.Drawing.Color.White
        Me.TabDatosMedicos.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabDatosMedicos.Location = New System.Drawing.Point(7, 0)
        Me.TabDatosMedicos.Name = "TabDatosMedicos"
        Me.TabDatosMedicos.Size = New System.Drawing.Size(756, 171)
        Me.TabDatosMedicos.TabIndex = 2
        Me.TabDatosMedicos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageDatosMedicos, Me.TabPageHabitos})
        Me.TabDatosMedicos.UseThemes = True
        '
        'TabPageDatosMedicos
        '
        Me.TabPageDatosMedicos.Controls.Add(Me.pnlDatosMedicosTop)
        Me.TabPageDatosMedicos.Key = "DatosMedicos"
        Me.TabPageDatosMedicos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDatosMedicos.Name = "TabPageDatosMedicos"
        Me.TabPageDatosMedicos.Size = New System.Drawing.Size(754, 149)
        Me.TabPageDatosMedicos.TabStop = True
        Me.TabPageDatosMedicos.Text = "Datos Medicos"
        '
        'pnlDatosMedicosTop
        '
        Me.pnlDatosMedicosTop.Controls.Add(Me.txtIMC)
        Me.pnlDatosMedicosTop.Controls.Add(Me.txtMedicacion)
        Me.pnlDatosMedicosTop.Controls.Add(Me.txtEnfermedades)
        Me.pnlDatosMedicosTop.Controls.Add(Me.txtMedico)
        Me.pnlDatosMedicosTop.Controls.Add(Me.lblMedico)
        Me.pnlDatosMedicosTop.Controls.Add(Me.lblEnfermedades)
        Me.pnlDatosMedicosTop.Controls.Add(Me.lblMedicacion)
        Me.pnlDatosMedicosTop.Controls.Add(Me.lblIMC)
        Me.pnlDatosMedicosTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDatosMedicosTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlDatosMedicosTop.Name = "pnlDatosMedicosTop"
        Me.pnlDatosMedicosTop.Size = New System.Drawing.Size(754, 168)
        Me.pnlDatosMedicosTop.TabIndex = 3
        '
        'txtIMC
        '
        Me.TryDataBinding(Me.txtIMC, New System.Windows.Forms.Binding("Value", Me, "IMC", True))
        Me.txtIMC.DecimalDigits = 2
        Me.txtIMC.DisabledBackColor = System.Drawing.Color.White
        Me.txtIMC.Location = New System.Drawing.Point(669, 4)
        Me.txtIMC.Name = "txtIMC"
        Me.txtIMC.Size = New System.Drawing.Size(80, 21)
        Me.txtIMC.TabIndex = 5
        '
        'txtMedicacion
        '
        Me.TryDataBinding(Me.txtMedicacion, New System.Windows.Forms.Binding("Text", Me, "Medicacion", True))
        Me.txtMedicacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtMedicacion.Location = New System.Drawing.Point(93, 101)
        Me.txtMedicacion.Multiline = True
        Me.txtMedicacion.Name = "txtMedicacion"
        Me.txtMedicacion.Size = New System.Drawing.Size(656, 42)
        Me.txtMedicacion.TabIndex = 7
        '
        'txtEnfermedades
        '
        Me.TryDataBinding(Me.txtEnfermedades, New System.Windows.Forms.Binding("Text", Me, "Enfermedades", True))
        Me.txtEnfermedades.DisabledBackColor = System.Drawing.Color.White
        Me.txtEnfermedades.Location = New System.Drawing.Point(93, 29)
        Me.txtEnfermedades.Multiline = True
        Me.txtEnfermedades.Name = "txtEnfermedades"
        Me.txtEnfermedades.Size = New System.Drawing.Size(656, 67)
        Me.txtEnfermedades.TabIndex = 6
        '
        'txtMedico
        '
        Me.TryDataBinding(Me.txtMedico, New System.Windows.Forms.Binding("Text", Me, "Medico", True))
        Me.txtMedico.DisabledBackColor = System.Drawing.Color.White
        Me.txtMedico.Location = New System.Drawing.Point(93, 4)
        Me.txtMedico.Name = "txtMedico"
        Me.txtMedico.Size = New System.Drawing.Size(539, 21)
        Me.txtMedico.TabIndex = 4
        '
        'lblMedico
        '
        Me.lblMedico.Location = New System.Drawing.Point(3, 4)
        Me.lblMedico.Name = "lblMedico"
        Me.lblMedico.Size = New System.Drawing.Size(46, 13)
        Me.lblMedico.TabIndex = 12
        Me.lblMedico.Text = "Médico"
        '
        'lblEnfermedades
        '
        Me.lblEnfermedades.AutoSize = False
        Me.lblEnfermedades.Location = New System.Drawing.Point(3, 31)
        Me.lblEnfermedades.Name = "lblEnfermedades"
        Me.lblEnfermedades.Size = New System.Drawing.Size(90, 26)
        Me.lblEnfermedades.TabIndex = 14
        Me.lblEnfermedades.Text = "Enfermedades intercurrentes"
        '
        'lblMedicacion
        '
        Me.lblMedicacion.AutoSize = False
        Me.lblMedicacion.Location = New System.Drawing.Point(3, 101)
        Me.lblMedicacion.Name = "lblMedicacion"
        Me.lblMedicacion.Size = New System.Drawing.Size(98, 28)
        Me.lblMedicacion.TabIndex = 16
        Me.lblMedicacion.Text = "Tratamientos crónicos"
        '
        'lblIMC
        '
        Me.lblIMC.Location = New System.Drawing.Point(635, 6)
        Me.lblIMC.Name = "lblIMC"
        Me.lblIMC.Size = New System.Drawing.Size(30, 13)
        Me.lblIMC.TabIndex = 28
        Me.lblIMC.Text = "IMC"
        '
        'TabPageHabitos
        '
        Me.TabPageHabitos.Controls.Add(Me.pnlHabitosFill)
        Me.TabPageHabitos.Key = "Habitos"
        Me.TabPageHabitos.Location = New System.Drawing.Point(1, 22)
        Me.TabPageHabitos.Name = "TabPageHabitos"
        Me.TabPageHabitos.Size = New System.Drawing.Size(754, 145)
        Me.TabPageHabitos.TabStop = True
        Me.TabPageHabitos.Text = "Hábitos"
        '
        'pnlHabitosFill
        '
        Me.pnlHabitosFill.Controls.Add(Me.txtOtrasObservaciones)
        Me.pnlHabitosFill.Controls.Add(Me.pnlHabitosTop)
        Me.pnlHabitosFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlHabitosFill.Location = New System.Drawing.Point(0, 0)
        Me.pnlHabitosFill.Name = "pnlHabitosFill"
        Me.pnlHabitosFill.Padding = New System.Windows.Forms.Padding(4, 3, 5, 3)
        Me.pnlHabitosFill.Size = New System.Drawing.Size(754, 145)
        Me.pnlHabitosFill.TabIndex = 8
        '
        'txtOtrasObservaciones
        '
        Me.TryDataBinding(Me.txtOtrasObservaciones, New System.Windows.Forms.Binding("Text", Me, "OtrasObservaciones", True))
        Me.txtOtrasObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtOtrasObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOtrasObservaciones.Enabled = False
        Me.txtOtrasObservaciones.Location = New System.Drawing.Point(4, 59)
        Me.txtOtrasObservaciones.Multiline = True
        Me.txtOtrasObservaciones.Name = "txtOtrasObservaciones"
        Me.txtOtrasObservaciones.Size = New System.Drawing.Size(745, 83)
        Me.txtOtrasObservaciones.TabIndex = 5
        '
        'pnlHabitosTop
        '
        Me.pnlHabitosTop.Controls.Add(Me.chkOtrasDrogas)
        Me.pnlHabitosTop.Controls.Add(Me.cmbBebedor)
        Me.pnlHabitosTop.Controls.Add(Me.cmbFumador)
        Me.pnlHabitosTop.Controls.Add(Me.lblFumador)
        Me.pnlHabitosTop.Controls.Add(Me.lblBebedor)
        Me.pnlHabitosTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHabitosTop.Location = New System.Drawing.Point(4, 3)
        Me.pnlHabitosTop.Name = "pnlHabitosTop"
        Me.pnlHabitosTop.Size = New System.Drawing.Size(745, 56)
        Me.pnlHabitosTop.TabIndex = 0
        '
        'chkOtrasDrogas
        '
        Me.TryDataBinding(Me.chkOtrasDrogas, New System.Windows.Forms.Binding("BindableValue", Me, "OtrasDrogas", True))
        Me.chkOtrasDrogas.Location = New System.Drawing.Point(8, 32)
        Me.chkOtrasDrogas.Name = "chkOtrasDrogas"
        Me.chkOtrasDrogas.Size = New System.Drawing.Size(216, 23)
        Me.chkOtrasDrogas.TabIndex = 3
        Me.chkOtrasDrogas.Text = "Otras Drogas"
        '
        'cmbBebedor
        '
        Me.TryDataBinding(Me.cmbBebedor, New System.Windows.Forms.Binding("Value", Me, "Bebedor", True))
        cmbBebedor_DesignTimeLayout.LayoutString = resources.GetString("cmbBebedor_DesignTimeLayout.LayoutString")
        Me.cmbBebedor.DesignTimeLayout = cmbBebedor_DesignTimeLayout
        Me.cmbBebedor.DisabledBackColor = System.Drawing.Color.White
        Me.cmbBebedor.Location = New System.Drawing.Point(320, 5)
        Me.cmbBebedor.Name = "cmbBebedor"
        Me.cmbBebedor.SelectedIndex = -1
        Me.cmbBebedor.SelectedItem = Nothing
        Me.cmbBebedor.Size = New System.Drawing.Size(128, 21)
        Me.cmbBebedor.TabIndex = 2
        '
        'cmbFumador
        '
        Me.TryDataBinding(Me.cmbFumador, New System.Windows.Forms.Binding("Value", Me, "Fumador", True))
        cmbFumador_DesignTimeLayout.LayoutString = resources.GetString("cmbFumador_DesignTimeLayout.LayoutString")
        Me.cmbFumador.DesignTimeLayout = cmbFumador_DesignTimeLayout
        Me.cmbFumador.DisabledBackColor = System.Drawing.Color.White
        Me.cmbFumador.Location = New System.Drawing.Point(72, 5)
        Me.cmbFumador.Name = "cmbFumador"
        Me.cmbFumador.SelectedIndex = -1
        Me.cmbFumador.SelectedItem = Nothing
        Me.cmbFumador.Size = New System.Drawing.Size(128, 21)
        Me.cmbFumador.TabIndex = 1
        '
        'lblFumador
        '
        Me.lblFumador.Location = New System.Drawing.Point(8, 6)
        Me.lblFumador.Name = "lblFumador"
        Me.lblFumador.Size = New System.Drawing.Size(57, 13)
        Me.lblFumador.TabIndex = 11
        Me.lblFumador.Text = "Fumador"
        '
        'lblBebedor
        '
        Me.lblBebedor.Location = New System.Drawing.Point(256, 7)
        Me.lblBebedor.Name = "lblBebedor"
        Me.lblBebedor.Size = New System.Drawing.Size(55, 13)
        Me.lblBebedor.TabIndex = 13
        Me.lblBebedor.Text = "Bebedor"
        '
        'pnlFichaMedicaTop
        '
        Me.pnlFichaMedicaTop.Controls.Add(Me.ulSexo)
        Me.pnlFichaMedicaTop.Controls.Add(Me.ulbFechaNacimiento)
        Me.pnlFichaMedicaTop.Controls.Add(Me.lblEstadoCivil)
        Me.pnlFichaMedicaTop.Controls.Add(Me.ulbDescEstadoCivil)
        Me.pnlFichaMedicaTop.Controls.Add(Me.PicFoto)
        Me.pnlFichaMedicaTop.Controls.Add(Me.FraDatosDiscapacidad)
        Me.pnlFichaMedicaTop.Controls.Add(Me.ulEdad)
        Me.pnlFichaMedicaTop.Controls.Add(Me.lblEdad)
        Me.pnlFichaMedicaTop.Controls.Add(Me.FraDatosContacto)
        Me.pnlFichaMedicaTop.Controls.Add(Me.lblFechaNacimiento)
        Me.pnlFichaMedicaTop.Controls.Add(Me.lblSexo)
        Me.pnlFichaMedicaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFichaMedicaTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlFichaMedicaTop.Name = "pnlFichaMedicaTop"
        Me.pnlFichaMedicaTop.Size = New System.Drawing.Size(769, 245)
        Me.pnlFichaMedicaTop.TabIndex = 10
        '
        'ulSexo
        '
        Me.ulSexo.Location = New System.Drawing.Point(350, 109)
        Me.ulSexo.Name = "ulSexo"
        Me.ulSexo.Size = New System.Drawing.Size(71, 24)
        Me.ulSexo.TabIndex = 31
        Me.ulSexo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ulbFechaNacimiento
        '
        Me.TryDataBinding(Me.ulbFechaNacimiento, New System.Windows.Forms.Binding("Text", Me.advIDOperario, "FechaNacimiento", True))
        Me.ulbFechaNacimiento.Location = New System.Drawing.Point(118, 109)
        Me.ulbFechaNacimiento.Name = "ulbFechaNacimiento"
        Me.ulbFechaNacimiento.Size = New System.Drawing.Size(90, 24)
        Me.ulbFechaNacimiento.TabIndex = 30
        Me.ulbFechaNacimiento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEstadoCivil
        '
        Me.lblEstadoCivil.Location = New System.Drawing.Point(433, 113)
        Me.lblEstadoCivil.Name = "lblEstadoCivil"
        Me.lblEstadoCivil.Size = New System.Drawing.Size(74, 13)
        Me.lblEstadoCivil.TabIndex = 29
        Me.lblEstadoCivil.Text = "Estado Civil"
        '
        'ulbDescEstadoCivil
        '
        Me.TryDataBinding(Me.ulbDescEstadoCivil, New System.Windows.Forms.Binding("Text", Me, "DescEstadoCivil", True))
        Me.ulbDescEstadoCivil.Location = New System.Drawing.Point(512, 109)
        Me.ulbDescEstadoCivil.Name = "ulbDescEstadoCivil"
        Me.ulbDescEstadoCivil.Size = New System.Drawing.Size(104, 24)
        Me.ulbDescEstadoCivil.TabIndex = 28
        Me.ulbDescEstadoCivil.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicFoto
        '
        Me.PicFoto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicFoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicFoto.Location = New System.Drawing.Point(624, 4)
        Me.PicFoto.Name = "PicFoto"
        Me.PicFoto.Size = New System.Drawing.Size(140, 140)
        Me.PicFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicFoto.TabIndex = 22
        Me.PicFoto.TabStop = False
        '
        'FraDatosDiscapacidad
        '
        Me.FraDatosDiscapacidad.Controls.Add(Me.ulGrado)
        Me.FraDatosDiscapacidad.Controls.Add(Me.txtDiagnosticoDiscapacidad)
        Me.FraDatosDiscapacidad.Controls.Add(Me.lblPorcentaje)
        Me.FraDatosDiscapacidad.Controls.Add(Me.ulDiscapacidad)
        Me.FraDatosDiscapacidad.Controls.Add(Me.lblIDDiscapacidad)
        Me.FraDatosDiscapacidad.Controls.Add(Me.lblGrado)
        Me.FraDatosDiscapacidad.Controls.Add(Me.lblDiagnosticoDiscapacidad)
        Me.FraDatosDiscapacidad.Location = New System.Drawing.Point(7, 142)
        Me.FraDatosDiscapacidad.Name = "FraDatosDiscapacidad"
        Me.FraDatosDiscapacidad.Size = New System.Drawing.Size(756, 99)
        Me.FraDatosDiscapacidad.TabIndex = 14
        Me.FraDatosDiscapacidad.TabStop = False
        Me.FraDatosDiscapacidad.Text = "Datos Discapacidad"
        '
        'ulGrado
        '
        Me.TryDataBinding(Me.ulGrado, New System.Windows.Forms.Binding("Text", Me, "Grado", True))
        Me.ulGrado.Location = New System.Drawing.Point(664, 25)
        Me.ulGrado.Name = "ulGrado"
        Me.ulGrado.Size = New System.Drawing.Size(64, 24)
        Me.ulGrado.TabIndex = 18
        Me.ulGrado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.Location = New System.Drawing.Point(729, 29)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(19, 13)
        Me.lblPorcentaje.TabIndex = 5
        Me.lblPorcentaje.Text = "%"
        '
        'ulDiscapacidad
        '
        Me.TryDataBinding(Me.ulDiscapacidad, New System.Windows.Forms.Binding("Text", Me, "descdiscapacidad", True))
        Me.ulDiscapacidad.Enabled = False
        Me.ulDiscapacidad.Location = New System.Drawing.Point(96, 25)
        Me.ulDiscapacidad.Name = "ulDiscapacidad"
        Me.ulDiscapacidad.Size = New System.Drawing.Size(512, 24)
        Me.ulDiscapacidad.TabIndex = 2
        '
        'lblIDDiscapacidad
        '
        Me.lblIDDiscapacidad.Location = New System.Drawing.Point(11, 28)
        Me.lblIDDiscapacidad.Name = "lblIDDiscapacidad"
        Me.lblIDDiscapacidad.Size = New System.Drawing.Size(82, 13)
        Me.lblIDDiscapacidad.TabIndex = 0
        Me.lblIDDiscapacidad.Text = "Discapacidad"
        '
        'lblDiagnosticoDiscapacidad
        '
        Me.lblDiagnosticoDiscapacidad.Location = New System.Drawing.Point(11, 53)
        Me.lblDiagnosticoDiscapacidad.Name = "lblDiagnosticoDiscapacidad"
        Me.lblDiagnosticoDiscapacidad.Size = New System.Drawing.Size(73, 13)
        Me.lblDiagnosticoDiscapacidad.TabIndex = 6
        Me.lblDiagnosticoDiscapacidad.Text = "Diagnóstico"
        '
        'ulEdad
        '
        Me.ulEdad.Location = New System.Drawing.Point(263, 109)
        Me.ulEdad.Name = "ulEdad"
        Me.ulEdad.Size = New System.Drawing.Size(40, 24)
        Me.ulEdad.TabIndex = 20
        Me.ulEdad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEdad
        '
        Me.lblEdad.Location = New System.Drawing.Point(222, 113)
        Me.lblEdad.Name = "lblEdad"
        Me.lblEdad.Size = New System.Drawing.Size(35, 13)
        Me.lblEdad.TabIndex = 19
        Me.lblEdad.Text = "Edad"
        '
        'FraDatosContacto
        '
        Me.FraDatosContacto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FraDatosContacto.Controls.Add(Me.ulbTelefono3)
        Me.FraDatosContacto.Controls.Add(Me.ulbTelefono2)
        Me.FraDatosContacto.Controls.Add(Me.ulbTelefono)
        Me.FraDatosContacto.Controls.Add(Me.ulbProvincia)
        Me.FraDatosContacto.Controls.Add(Me.ulbPoblacion)
        Me.FraDatosContacto.Controls.Add(Me.ulbCodPostal)
        Me.FraDatosContacto.Controls.Add(Me.ulbDireccion)
        Me.FraDatosContacto.Controls.Add(Me.lblDireccion)
        Me.FraDatosContacto.Controls.Add(Me.lblCodPostal)
        Me.FraDatosContacto.Controls.Add(Me.lblPoblacion)
        Me.FraDatosContacto.Controls.Add(Me.lblProvincia)
        Me.FraDatosContacto.Controls.Add(Me.lblTelefono)
        Me.FraDatosContacto.Location = New System.Drawing.Point(7, 6)
        Me.FraDatosContacto.Name = "FraDatosContacto"
        Me.FraDatosContacto.Size = New System.Drawing.Size(613, 96)
        Me.FraDatosContacto.TabIndex = 12
        Me.FraDatosContacto.TabStop = False
        Me.FraDatosContacto.Text = "Datos de Contacto"
        '
        'ulbTelefono3
        '
        Me.TryDataBinding(Me.ulbTelefono3, New System.Windows.Forms.Binding("Text", Me.advIDOperario, "Telefono3", True))
        Me.ulbTelefono3.Location = New System.Drawing.Point(268, 51)
        Me.ulbTelefono3.Name = "ulbTelefono3"
        Me.ulbTelefono3.Size = New System.Drawing.Size(92, 23)
        Me.ulbTelefono3.TabIndex = 18
        '
        'lblDireccion
        '
        Me.lblDireccion.Location = New System.Drawing.Point(6, 29)
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Size = New System.Drawing.Size(60, 13)
        Me.lblDireccion.TabIndex = 0
        Me.lblDireccion.Text = "Dirección"
        '
        'lblCodPostal
        '
        Me.lblCodPostal.Location = New System.Drawing.Point(280, 29)
        Me.lblCodPostal.Name = "lblCodPostal"
        Me.lblCodPostal.Size = New System.Drawing.Size(31, 13)
        Me.lblCodPostal.TabIndex = 2
        Me.lblCodPostal.Text = "C.P."
        '
        'lblPoblacion
        '
        Me.lblPoblacion.Location = New System.Drawing.Point(368, 29)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.lblPoblacion.TabIndex = 4
        Me.lblPoblacion.Text = "Población"
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(368, 57)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblProvincia.TabIndex = 6
        Me.lblProvincia.Text = "Provincia"
        '
        'lblTelefono
        '
        Me.lblTelefono.Location = New System.Drawing.Point(6, 57)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(56, 13)
        Me.lblTelefono.TabIndex = 8
        Me.lblTelefono.Text = "Teléfono"
        '
        'lblFechaNacimiento
        '
        Me.lblFechaNacimiento.Location = New System.Drawing.Point(7, 113)
        Me.lblFechaNacimiento.Name = "lblFechaNacimiento"
        Me.lblFechaNacimiento.Size = New System.Drawing.Size(107, 13)
        Me.lblFechaNacimiento.TabIndex = 13
        Me.lblFechaNacimiento.Text = "Fecha Nacimiento"
        '
        'lblSexo
        '
        Me.lblSexo.Location = New System.Drawing.Point(312, 113)
        Me.lblSexo.Name = "lblSexo"
        Me.lblSexo.Size = New System.Drawing.Size(36, 13)
        Me.lblSexo.TabIndex = 15
        Me.lblSexo.Text = "Sexo"
        '
        'TabPageVacunas
        '
        Me.TabPageVacunas.Controls.Add(Me.GridVacunas)
        Me.TabPageVacunas.Location = New System.Drawing.Point(1, 1)
        Me.TabPageVacunas.Name = "TabPageVacunas"
        Me.TabPageVacunas.Size = New System.Drawing.Size(769, 491)
        Me.TabPageVacunas.TabStop = True
        Me.TabPageVacunas.Text = "Vacunas"
        '
        'GridVacunas
        '
        Me.GridVacunas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDVacuna", "RHTipoVacuna", "IDVacuna", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescVacuna", "DescVacuna")}))})
        GridVacunas_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridVacunas_DesignTimeLayout_Reference_0.Instance"), Object)
        GridVacunas_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridVacunas_DesignTimeLayout_Reference_0})
        GridVacunas_DesignTimeLayout.LayoutString = resources.GetString("GridVacunas_DesignTimeLayout.LayoutString")
        Me.GridVacunas.DesignTimeLayout = GridVacunas_DesignTimeLayout
        Me.GridVacunas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVacunas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridVacunas.EntityName = "RHOperarioVacuna"
        Me.GridVacunas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridVacunas.ImageList = Me.ImageList1
        Me.GridVacunas.Location = New System.Drawing.Point(0, 0)
        Me.GridVacunas.Name = "GridVacunas"
        Me.GridVacunas.PrimaryDataFields = "IDOperario"
        Me.GridVacunas.SecondaryDataFields = "IDOperario"
        Me.GridVacunas.Size = New System.Drawing.Size(769, 491)
        Me.GridVacunas.TabIndex = 0
        Me.GridVacunas.ViewName = "vMntoRHOperarioVacuna"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        '
        'TabPageReconocimientos
        '
        Me.TabPageReconocimientos.Controls.Add(Me.GridReconocimientos)
        Me.TabPageReconocimientos.Location = New System.Drawing.Point(1, 1)
        Me.TabPageReconocimientos.Name = "TabPageReconocimientos"
        Me.TabPageReconocimientos.Size = New System.Drawing.Size(769, 491)
        Me.TabPageReconocimientos.TabStop = True
        Me.TabPageReconocimientos.Text = "Reconocimientos"
        '
        'GridReconocimientos
        '
        Me.GridReconocimientos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdReconocimiento", "RHTipoReconocimiento", "IDTipoReconocimiento", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipoReconocimiento", "Reconocimiento")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDEmpresa", "RHEmpresa", "IDEmpresa", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescEmpresa", "DescEmpresa")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDSeccion", "RHSeccion", "IDSeccion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescSeccion", "DescSeccion")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAptitud", "RHAptitud", "IDAptitud", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescAptitud", "DescAptitud")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoReconocimiento", "RHTipoReconocimiento", "IDTipoReconocimiento", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipoReconocimiento", "DescTipoReconocimiento")}))})
        GridReconocimientos_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridReconocimientos_DesignTimeLayout_Reference_0.Instance"), Object)
        GridReconocimientos_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridReconocimientos_DesignTimeLayout_Reference_0})
        GridReconocimientos_DesignTimeLayout.LayoutString = resources.GetString("GridReconocimientos_DesignTimeLayout.LayoutString")
        Me.GridReconocimientos.DesignTimeLayout = GridReconocimientos_DesignTimeLayout
        Me.GridReconocimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridReconocimientos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridReconocimientos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridReconocimientos.EntityName = "RHOperarioReconocimiento"
        Me.GridReconocimientos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridReconocimientos.ImageList = Me.ImageList1
        Me.GridReconocimientos.Location = New System.Drawing.Point(0, 0)
        Me.GridReconocimientos.Name = "GridReconocimientos"
        Me.GridReconocimientos.PrimaryDataFields = "IdOperario"
        Me.GridReconocimientos.SecondaryDataFields = "IdOperario"
        Me.GridReconocimientos.Size = New System.Drawing.Size(769, 491)
        Me.GridReconocimientos.TabIndex = 0
        Me.GridReconocimientos.ViewName = "vMntoRHOperarioReconocimiento"
        '
        'TabPagePatologiasNuevas
        '
        Me.TabPagePatologiasNuevas.Controls.Add(Me.GridPatologia)
        Me.TabPagePatologiasNuevas.Location = New System.Drawing.Point(1, 1)
        Me.TabPagePatologiasNuevas.Name = "TabPagePatologiasNuevas"
        Me.TabPagePatologiasNuevas.Size = New System.Drawing.Size(769, 491)
        Me.TabPagePatologiasNuevas.TabStop = True
        Me.TabPagePatologiasNuevas.Text = "Patologías Nuevas"
        '
        'GridPatologia
        '
        Me.GridPatologia.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPatologia", "RHPatologia", "IDPatologia", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescPatologia", "DescPatologia")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDEmpresa", "RHEmpresa", "IDEmpresa", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescEmpresa", "DescEmpresa")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDSeccion", "RHSeccion", "IDSeccion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescSeccion", "DescSeccion")}))})
        GridPatologia_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridPatologia_DesignTimeLayout_Reference_0.Instance"), Object)
        GridPatologia_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridPatologia_DesignTimeLayout_Reference_0})
        GridPatologia_DesignTimeLayout.LayoutString = resources.GetString("GridPatologia_DesignTimeLayout.LayoutString")
        Me.GridPatologia.DesignTimeLayout = GridPatologia_DesignTimeLayout
        Me.GridPatologia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPatologia.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridPatologia.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPatologia.EntityName = "RHOperarioPatologia"
        Me.GridPatologia.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridPatologia.ImageList = Me.ImageList1
        Me.GridPatologia.Location = New System.Drawing.Point(0, 0)
        Me.GridPatologia.Name = "GridPatologia"
        Me.GridPatologia.PrimaryDataFields = "IdOperario"
        Me.GridPatologia.SecondaryDataFields = "IdOperario"
        Me.GridPatologia.Size = New System.Drawing.Size(769, 491)
        Me.GridPatologia.TabIndex = 0
        Me.GridPatologia.ViewName = "vMntoRHOperarioPatologia"
        '
        'TabPageIT
        '
        Me.TabPageIT.Controls.Add(Me.GridIT)
        Me.TabPageIT.Location = New System.Drawing.Point(1, 1)
        Me.TabPageIT.Name = "TabPageIT"
        Me.TabPageIT.Size = New System.Drawing.Size(769, 491)
        Me.TabPageIT.TabStop = True
        Me.TabPageIT.Text = "I. T."
        '
        'GridIT
        '
        Me.GridIT.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdTipoIT", "RHTipoIT", "IdTipoIT", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipoIT", "DescTipoIT"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Incidente", "Incidente")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdEmpresa", "RHEmpresa", "IdEmpresa", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescEmpresa", "DescEmpresa")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdSeccion", "RHSeccion", "IdSeccion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescSeccion", "DescSeccion")}))})
        GridIT_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridIT_DesignTimeLayout_Reference_0.Instance"), Object)
        GridIT_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridIT_DesignTimeLayout_Reference_0})
        GridIT_DesignTimeLayout.LayoutString = resources.GetString("GridIT_DesignTimeLayout.LayoutString")
        Me.GridIT.DesignTimeLayout = GridIT_DesignTimeLayout
        Me.GridIT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridIT.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridIT.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridIT.EntityName = "RHOperarioIT"
        Me.GridIT.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridIT.ImageList = Me.ImageList1
        Me.GridIT.Location = New System.Drawing.Point(0, 0)
        Me.GridIT.Name = "GridIT"
        Me.GridIT.PrimaryDataFields = "IdOperario"
        Me.GridIT.SecondaryDataFields = "IdOperario"
        Me.GridIT.Size = New System.Drawing.Size(769, 491)
        Me.GridIT.TabIndex = 0
        Me.GridIT.ViewName = "vMntoRHOperarioITFMedica"
        '
        'TabPageAnalisis
        '
        Me.TabPageAnalisis.Controls.Add(Me.GridAnalisis)
        Me.TabPageAnalisis.Location = New System.Drawing.Point(1, 1)
        Me.TabPageAnalisis.Name = "TabPageAnalisis"
        Me.TabPageAnalisis.Size = New System.Drawing.Size(769, 491)
        Me.TabPageAnalisis.TabStop = True
        Me.TabPageAnalisis.Text = "Análisis"
        '
        'GridAnalisis
        '
        GridAnalisis_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridAnalisis_DesignTimeLayout_Reference_0.Instance"), Object)
        GridAnalisis_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridAnalisis_DesignTimeLayout_Reference_0})
        GridAnalisis_DesignTimeLayout.LayoutString = resources.GetString("GridAnalisis_DesignTimeLayout.LayoutString")
        Me.GridAnalisis.DesignTimeLayout = GridAnalisis_DesignTimeLayout
        Me.GridAnalisis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAnalisis.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridAnalisis.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAnalisis.EntityName = "RHOperarioAnalisis"
        Me.GridAnalisis.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridAnalisis.ImageList = Me.ImageList1
        Me.GridAnalisis.Location = New System.Drawing.Point(0, 0)
        Me.GridAnalisis.Name = "GridAnalisis"
        Me.GridAnalisis.PrimaryDataFields = "IdOperario"
        Me.GridAnalisis.SecondaryDataFields = "IdOperario"
        Me.GridAnalisis.Size = New System.Drawing.Size(769, 491)
        Me.GridAnalisis.TabIndex = 0
        Me.GridAnalisis.ViewName = "vMntoRHOperarioAnalisis"
        '
        'TabPagePruebasComplementarias
        '
        Me.TabPagePruebasComplementarias.Controls.Add(Me.GridPruebas)
        Me.TabPagePruebasComplementarias.Location = New System.Drawing.Point(1, 1)
        Me.TabPagePruebasComplementarias.Name = "TabPagePruebasComplementarias"
        Me.TabPagePruebasComplementarias.Size = New System.Drawing.Size(769, 491)
        Me.TabPagePruebasComplementarias.TabStop = True
        Me.TabPagePruebasComplementarias.Text = "Pruebas Comp."
        '
        'GridPruebas
        '
        Me.GridPruebas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPrueba", "RHPrueba", "IDPrueba", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescPrueba", "DescPrueba")}))})
        GridPruebas_DesignTimeLayout.LayoutString = resources.GetString("GridPruebas_DesignTimeLayout.LayoutString")
        Me.GridPruebas.DesignTimeLayout = GridPruebas_DesignTimeLayout
        Me.GridPruebas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPruebas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridPruebas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPruebas.EntityName = "RHOperarioPrueba"
        Me.GridPruebas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridPruebas.ImageList = Me.ImageList1
        Me.GridPruebas.Location = New System.Drawing.Point(0, 0)
        Me.GridPruebas.Name = "GridPruebas"
        Me.GridPruebas.PrimaryDataFields = "IdOperario"
        Me.GridPruebas.SecondaryDataFields = "IdOperario"
        Me.GridPruebas.Size = New System.Drawing.Size(769, 491)
        Me.GridPruebas.TabIndex = 0
        Me.GridPruebas.ViewName = "vMntoRHOperarioPrueba"
        '
        'TabPageSituacionLaboral
        '
        Me.TabPageSituacionLaboral.Controls.Add(Me.pnlContratoActivo)
        Me.TabPageSituacionLaboral.Controls.Add(Me.pnlLblDetalleContrato)
        Me.TabPageSituacionLaboral.Controls.Add(Me.pnlGridContratos)
        Me.TabPageSituacionLaboral.Key = "SituacionLaboral"
        Me.TabPageSituacionLaboral.Location = New System.Drawing.Point(1, 1)
        Me.TabPageSituacionLaboral.Name = "TabPageSituacionLaboral"
        Me.TabPageSituacionLaboral.Size = New System.Drawing.Size(769, 491)
        Me.TabPageSituacionLaboral.TabStop = True
        Me.TabPageSituacionLaboral.Text = "Situación Laboral"
        '
        'pnlContratoActivo
        '
        Me.pnlContratoActivo.Controls.Add(Me.FraBajas)
        Me.pnlContratoActivo.Controls.Add(Me.FraFechas)
        Me.pnlContratoActivo.Controls.Add(Me.Label1)
        Me.pnlContratoActivo.Controls.Add(Me.ntbReduccionJornada)
        Me.pnlContratoActivo.Controls.Add(Me.lblReduccionJornada)
        Me.pnlContratoActivo.Controls.Add(Me.lblIDContratoInem)
        Me.pnlContratoActivo.Controls.Add(Me.advIDContratoInem)
        Me.pnlContratoActivo.Controls.Add(Me.ulDescContratoInem)
        Me.pnlContratoActivo.Controls.Add(Me.ulDescCategoria)
        Me.pnlContratoActivo.Controls.Add(Me.advIdCategoria)
        Me.pnlContratoActivo.Controls.Add(Me.lblCategoria)
        Me.pnlContratoActivo.Controls.Add(Me.advIDContratoSS)
        Me.pnlContratoActivo.Controls.Add(Me.ulDescSeccion)
        Me.pnlContratoActivo.Controls.Add(Me.advIDSeccion)
        Me.pnlContratoActivo.Controls.Add(Me.ulDescEmpresa)
        Me.pnlContratoActivo.Controls.Add(Me.advIDEmpresa)
        Me.pnlContratoActivo.Controls.Add(Me.lblIDEmpresa)
        Me.pnlContratoActivo.Controls.Add(Me.lblIDSeccion)
        Me.pnlContratoActivo.Controls.Add(Me.ulDescEstado)
        Me.pnlContratoActivo.Controls.Add(Me.txtDuracionContrato)
        Me.pnlContratoActivo.Controls.Add(Me.ulDescContratoSS)
        Me.pnlContratoActivo.Controls.Add(Me.lblIDContratoSS)
        Me.pnlContratoActivo.Controls.Add(Me.lblRazonContrato)
        Me.pnlContratoActivo.Controls.Add(Me.lblDuracionContrato)
        Me.pnlContratoActivo.Controls.Add(Me.advIDEstado)
        Me.pnlContratoActivo.Controls.Add(Me.lblIDEstado)
        Me.pnlContratoActivo.Controls.Add(Me.txtRazonContrato)
        Me.pnlContratoActivo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContratoActivo.Location = New System.Drawing.Point(0, 191)
        Me.pnlContratoActivo.Name = "pnlContratoActivo"
        Me.pnlContratoActivo.Size = New System.Drawing.Size(769, 300)
        Me.pnlContratoActivo.TabIndex = 112
        '
        'FraBajas
        '
        Me.FraBajas.Controls.Add(Me.cbxFechaBaja)
        Me.FraBajas.Controls.Add(Me.lblFechaBaja)
        Me.FraBajas.Controls.Add(Me.advIdCausaBaja)
        Me.FraBajas.Controls.Add(Me.ulDescCausaBaja)
        Me.FraBajas.Controls.Add(Me.lblIdCausaBaja)
        Me.FraBajas.Location = New System.Drawing.Point(8, 232)
        Me.FraBajas.Name = "FraBajas"
        Me.FraBajas.Size = New System.Drawing.Size(752, 64)
        Me.FraBajas.TabIndex = 115
        Me.FraBajas.TabStop = False
        Me.FraBajas.Text = "Bajas"
        '
        'cbxFechaBaja
        '
        Me.cbxFechaBaja.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaBaja.Enabled = False
        Me.cbxFechaBaja.Location = New System.Drawing.Point(633, 28)
        Me.cbxFechaBaja.Name = "cbxFechaBaja"
        Me.cbxFechaBaja.Size = New System.Drawing.Size(98, 21)
        Me.cbxFechaBaja.TabIndex = 117
        '
        'lblFechaBaja
        '
        Me.lblFechaBaja.Location = New System.Drawing.Point(556, 28)
        Me.lblFechaBaja.Name = "lblFechaBaja"
        Me.lblFechaBaja.Size = New System.Drawing.Size(70, 13)
        Me.lblFechaBaja.TabIndex = 150
        Me.lblFechaBaja.Text = "Fecha Baja"
        '
        'advIdCausaBaja
        '
        Me.advIdCausaBaja.DisabledBackColor = System.Drawing.Color.White
        Me.advIdCausaBaja.Enabled = False
        Me.advIdCausaBaja.Location = New System.Drawing.Point(96, 26)
        Me.advIdCausaBaja.Name = "advIdCausaBaja"
        Me.advIdCausaBaja.Size = New System.Drawing.Size(72, 23)
        Me.advIdCausaBaja.TabIndex = 116
        '
        'ulDescCausaBaja
        '
        Me.ulDescCausaBaja.Enabled = False
        Me.ulDescCausaBaja.Location = New System.Drawing.Point(176, 26)
        Me.ulDescCausaBaja.Name = "ulDescCausaBaja"
        Me.ulDescCausaBaja.Size = New System.Drawing.Size(312, 23)
        Me.ulDescCausaBaja.TabIndex = 149
        '
        'lblIdCausaBaja
        '
        Me.lblIdCausaBaja.Location = New System.Drawing.Point(21, 28)
        Me.lblIdCausaBaja.Name = "lblIdCausaBaja"
        Me.lblIdCausaBaja.Size = New System.Drawing.Size(73, 13)
        Me.lblIdCausaBaja.TabIndex = 148
        Me.lblIdCausaBaja.Text = "Causa Baja"
        '
        'FraFechas
        '
        Me.FraFechas.Controls.Add(Me.cbxFechaIngreso)
        Me.FraFechas.Controls.Add(Me.lblFechaIngreso)
        Me.FraFechas.Controls.Add(Me.cbxFechaFinContrato)
        Me.FraFechas.Controls.Add(Me.cbxFechaInicioContrato)
        Me.FraFechas.Controls.Add(Me.lblFechaInicio)
        Me.FraFechas.Controls.Add(Me.lblFechaFin)
        Me.FraFechas.Location = New System.Drawing.Point(8, 110)
        Me.FraFechas.Name = "FraFechas"
        Me.FraFechas.Size = New System.Drawing.Size(752, 64)
        Me.FraFechas.TabIndex = 108
        Me.FraFechas.TabStop = False
        Me.FraFechas.Text = "Fechas"
        '
        'cbxFechaIngreso
        '
        Me.cbxFechaIngreso.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaIngreso.Enabled = False
        Me.cbxFechaIngreso.Location = New System.Drawing.Point(425, 28)
        Me.cbxFechaIngreso.Name = "cbxFechaIngreso"
        Me.cbxFechaIngreso.Size = New System.Drawing.Size(98, 21)
        Me.cbxFechaIngreso.TabIndex = 111
        '
        'lblFechaIngreso
        '
        Me.lblFechaIngreso.Location = New System.Drawing.Point(369, 29)
        Me.lblFechaIngreso.Name = "lblFechaIngreso"
        Me.lblFechaIngreso.Size = New System.Drawing.Size(51, 13)
        Me.lblFechaIngreso.TabIndex = 141
        Me.lblFechaIngreso.Text = "Ingreso"
        '
        'cbxFechaFinContrato
        '
        Me.cbxFechaFinContrato.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFinContrato.Enabled = False
        Me.cbxFechaFinContrato.Location = New System.Drawing.Point(233, 28)
        Me.cbxFechaFinContrato.Name = "cbxFechaFinContrato"
        Me.cbxFechaFinContrato.Size = New System.Drawing.Size(98, 21)
        Me.cbxFechaFinContrato.TabIndex = 110
        '
        'cbxFechaInicioContrato
        '
        Me.cbxFechaInicioContrato.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicioContrato.Enabled = False
        Me.cbxFechaInicioContrato.Location = New System.Drawing.Point(65, 28)
        Me.cbxFechaInicioContrato.Name = "cbxFechaInicioContrato"
        Me.cbxFechaInicioContrato.Size = New System.Drawing.Size(98, 21)
        Me.cbxFechaInicioContrato.TabIndex = 109
        '
        'lblFechaInicio
        '
        Me.lblFechaInicio.Location = New System.Drawing.Point(21, 29)
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Size = New System.Drawing.Size(38, 13)
        Me.lblFechaInicio.TabIndex = 139
        Me.lblFechaInicio.Text = "Inicio"
        '
        'lblFechaFin
        '
        Me.lblFechaFin.Location = New System.Drawing.Point(204, 29)
        Me.lblFechaFin.Name = "lblFechaFin"
        Me.lblFechaFin.Size = New System.Drawing.Size(23, 13)
        Me.lblFechaFin.TabIndex = 140
        Me.lblFechaFin.Text = "Fin"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(536, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 13)
        Me.Label1.TabIndex = 149
        Me.Label1.Text = "%"
        '
        'ntbReduccionJornada
        '
        Me.ntbReduccionJornada.DisabledBackColor = System.Drawing.Color.White
        Me.ntbReduccionJornada.Enabled = False
        Me.ntbReduccionJornada.Location = New System.Drawing.Point(464, 33)
        Me.ntbReduccionJornada.Name = "ntbReduccionJornada"
        Me.ntbReduccionJornada.Size = New System.Drawing.Size(64, 21)
        Me.ntbReduccionJornada.TabIndex = 103
        '
        'lblReduccionJornada
        '
        Me.lblReduccionJornada.AutoSize = False
        Me.lblReduccionJornada.Location = New System.Drawing.Point(396, 32)
        Me.lblReduccionJornada.Name = "lblReduccionJornada"
        Me.lblReduccionJornada.Size = New System.Drawing.Size(62, 30)
        Me.lblReduccionJornada.TabIndex = 147
        Me.lblReduccionJornada.Text = "Tiempo Parcial"
        '
        'lblIDContratoInem
        '
        Me.lblIDContratoInem.Location = New System.Drawing.Point(9, 87)
        Me.lblIDContratoInem.Name = "lblIDContratoInem"
        Me.lblIDContratoInem.Size = New System.Drawing.Size(90, 13)
        Me.lblIDContratoInem.TabIndex = 141
        Me.lblIDContratoInem.Text = "Contrato INEM"
        '
        'advIDContratoInem
        '
        Me.advIDContratoInem.DisabledBackColor = System.Drawing.Color.White
        Me.advIDContratoInem.Enabled = False
        Me.advIDContratoInem.EntityName = "RHContratoInem"
        Me.advIDContratoInem.Location = New System.Drawing.Point(101, 84)
        Me.advIDContratoInem.Name = "advIDContratoInem"
        Me.advIDContratoInem.PrimaryDataFields = "IDContratoInem"
        Me.advIDContratoInem.SecondaryDataFields = "IDContratoInem"
        Me.advIDContratoInem.Size = New System.Drawing.Size(64, 23)
        Me.advIDContratoInem.TabIndex = 106
        '
        'ulDescContratoInem
        '
        Me.ulDescContratoInem.Enabled = False
        Me.ulDescContratoInem.Location = New System.Drawing.Point(167, 84)
        Me.ulDescContratoInem.Name = "ulDescContratoInem"
        Me.ulDescContratoInem.Size = New System.Drawing.Size(216, 23)
        Me.ulDescContratoInem.TabIndex = 139
        '
        'ulDescCategoria
        '
        Me.ulDescCategoria.Location = New System.Drawing.Point(167, 32)
        Me.ulDescCategoria.Name = "ulDescCategoria"
        Me.ulDescCategoria.Size = New System.Drawing.Size(216, 24)
        Me.ulDescCategoria.TabIndex = 138
        '
        'advIdCategoria
        '
        Me.advIdCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advIdCategoria.Enabled = False
        Me.advIdCategoria.Location = New System.Drawing.Point(101, 32)
        Me.advIdCategoria.Name = "advIdCategoria"
        Me.advIdCategoria.Size = New System.Drawing.Size(64, 23)
        Me.advIdCategoria.TabIndex = 102
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(9, 34)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 136
        Me.lblCategoria.Text = "Categoría"
        '
        'advIDContratoSS
        '
        Me.advIDContratoSS.DisabledBackColor = System.Drawing.Color.White
        Me.advIDContratoSS.Enabled = False
        Me.advIDContratoSS.EntityName = "RHContratoSS"
        Me.advIDContratoSS.Location = New System.Drawing.Point(101, 58)
        Me.advIDContratoSS.Name = "advIDContratoSS"
        Me.advIDContratoSS.PrimaryDataFields = "IDContratoSS"
        Me.advIDContratoSS.SecondaryDataFields = "IDContratoSS"
        Me.advIDContratoSS.Size = New System.Drawing.Size(64, 23)
        Me.advIDContratoSS.TabIndex = 104
        '
        'ulDescSeccion
        '
        Me.ulDescSeccion.Location = New System.Drawing.Point(536, 6)
        Me.ulDescSeccion.Name = "ulDescSeccion"
        Me.ulDescSeccion.Size = New System.Drawing.Size(224, 23)
        Me.ulDescSeccion.TabIndex = 130
        '
        'advIDSeccion
        '
        Me.advIDSeccion.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSeccion.Enabled = False
        Me.advIDSeccion.EntityName = "RHSeccion"
        Me.advIDSeccion.Location = New System.Drawing.Point(464, 6)
        Me.advIDSeccion.Name = "advIDSeccion"
        Me.advIDSeccion.PrimaryDataFields = "IDSeccion"
        Me.advIDSeccion.SecondaryDataFields = "IDSeccion"
        Me.advIDSeccion.Size = New System.Drawing.Size(64, 23)
        Me.advIDSeccion.TabIndex = 101
        '
        'ulDescEmpresa
        '
        Me.ulDescEmpresa.Location = New System.Drawing.Point(167, 6)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(216, 23)
        Me.ulDescEmpresa.TabIndex = 127
        '
        'advIDEmpresa
        '
        Me.advIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEmpresa.Enabled = False
        Me.advIDEmpresa.EntityName = "RHEmpresa"
        Me.advIDEmpresa.Location = New System.Drawing.Point(101, 6)
        Me.advIDEmpresa.Name = "advIDEmpresa"
        Me.advIDEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.Size = New System.Drawing.Size(64, 23)
        Me.advIDEmpresa.TabIndex = 100
        '
        'lblIDEmpresa
        '
        Me.lblIDEmpresa.Location = New System.Drawing.Point(9, 9)
        Me.lblIDEmpresa.Name = "lblIDEmpresa"
        Me.lblIDEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblIDEmpresa.TabIndex = 125
        Me.lblIDEmpresa.Text = "Empresa"
        '
        'lblIDSeccion
        '
        Me.lblIDSeccion.Location = New System.Drawing.Point(396, 9)
        Me.lblIDSeccion.Name = "lblIDSeccion"
        Me.lblIDSeccion.Size = New System.Drawing.Size(51, 13)
        Me.lblIDSeccion.TabIndex = 128
        Me.lblIDSeccion.Text = "Sección"
        '
        'ulDescEstado
        '
        Me.ulDescEstado.Location = New System.Drawing.Point(536, 58)
        Me.ulDescEstado.Name = "ulDescEstado"
        Me.ulDescEstado.Size = New System.Drawing.Size(224, 23)
        Me.ulDescEstado.TabIndex = 124
        '
        'txtDuracionContrato
        '
        Me.txtDuracionContrato.DisabledBackColor = System.Drawing.Color.White
        Me.txtDuracionContrato.Enabled = False
        Me.txtDuracionContrato.Location = New System.Drawing.Point(101, 208)
        Me.txtDuracionContrato.Name = "txtDuracionContrato"
        Me.txtDuracionContrato.Size = New System.Drawing.Size(296, 21)
        Me.txtDuracionContrato.TabIndex = 113
        '
        'ulDescContratoSS
        '
        Me.ulDescContratoSS.Location = New System.Drawing.Point(167, 58)
        Me.ulDescContratoSS.Name = "ulDescContratoSS"
        Me.ulDescContratoSS.Size = New System.Drawing.Size(216, 23)
        Me.ulDescContratoSS.TabIndex = 113
        '
        'lblIDContratoSS
        '
        Me.lblIDContratoSS.Location = New System.Drawing.Point(9, 61)
        Me.lblIDContratoSS.Name = "lblIDContratoSS"
        Me.lblIDContratoSS.Size = New System.Drawing.Size(89, 13)
        Me.lblIDContratoSS.TabIndex = 112
        Me.lblIDContratoSS.Text = "Contrato S. S."
        '
        'lblRazonContrato
        '
        Me.lblRazonContrato.Location = New System.Drawing.Point(9, 184)
        Me.lblRazonContrato.Name = "lblRazonContrato"
        Me.lblRazonContrato.Size = New System.Drawing.Size(96, 13)
        Me.lblRazonContrato.TabIndex = 120
        Me.lblRazonContrato.Text = "Razón Contrato"
        '
        'lblDuracionContrato
        '
        Me.lblDuracionContrato.Location = New System.Drawing.Point(9, 208)
        Me.lblDuracionContrato.Name = "lblDuracionContrato"
        Me.lblDuracionContrato.Size = New System.Drawing.Size(58, 13)
        Me.lblDuracionContrato.TabIndex = 122
        Me.lblDuracionContrato.Text = "Duración"
        '
        'advIDEstado
        '
        Me.advIDEstado.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEstado.Enabled = False
        Me.advIDEstado.EntityName = "RHEstadoContrato"
        Me.advIDEstado.Location = New System.Drawing.Point(464, 58)
        Me.advIDEstado.Name = "advIDEstado"
        Me.advIDEstado.PrimaryDataFields = "IDEstado"
        Me.advIDEstado.SecondaryDataFields = "IDEstado"
        Me.advIDEstado.Size = New System.Drawing.Size(64, 23)
        Me.advIDEstado.TabIndex = 105
        '
        'lblIDEstado
        '
        Me.lblIDEstado.Location = New System.Drawing.Point(396, 63)
        Me.lblIDEstado.Name = "lblIDEstado"
        Me.lblIDEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblIDEstado.TabIndex = 116
        Me.lblIDEstado.Text = "Estado"
        '
        'txtRazonContrato
        '
        Me.txtRazonContrato.DisabledBackColor = System.Drawing.Color.White
        Me.txtRazonContrato.Enabled = False
        Me.txtRazonContrato.Location = New System.Drawing.Point(101, 184)
        Me.txtRazonContrato.Name = "txtRazonContrato"
        Me.txtRazonContrato.Size = New System.Drawing.Size(296, 21)
        Me.txtRazonContrato.TabIndex = 112
        '
        'pnlLblDetalleContrato
        '
        Me.pnlLblDetalleContrato.Controls.Add(Me.lblDetalleContrato)
        Me.pnlLblDetalleContrato.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblDetalleContrato.Location = New System.Drawing.Point(0, 159)
        Me.pnlLblDetalleContrato.Name = "pnlLblDetalleContrato"
        Me.pnlLblDetalleContrato.Size = New System.Drawing.Size(769, 32)
        Me.pnlLblDetalleContrato.TabIndex = 114
        '
        'lblDetalleContrato
        '
        Me.lblDetalleContrato.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetalleContrato.Location = New System.Drawing.Point(8, 0)
        Me.lblDetalleContrato.Name = "lblDetalleContrato"
        Me.lblDetalleContrato.Size = New System.Drawing.Size(160, 32)
        Me.lblDetalleContrato.TabIndex = 87
        Me.lblDetalleContrato.Tag = ""
        Me.lblDetalleContrato.Text = "Detalle Contrato"
        Me.lblDetalleContrato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlGridContratos
        '
        Me.pnlGridContratos.Controls.Add(Me.GridContratos)
        Me.pnlGridContratos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlGridContratos.Location = New System.Drawing.Point(0, 0)
        Me.pnlGridContratos.Name = "pnlGridContratos"
        Me.pnlGridContratos.Size = New System.Drawing.Size(769, 159)
        Me.pnlGridContratos.TabIndex = 113
        '
        'GridContratos
        '
        Me.GridContratos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridContratos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridContratos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridContratos_DesignTimeLayout.LayoutString = resources.GetString("GridContratos_DesignTimeLayout.LayoutString")
        Me.GridContratos.DesignTimeLayout = GridContratos_DesignTimeLayout
        Me.GridContratos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridContratos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridContratos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridContratos.EntityName = Nothing
        Me.GridContratos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridContratos.Location = New System.Drawing.Point(0, 0)
        Me.GridContratos.Name = "GridContratos"
        Me.GridContratos.PrimaryDataFields = Nothing
        Me.GridContratos.SecondaryDataFields = Nothing
        Me.GridContratos.Size = New System.Drawing.Size(769, 159)
        Me.GridContratos.TabIndex = 99
        Me.GridContratos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridContratos.ViewName = Nothing
        '
        'MntoFichaMedica
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(800, 630)
        Me.CreateTransaction = True
        Me.EntityName = "RHFichaMedica"
        Me.Name = "MntoFichaMedica"
        Me.NavigationFields = "IDoperario"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.advIDOperario})
        Me.Text = "MntoFichaMedica"
        Me.ViewName = "vMntoRHFichaMedica"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.TabFichaMedica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFichaMedica.ResumeLayout(False)
        Me.TabPageFicha.ResumeLayout(False)
        Me.pnlFichaMedicaFill.ResumeLayout(False)
        Me.pnlObservaciones.ResumeLayout(False)
        Me.pnlObservaciones.PerformLayout()
        Me.pnllblObservaciones.ResumeLayout(False)
        Me.pnllblObservaciones.PerformLayout()
        CType(Me.TabDatosMedicos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDatosMedicos.ResumeLayout(False)
        Me.TabPageDatosMedicos.ResumeLayout(False)
        Me.pnlDatosMedicosTop.ResumeLayout(False)
        Me.pnlDatosMedicosTop.PerformLayout()
        Me.TabPageHabitos.ResumeLayout(False)
        Me.pnlHabitosFill.ResumeLayout(False)
        Me.pnlHabitosFill.PerformLayout()
        Me.pnlHabitosTop.ResumeLayout(False)
        Me.pnlHabitosTop.PerformLayout()
        CType(Me.cmbBebedor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFumador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFichaMedicaTop.ResumeLayout(False)
        Me.pnlFichaMedicaTop.PerformLayout()
        CType(Me.PicFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraDatosDiscapacidad.ResumeLayout(False)
        Me.FraDatosDiscapacidad.PerformLayout()
        Me.FraDatosContacto.ResumeLayout(False)
        Me.FraDatosContacto.PerformLayout()
        Me.TabPageVacunas.ResumeLayout(False)
        CType(Me.GridVacunas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageReconocimientos.ResumeLayout(False)
        CType(Me.GridReconocimientos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePatologiasNuevas.ResumeLayout(False)
        CType(Me.GridPatologia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageIT.ResumeLayout(False)
        CType(Me.GridIT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageAnalisis.ResumeLayout(False)
        CType(Me.GridAnalisis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePruebasComplementarias.ResumeLayout(False)
        CType(Me.GridPruebas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSituacionLaboral.ResumeLayout(False)
        Me.pnlContratoActivo.ResumeLayout(False)
        Me.pnlContratoActivo.PerformLayout()
        Me.FraBajas.ResumeLayout(False)
        Me.FraBajas.PerformLayout()
        Me.FraFechas.ResumeLayout(False)
        Me.FraFechas.PerformLayout()
        Me.pnlLblDetalleContrato.ResumeLayout(False)
        Me.pnlGridContratos.ResumeLayout(False)
        CType(Me.GridContratos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
