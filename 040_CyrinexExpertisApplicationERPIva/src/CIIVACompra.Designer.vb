<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIIVACompra
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridIVA_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIIVACompra))
        Dim cboTipoIVA_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboTaxCode_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboBaseImpMenor0_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboBaseImpMayor0_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboSituacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboEnviarSII_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboFrasImportacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboFrasRectificativas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboExtranjero_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboCEE_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboEjercicio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboContador_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboAñoDeclaracionIVA_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboContabilizado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboNDeclaracionIVA_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboDeclarado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridBasesImponibles_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.GridIVA = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FraFilterPanel = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.cboTipoIVA = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblTipoIVA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboTaxCode = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblIvaTipo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTaxCode = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDTipoIVA = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.cboBaseImpMenor0 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cboBaseImpMayor0 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblBaseImpMenor0 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblBaseImpMayor0 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboSituacion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cboEnviarSII = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblSituacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblEnviarSII = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFrasImportacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboFrasImportacion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblFrasRectificativas = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboFrasRectificativas = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblExtranjero = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboExtranjero = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblCEE = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboCEE = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblEjercicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboEjercicio = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cboContador = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblAñoDeclaracionIVA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblDeclarado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboAñoDeclaracionIVA = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cboContabilizado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cboNDeclaracionIVA = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cboDeclarado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblContabilizado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblNDeclaracionIVA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIdProveedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFactHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.clbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.advIdProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advFactHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.clbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.advFactDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFactDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTotalIVAIntrastat = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTotalIVAISP = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTotalIVA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxTotalIVAIntrastat = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxTotalIVAISP = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxTotalIVA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.TabIVA = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPageIVAFactura = New Janus.Windows.UI.Tab.UITabPage()
        Me.TabPageIVABasesImponibles = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridBasesImponibles = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlTotales = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.pnlIVA = New Cyrinex.Expertis.Engine.UI.Panel()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.GridIVA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraFilterPanel.SuspendLayout()
        CType(Me.cboTipoIVA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTaxCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboBaseImpMenor0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboBaseImpMayor0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSituacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEnviarSII, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFrasImportacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFrasRectificativas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboExtranjero, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCEE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboContador, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAñoDeclaracionIVA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboContabilizado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNDeclaracionIVA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDeclarado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabIVA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabIVA.SuspendLayout()
        Me.TabPageIVAFactura.SuspendLayout()
        Me.TabPageIVABasesImponibles.SuspendLayout()
        CType(Me.GridBasesImponibles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotales.suspendlayout()
        Me.pnlIVA.suspendlayout()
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
        Me.MainPanel.Controls.Add(Me.TabIVA)
        Me.MainPanel.Controls.Add(Me.pnlTotales)
        Me.MainPanel.Controls.Add(Me.FraFilterPanel)
        Me.MainPanel.Size = New System.Drawing.Size(838, 489)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(838, 489)
        '
        'GridIVA
        '
        Me.GridIVA.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridIVA.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridIVA.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridIVA_DesignTimeLayout.LayoutString = resources.GetString("GridIVA_DesignTimeLayout.LayoutString")
        Me.GridIVA.DesignTimeLayout = GridIVA_DesignTimeLayout
        Me.GridIVA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridIVA.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridIVA.EntityName = "FacturaCompraCabecera"
        Me.GridIVA.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridIVA.ImageList = Me.ImageList1
        Me.GridIVA.KeyField = "IDFactura"
        Me.GridIVA.Location = New System.Drawing.Point(0, 0)
        Me.GridIVA.Name = "GridIVA"
        Me.GridIVA.PrimaryDataFields = Nothing
        Me.GridIVA.SecondaryDataFields = Nothing
        Me.GridIVA.Size = New System.Drawing.Size(836, 284)
        Me.GridIVA.TabIndex = 0
        Me.GridIVA.UseCheck = True
        Me.GridIVA.ViewName = "vCTLCIIVACompra"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "add2.ico")
        Me.ImageList1.Images.SetKeyName(1, "delete2.ico")
        '
        'FraFilterPanel
        '
        Me.FraFilterPanel.Controls.Add(Me.pnlIVA)
        Me.FraFilterPanel.Controls.Add(Me.cboBaseImpMenor0)
        Me.FraFilterPanel.Controls.Add(Me.cboBaseImpMayor0)
        Me.FraFilterPanel.Controls.Add(Me.lblBaseImpMenor0)
        Me.FraFilterPanel.Controls.Add(Me.lblBaseImpMayor0)
        Me.FraFilterPanel.Controls.Add(Me.cboSituacion)
        Me.FraFilterPanel.Controls.Add(Me.cboEnviarSII)
        Me.FraFilterPanel.Controls.Add(Me.lblSituacion)
        Me.FraFilterPanel.Controls.Add(Me.lblEnviarSII)
        Me.FraFilterPanel.Controls.Add(Me.lblFrasImportacion)
        Me.FraFilterPanel.Controls.Add(Me.cboFrasImportacion)
        Me.FraFilterPanel.Controls.Add(Me.lblFrasRectificativas)
        Me.FraFilterPanel.Controls.Add(Me.cboFrasRectificativas)
        Me.FraFilterPanel.Controls.Add(Me.lblExtranjero)
        Me.FraFilterPanel.Controls.Add(Me.cboExtranjero)
        Me.FraFilterPanel.Controls.Add(Me.lblCEE)
        Me.FraFilterPanel.Controls.Add(Me.cboCEE)
        Me.FraFilterPanel.Controls.Add(Me.lblEjercicio)
        Me.FraFilterPanel.Controls.Add(Me.lblContador)
        Me.FraFilterPanel.Controls.Add(Me.cboEjercicio)
        Me.FraFilterPanel.Controls.Add(Me.cboContador)
        Me.FraFilterPanel.Controls.Add(Me.lblAñoDeclaracionIVA)
        Me.FraFilterPanel.Controls.Add(Me.lblDeclarado)
        Me.FraFilterPanel.Controls.Add(Me.cboAñoDeclaracionIVA)
        Me.FraFilterPanel.Controls.Add(Me.cboContabilizado)
        Me.FraFilterPanel.Controls.Add(Me.cboNDeclaracionIVA)
        Me.FraFilterPanel.Controls.Add(Me.cboDeclarado)
        Me.FraFilterPanel.Controls.Add(Me.lblContabilizado)
        Me.FraFilterPanel.Controls.Add(Me.lblNDeclaracionIVA)
        Me.FraFilterPanel.Controls.Add(Me.lblIdProveedor)
        Me.FraFilterPanel.Controls.Add(Me.lblFactHasta)
        Me.FraFilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FraFilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FraFilterPanel.Controls.Add(Me.clbFechaHasta)
        Me.FraFilterPanel.Controls.Add(Me.advIdProveedor)
        Me.FraFilterPanel.Controls.Add(Me.advFactHasta)
        Me.FraFilterPanel.Controls.Add(Me.clbFechaDesde)
        Me.FraFilterPanel.Controls.Add(Me.advFactDesde)
        Me.FraFilterPanel.Controls.Add(Me.lblFactDesde)
        Me.FraFilterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraFilterPanel.Location = New System.Drawing.Point(0, 341)
        Me.FraFilterPanel.Name = "FraFilterPanel"
        Me.FraFilterPanel.Size = New System.Drawing.Size(838, 148)
        Me.FraFilterPanel.TabIndex = 2
        Me.FraFilterPanel.TabStop = False
        Me.FraFilterPanel.Text = "Criterios de Selección"
        '
        'cboTipoIVA
        '
        cboTipoIVA_DesignTimeLayout.LayoutString = resources.GetString("cboTipoIVA_DesignTimeLayout.LayoutString")
        Me.cboTipoIVA.DesignTimeLayout = cboTipoIVA_DesignTimeLayout
        Me.cboTipoIVA.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoIVA.DisplayMember = "Text"
        Me.cboTipoIVA.Location = New System.Drawing.Point(93, 28)
        Me.cboTipoIVA.Name = "cboTipoIVA"
        Me.cboTipoIVA.SelectedIndex = -1
        Me.cboTipoIVA.SelectedItem = Nothing
        Me.cboTipoIVA.Size = New System.Drawing.Size(250, 21)
        Me.cboTipoIVA.TabIndex = 5
        Me.cboTipoIVA.ValueMember = "Value"
        '
        'lblTipoIVA
        '
        Me.lblTipoIVA.Location = New System.Drawing.Point(5, 8)
        Me.lblTipoIVA.Name = "lblTipoIVA"
        Me.lblTipoIVA.Size = New System.Drawing.Size(38, 13)
        Me.lblTipoIVA.TabIndex = 0
        Me.lblTipoIVA.Tag = ""
        Me.lblTipoIVA.Text = "I.V.A."
        '
        'cboTaxCode
        '
        cboTaxCode_DesignTimeLayout.LayoutString = resources.GetString("cboTaxCode_DesignTimeLayout.LayoutString")
        Me.cboTaxCode.DesignTimeLayout = cboTaxCode_DesignTimeLayout
        Me.cboTaxCode.DisabledBackColor = System.Drawing.Color.White
        Me.cboTaxCode.DisplayMember = "Text"
        Me.cboTaxCode.Location = New System.Drawing.Point(243, 4)
        Me.cboTaxCode.Name = "cboTaxCode"
        Me.cboTaxCode.SelectedIndex = -1
        Me.cboTaxCode.SelectedItem = Nothing
        Me.cboTaxCode.Size = New System.Drawing.Size(100, 21)
        Me.cboTaxCode.TabIndex = 3
        Me.cboTaxCode.ValueMember = "Value"
        '
        'lblIvaTipo
        '
        Me.lblIvaTipo.Location = New System.Drawing.Point(5, 32)
        Me.lblIvaTipo.Name = "lblIvaTipo"
        Me.lblIvaTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblIvaTipo.TabIndex = 4
        Me.lblIvaTipo.Tag = ""
        Me.lblIvaTipo.Text = "Tipo"
        '
        'lblTaxCode
        '
        Me.lblTaxCode.Location = New System.Drawing.Point(196, 8)
        Me.lblTaxCode.Name = "lblTaxCode"
        Me.lblTaxCode.Size = New System.Drawing.Size(61, 13)
        Me.lblTaxCode.TabIndex = 2
        Me.lblTaxCode.Tag = ""
        Me.lblTaxCode.Text = "Tax Code"
        '
        'AdvIDTipoIVA
        '
        Me.AdvIDTipoIVA.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoIVA.EntityName = "TipoIVA"
        Me.AdvIDTipoIVA.Location = New System.Drawing.Point(93, 3)
        Me.AdvIDTipoIVA.Name = "AdvIDTipoIVA"
        Me.AdvIDTipoIVA.PrimaryDataFields = "IDTipoIVA"
        Me.AdvIDTipoIVA.SecondaryDataFields = "IDTipoIVA"
        Me.AdvIDTipoIVA.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDTipoIVA.TabIndex = 1
        Me.AdvIDTipoIVA.ViewName = "tbMaestroTipoIVA"
        '
        'cboBaseImpMenor0
        '
        Me.cboBaseImpMenor0.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboBaseImpMenor0_DesignTimeLayout.LayoutString = resources.GetString("cboBaseImpMenor0_DesignTimeLayout.LayoutString")
        Me.cboBaseImpMenor0.DesignTimeLayout = cboBaseImpMenor0_DesignTimeLayout
        Me.cboBaseImpMenor0.DisabledBackColor = System.Drawing.Color.White
        Me.cboBaseImpMenor0.DisplayMember = "IDEjercicio"
        Me.cboBaseImpMenor0.Location = New System.Drawing.Point(776, 93)
        Me.cboBaseImpMenor0.Name = "cboBaseImpMenor0"
        Me.cboBaseImpMenor0.SelectedIndex = -1
        Me.cboBaseImpMenor0.SelectedItem = Nothing
        Me.cboBaseImpMenor0.Size = New System.Drawing.Size(60, 21)
        Me.cboBaseImpMenor0.TabIndex = 36
        Me.cboBaseImpMenor0.ValueMember = "IDEjercicio"
        '
        'cboBaseImpMayor0
        '
        Me.cboBaseImpMayor0.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboBaseImpMayor0_DesignTimeLayout.LayoutString = resources.GetString("cboBaseImpMayor0_DesignTimeLayout.LayoutString")
        Me.cboBaseImpMayor0.DesignTimeLayout = cboBaseImpMayor0_DesignTimeLayout
        Me.cboBaseImpMayor0.DisabledBackColor = System.Drawing.Color.White
        Me.cboBaseImpMayor0.DisplayMember = "IDEjercicio"
        Me.cboBaseImpMayor0.Location = New System.Drawing.Point(776, 70)
        Me.cboBaseImpMayor0.Name = "cboBaseImpMayor0"
        Me.cboBaseImpMayor0.SelectedIndex = -1
        Me.cboBaseImpMayor0.SelectedItem = Nothing
        Me.cboBaseImpMayor0.Size = New System.Drawing.Size(60, 21)
        Me.cboBaseImpMayor0.TabIndex = 34
        Me.cboBaseImpMayor0.ValueMember = "IDEjercicio"
        '
        'lblBaseImpMenor0
        '
        Me.lblBaseImpMenor0.Location = New System.Drawing.Point(686, 97)
        Me.lblBaseImpMenor0.Name = "lblBaseImpMenor0"
        Me.lblBaseImpMenor0.Size = New System.Drawing.Size(90, 13)
        Me.lblBaseImpMenor0.TabIndex = 35
        Me.lblBaseImpMenor0.Tag = ""
        Me.lblBaseImpMenor0.Text = "Base Imp. < 0"
        '
        'lblBaseImpMayor0
        '
        Me.lblBaseImpMayor0.Location = New System.Drawing.Point(686, 74)
        Me.lblBaseImpMayor0.Name = "lblBaseImpMayor0"
        Me.lblBaseImpMayor0.Size = New System.Drawing.Size(90, 13)
        Me.lblBaseImpMayor0.TabIndex = 33
        Me.lblBaseImpMayor0.Tag = ""
        Me.lblBaseImpMayor0.Text = "Base Imp. > 0"
        '
        'cboSituacion
        '
        Me.cboSituacion.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboSituacion_DesignTimeLayout.LayoutString = resources.GetString("cboSituacion_DesignTimeLayout.LayoutString")
        Me.cboSituacion.DesignTimeLayout = cboSituacion_DesignTimeLayout
        Me.cboSituacion.DisabledBackColor = System.Drawing.Color.White
        Me.cboSituacion.DisplayMember = "IDEjercicio"
        Me.cboSituacion.Location = New System.Drawing.Point(776, 46)
        Me.cboSituacion.Name = "cboSituacion"
        Me.cboSituacion.SelectedIndex = -1
        Me.cboSituacion.SelectedItem = Nothing
        Me.cboSituacion.Size = New System.Drawing.Size(60, 21)
        Me.cboSituacion.TabIndex = 32
        Me.cboSituacion.ValueMember = "IDEjercicio"
        '
        'cboEnviarSII
        '
        Me.cboEnviarSII.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboEnviarSII_DesignTimeLayout.LayoutString = resources.GetString("cboEnviarSII_DesignTimeLayout.LayoutString")
        Me.cboEnviarSII.DesignTimeLayout = cboEnviarSII_DesignTimeLayout
        Me.cboEnviarSII.DisabledBackColor = System.Drawing.Color.White
        Me.cboEnviarSII.DisplayMember = "IDEjercicio"
        Me.cboEnviarSII.Location = New System.Drawing.Point(776, 22)
        Me.cboEnviarSII.Name = "cboEnviarSII"
        Me.cboEnviarSII.SelectedIndex = -1
        Me.cboEnviarSII.SelectedItem = Nothing
        Me.cboEnviarSII.Size = New System.Drawing.Size(60, 21)
        Me.cboEnviarSII.TabIndex = 30
        Me.cboEnviarSII.ValueMember = "IDEjercicio"
        '
        'lblSituacion
        '
        Me.lblSituacion.Location = New System.Drawing.Point(686, 50)
        Me.lblSituacion.Name = "lblSituacion"
        Me.lblSituacion.Size = New System.Drawing.Size(59, 13)
        Me.lblSituacion.TabIndex = 31
        Me.lblSituacion.Tag = ""
        Me.lblSituacion.Text = "Situación"
        '
        'lblEnviarSII
        '
        Me.lblEnviarSII.Location = New System.Drawing.Point(686, 26)
        Me.lblEnviarSII.Name = "lblEnviarSII"
        Me.lblEnviarSII.Size = New System.Drawing.Size(65, 13)
        Me.lblEnviarSII.TabIndex = 29
        Me.lblEnviarSII.Tag = ""
        Me.lblEnviarSII.Text = "Enviar SII"
        '
        'lblFrasImportacion
        '
        Me.lblFrasImportacion.Location = New System.Drawing.Point(686, 121)
        Me.lblFrasImportacion.Name = "lblFrasImportacion"
        Me.lblFrasImportacion.Size = New System.Drawing.Size(84, 13)
        Me.lblFrasImportacion.TabIndex = 37
        Me.lblFrasImportacion.Tag = " "
        Me.lblFrasImportacion.Text = "F.Importación"
        '
        'cboFrasImportacion
        '
        Me.cboFrasImportacion.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboFrasImportacion_DesignTimeLayout.LayoutString = resources.GetString("cboFrasImportacion_DesignTimeLayout.LayoutString")
        Me.cboFrasImportacion.DesignTimeLayout = cboFrasImportacion_DesignTimeLayout
        Me.cboFrasImportacion.DisabledBackColor = System.Drawing.Color.White
        Me.cboFrasImportacion.DisplayMember = "Text"
        Me.cboFrasImportacion.Location = New System.Drawing.Point(776, 117)
        Me.cboFrasImportacion.Name = "cboFrasImportacion"
        Me.cboFrasImportacion.SelectedIndex = -1
        Me.cboFrasImportacion.SelectedItem = Nothing
        Me.cboFrasImportacion.Size = New System.Drawing.Size(60, 21)
        Me.cboFrasImportacion.TabIndex = 38
        Me.cboFrasImportacion.ValueMember = "Value"
        '
        'lblFrasRectificativas
        '
        Me.lblFrasRectificativas.Location = New System.Drawing.Point(534, 121)
        Me.lblFrasRectificativas.Name = "lblFrasRectificativas"
        Me.lblFrasRectificativas.Size = New System.Drawing.Size(90, 13)
        Me.lblFrasRectificativas.TabIndex = 27
        Me.lblFrasRectificativas.Tag = " "
        Me.lblFrasRectificativas.Text = "F.Rectificativas"
        '
        'cboFrasRectificativas
        '
        Me.cboFrasRectificativas.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboFrasRectificativas_DesignTimeLayout.LayoutString = resources.GetString("cboFrasRectificativas_DesignTimeLayout.LayoutString")
        Me.cboFrasRectificativas.DesignTimeLayout = cboFrasRectificativas_DesignTimeLayout
        Me.cboFrasRectificativas.DisabledBackColor = System.Drawing.Color.White
        Me.cboFrasRectificativas.DisplayMember = "Text"
        Me.cboFrasRectificativas.Location = New System.Drawing.Point(620, 117)
        Me.cboFrasRectificativas.Name = "cboFrasRectificativas"
        Me.cboFrasRectificativas.SelectedIndex = -1
        Me.cboFrasRectificativas.SelectedItem = Nothing
        Me.cboFrasRectificativas.Size = New System.Drawing.Size(60, 21)
        Me.cboFrasRectificativas.TabIndex = 28
        Me.cboFrasRectificativas.ValueMember = "Value"
        '
        'lblExtranjero
        '
        Me.lblExtranjero.Location = New System.Drawing.Point(534, 97)
        Me.lblExtranjero.Name = "lblExtranjero"
        Me.lblExtranjero.Size = New System.Drawing.Size(76, 13)
        Me.lblExtranjero.TabIndex = 25
        Me.lblExtranjero.Tag = " "
        Me.lblExtranjero.Text = "Importación"
        '
        'cboExtranjero
        '
        Me.cboExtranjero.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboExtranjero_DesignTimeLayout.LayoutString = resources.GetString("cboExtranjero_DesignTimeLayout.LayoutString")
        Me.cboExtranjero.DesignTimeLayout = cboExtranjero_DesignTimeLayout
        Me.cboExtranjero.DisabledBackColor = System.Drawing.Color.White
        Me.cboExtranjero.DisplayMember = "Text"
        Me.cboExtranjero.Location = New System.Drawing.Point(620, 93)
        Me.cboExtranjero.Name = "cboExtranjero"
        Me.cboExtranjero.SelectedIndex = -1
        Me.cboExtranjero.SelectedItem = Nothing
        Me.cboExtranjero.Size = New System.Drawing.Size(60, 21)
        Me.cboExtranjero.TabIndex = 26
        Me.cboExtranjero.ValueMember = "Value"
        '
        'lblCEE
        '
        Me.lblCEE.Location = New System.Drawing.Point(534, 74)
        Me.lblCEE.Name = "lblCEE"
        Me.lblCEE.Size = New System.Drawing.Size(30, 13)
        Me.lblCEE.TabIndex = 23
        Me.lblCEE.Tag = " "
        Me.lblCEE.Text = "CEE"
        '
        'cboCEE
        '
        Me.cboCEE.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboCEE_DesignTimeLayout.LayoutString = resources.GetString("cboCEE_DesignTimeLayout.LayoutString")
        Me.cboCEE.DesignTimeLayout = cboCEE_DesignTimeLayout
        Me.cboCEE.DisabledBackColor = System.Drawing.Color.White
        Me.cboCEE.DisplayMember = "Text"
        Me.cboCEE.Location = New System.Drawing.Point(620, 70)
        Me.cboCEE.Name = "cboCEE"
        Me.cboCEE.SelectedIndex = -1
        Me.cboCEE.SelectedItem = Nothing
        Me.cboCEE.Size = New System.Drawing.Size(60, 21)
        Me.cboCEE.TabIndex = 24
        Me.cboCEE.ValueMember = "Value"
        '
        'lblEjercicio
        '
        Me.lblEjercicio.Location = New System.Drawing.Point(534, 26)
        Me.lblEjercicio.Name = "lblEjercicio"
        Me.lblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblEjercicio.TabIndex = 19
        Me.lblEjercicio.Tag = ""
        Me.lblEjercicio.Text = "Ejercicio"
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(534, 50)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(60, 13)
        Me.lblContador.TabIndex = 21
        Me.lblContador.Tag = ""
        Me.lblContador.Text = "Contador"
        '
        'cboEjercicio
        '
        cboEjercicio_DesignTimeLayout.LayoutString = resources.GetString("cboEjercicio_DesignTimeLayout.LayoutString")
        Me.cboEjercicio.DesignTimeLayout = cboEjercicio_DesignTimeLayout
        Me.cboEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.cboEjercicio.DisplayMember = "IDEjercicio"
        Me.cboEjercicio.EntityName = "EjercicioContable"
        Me.cboEjercicio.Location = New System.Drawing.Point(620, 22)
        Me.cboEjercicio.Name = "cboEjercicio"
        Me.cboEjercicio.PrimaryDataFields = "IDEjercicio"
        Me.cboEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.cboEjercicio.SelectedIndex = -1
        Me.cboEjercicio.SelectedItem = Nothing
        Me.cboEjercicio.Size = New System.Drawing.Size(60, 21)
        Me.cboEjercicio.TabIndex = 20
        Me.cboEjercicio.ValueMember = "IDEjercicio"
        Me.cboEjercicio.ViewName = "tbMaestroEjercicio"
        '
        'cboContador
        '
        cboContador_DesignTimeLayout.LayoutString = resources.GetString("cboContador_DesignTimeLayout.LayoutString")
        Me.cboContador.DesignTimeLayout = cboContador_DesignTimeLayout
        Me.cboContador.DisabledBackColor = System.Drawing.Color.White
        Me.cboContador.DisplayMember = "IDContador"
        Me.cboContador.Location = New System.Drawing.Point(620, 46)
        Me.cboContador.Name = "cboContador"
        Me.cboContador.SelectedIndex = -1
        Me.cboContador.SelectedItem = Nothing
        Me.cboContador.Size = New System.Drawing.Size(60, 21)
        Me.cboContador.TabIndex = 22
        Me.cboContador.ValueMember = "IDContador"
        '
        'lblAñoDeclaracionIVA
        '
        Me.lblAñoDeclaracionIVA.Location = New System.Drawing.Point(359, 26)
        Me.lblAñoDeclaracionIVA.Name = "lblAñoDeclaracionIVA"
        Me.lblAñoDeclaracionIVA.Size = New System.Drawing.Size(100, 13)
        Me.lblAñoDeclaracionIVA.TabIndex = 11
        Me.lblAñoDeclaracionIVA.Text = "Año Declaración"
        '
        'lblDeclarado
        '
        Me.lblDeclarado.Location = New System.Drawing.Point(359, 97)
        Me.lblDeclarado.Name = "lblDeclarado"
        Me.lblDeclarado.Size = New System.Drawing.Size(65, 13)
        Me.lblDeclarado.TabIndex = 17
        Me.lblDeclarado.Tag = ""
        Me.lblDeclarado.Text = "Declarado"
        '
        'cboAñoDeclaracionIVA
        '
        cboAñoDeclaracionIVA_DesignTimeLayout.LayoutString = resources.GetString("cboAñoDeclaracionIVA_DesignTimeLayout.LayoutString")
        Me.cboAñoDeclaracionIVA.DesignTimeLayout = cboAñoDeclaracionIVA_DesignTimeLayout
        Me.cboAñoDeclaracionIVA.DisabledBackColor = System.Drawing.Color.White
        Me.cboAñoDeclaracionIVA.Location = New System.Drawing.Point(465, 22)
        Me.cboAñoDeclaracionIVA.Name = "cboAñoDeclaracionIVA"
        Me.cboAñoDeclaracionIVA.SelectedIndex = -1
        Me.cboAñoDeclaracionIVA.SelectedItem = Nothing
        Me.cboAñoDeclaracionIVA.Size = New System.Drawing.Size(60, 21)
        Me.cboAñoDeclaracionIVA.TabIndex = 12
        '
        'cboContabilizado
        '
        Me.cboContabilizado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboContabilizado_DesignTimeLayout.LayoutString = resources.GetString("cboContabilizado_DesignTimeLayout.LayoutString")
        Me.cboContabilizado.DesignTimeLayout = cboContabilizado_DesignTimeLayout
        Me.cboContabilizado.DisabledBackColor = System.Drawing.Color.White
        Me.cboContabilizado.DisplayMember = "Text"
        Me.cboContabilizado.Location = New System.Drawing.Point(465, 70)
        Me.cboContabilizado.Name = "cboContabilizado"
        Me.cboContabilizado.SelectedIndex = -1
        Me.cboContabilizado.SelectedItem = Nothing
        Me.cboContabilizado.Size = New System.Drawing.Size(60, 21)
        Me.cboContabilizado.TabIndex = 16
        Me.cboContabilizado.ValueMember = "Value"
        '
        'cboNDeclaracionIVA
        '
        cboNDeclaracionIVA_DesignTimeLayout.LayoutString = resources.GetString("cboNDeclaracionIVA_DesignTimeLayout.LayoutString")
        Me.cboNDeclaracionIVA.DesignTimeLayout = cboNDeclaracionIVA_DesignTimeLayout
        Me.cboNDeclaracionIVA.DisabledBackColor = System.Drawing.Color.White
        Me.cboNDeclaracionIVA.Location = New System.Drawing.Point(465, 46)
        Me.cboNDeclaracionIVA.Name = "cboNDeclaracionIVA"
        Me.cboNDeclaracionIVA.SelectedIndex = -1
        Me.cboNDeclaracionIVA.SelectedItem = Nothing
        Me.cboNDeclaracionIVA.Size = New System.Drawing.Size(60, 21)
        Me.cboNDeclaracionIVA.TabIndex = 14
        '
        'cboDeclarado
        '
        Me.cboDeclarado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboDeclarado_DesignTimeLayout.LayoutString = resources.GetString("cboDeclarado_DesignTimeLayout.LayoutString")
        Me.cboDeclarado.DesignTimeLayout = cboDeclarado_DesignTimeLayout
        Me.cboDeclarado.DisabledBackColor = System.Drawing.Color.White
        Me.cboDeclarado.DisplayMember = "Text"
        Me.cboDeclarado.Location = New System.Drawing.Point(465, 93)
        Me.cboDeclarado.Name = "cboDeclarado"
        Me.cboDeclarado.SelectedIndex = -1
        Me.cboDeclarado.SelectedItem = Nothing
        Me.cboDeclarado.Size = New System.Drawing.Size(60, 21)
        Me.cboDeclarado.TabIndex = 18
        Me.cboDeclarado.ValueMember = "Value"
        '
        'lblContabilizado
        '
        Me.lblContabilizado.Location = New System.Drawing.Point(359, 74)
        Me.lblContabilizado.Name = "lblContabilizado"
        Me.lblContabilizado.Size = New System.Drawing.Size(84, 13)
        Me.lblContabilizado.TabIndex = 15
        Me.lblContabilizado.Tag = ""
        Me.lblContabilizado.Text = "Contabilizado"
        '
        'lblNDeclaracionIVA
        '
        Me.lblNDeclaracionIVA.Location = New System.Drawing.Point(359, 50)
        Me.lblNDeclaracionIVA.Name = "lblNDeclaracionIVA"
        Me.lblNDeclaracionIVA.Size = New System.Drawing.Size(108, 13)
        Me.lblNDeclaracionIVA.TabIndex = 13
        Me.lblNDeclaracionIVA.Tag = ""
        Me.lblNDeclaracionIVA.Text = "Núm. Declaración"
        '
        'lblIdProveedor
        '
        Me.lblIdProveedor.Location = New System.Drawing.Point(8, 75)
        Me.lblIdProveedor.Name = "lblIdProveedor"
        Me.lblIdProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblIdProveedor.TabIndex = 8
        Me.lblIdProveedor.Tag = ""
        Me.lblIdProveedor.Text = "Proveedor"
        '
        'lblFactHasta
        '
        Me.lblFactHasta.Location = New System.Drawing.Point(202, 26)
        Me.lblFactHasta.Name = "lblFactHasta"
        Me.lblFactHasta.Size = New System.Drawing.Size(38, 13)
        Me.lblFactHasta.TabIndex = 2
        Me.lblFactHasta.Tag = ""
        Me.lblFactHasta.Text = "hasta"
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(8, 50)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(78, 13)
        Me.lblFechaDesde.TabIndex = 4
        Me.lblFechaDesde.Tag = ""
        Me.lblFechaDesde.Text = "Fecha desde"
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(202, 50)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(38, 13)
        Me.lblFechaHasta.TabIndex = 6
        Me.lblFechaHasta.Tag = ""
        Me.lblFechaHasta.Text = "hasta"
        '
        'clbFechaHasta
        '
        Me.clbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaHasta.Location = New System.Drawing.Point(246, 46)
        Me.clbFechaHasta.Name = "clbFechaHasta"
        Me.clbFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.clbFechaHasta.TabIndex = 7
        '
        'advIdProveedor
        '
        Me.advIdProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advIdProveedor.EntityName = "Proveedor"
        Me.advIdProveedor.Location = New System.Drawing.Point(96, 70)
        Me.advIdProveedor.Name = "advIdProveedor"
        Me.advIdProveedor.PrimaryDataFields = "IDProveedor"
        Me.advIdProveedor.SecondaryDataFields = "IDProveedor"
        Me.advIdProveedor.Size = New System.Drawing.Size(100, 23)
        Me.advIdProveedor.TabIndex = 9
        Me.advIdProveedor.ViewName = "tbMaestroProveedor"
        '
        'advFactHasta
        '
        Me.advFactHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advFactHasta.EntityName = "FacturaCompraCabecera"
        Me.advFactHasta.Location = New System.Drawing.Point(246, 21)
        Me.advFactHasta.Name = "advFactHasta"
        Me.advFactHasta.PrimaryDataFields = "NFactura"
        Me.advFactHasta.SecondaryDataFields = "NFactura"
        Me.advFactHasta.Size = New System.Drawing.Size(100, 23)
        Me.advFactHasta.TabIndex = 3
        Me.advFactHasta.ViewName = "tbFacturaCompraCabecera"
        '
        'clbFechaDesde
        '
        Me.clbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDesde.Location = New System.Drawing.Point(96, 46)
        Me.clbFechaDesde.Name = "clbFechaDesde"
        Me.clbFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.clbFechaDesde.TabIndex = 5
        '
        'advFactDesde
        '
        Me.advFactDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advFactDesde.EntityName = "FacturaCompraCabecera"
        Me.advFactDesde.Location = New System.Drawing.Point(96, 21)
        Me.advFactDesde.Name = "advFactDesde"
        Me.advFactDesde.PrimaryDataFields = "NFactura"
        Me.advFactDesde.SecondaryDataFields = "NFactura"
        Me.advFactDesde.Size = New System.Drawing.Size(100, 23)
        Me.advFactDesde.TabIndex = 1
        Me.advFactDesde.ViewName = "tbFacturaCompraCabecera"
        '
        'lblFactDesde
        '
        Me.lblFactDesde.Location = New System.Drawing.Point(8, 26)
        Me.lblFactDesde.Name = "lblFactDesde"
        Me.lblFactDesde.Size = New System.Drawing.Size(86, 13)
        Me.lblFactDesde.TabIndex = 0
        Me.lblFactDesde.Tag = ""
        Me.lblFactDesde.Text = "Factura desde"
        '
        'lblTotalIVAIntrastat
        '
        Me.lblTotalIVAIntrastat.Location = New System.Drawing.Point(575, 11)
        Me.lblTotalIVAIntrastat.Name = "lblTotalIVAIntrastat"
        Me.lblTotalIVAIntrastat.Size = New System.Drawing.Size(133, 13)
        Me.lblTotalIVAIntrastat.TabIndex = 4
        Me.lblTotalIVAIntrastat.Tag = ""
        Me.lblTotalIVAIntrastat.Text = "Total Intracomunitario"
        '
        'lblTotalIVAISP
        '
        Me.lblTotalIVAISP.Location = New System.Drawing.Point(305, 11)
        Me.lblTotalIVAISP.Name = "lblTotalIVAISP"
        Me.lblTotalIVAISP.Size = New System.Drawing.Size(138, 13)
        Me.lblTotalIVAISP.TabIndex = 2
        Me.lblTotalIVAISP.Tag = ""
        Me.lblTotalIVAISP.Text = "Total Inv.Sujeto Pasivo"
        '
        'lblTotalIVA
        '
        Me.lblTotalIVA.Location = New System.Drawing.Point(121, 11)
        Me.lblTotalIVA.Name = "lblTotalIVA"
        Me.lblTotalIVA.Size = New System.Drawing.Size(59, 13)
        Me.lblTotalIVA.TabIndex = 0
        Me.lblTotalIVA.Tag = ""
        Me.lblTotalIVA.Text = "Total IVA"
        '
        'nbxTotalIVAIntrastat
        '
        Me.nbxTotalIVAIntrastat.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalIVAIntrastat.Enabled = False
        Me.nbxTotalIVAIntrastat.Location = New System.Drawing.Point(714, 7)
        Me.nbxTotalIVAIntrastat.Name = "nbxTotalIVAIntrastat"
        Me.nbxTotalIVAIntrastat.Size = New System.Drawing.Size(94, 21)
        Me.nbxTotalIVAIntrastat.TabIndex = 5
        '
        'nbxTotalIVAISP
        '
        Me.nbxTotalIVAISP.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalIVAISP.Enabled = False
        Me.nbxTotalIVAISP.Location = New System.Drawing.Point(449, 7)
        Me.nbxTotalIVAISP.Name = "nbxTotalIVAISP"
        Me.nbxTotalIVAISP.Size = New System.Drawing.Size(94, 21)
        Me.nbxTotalIVAISP.TabIndex = 3
        '
        'nbxTotalIVA
        '
        Me.nbxTotalIVA.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalIVA.Enabled = False
        Me.nbxTotalIVA.Location = New System.Drawing.Point(186, 7)
        Me.nbxTotalIVA.Name = "nbxTotalIVA"
        Me.nbxTotalIVA.Size = New System.Drawing.Size(94, 21)
        Me.nbxTotalIVA.TabIndex = 1
        '
        'TabIVA
        '
        Me.TabIVA.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabIVA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabIVA.Location = New System.Drawing.Point(0, 0)
        Me.TabIVA.Name = "TabIVA"
        Me.TabIVA.Size = New System.Drawing.Size(838, 306)
        Me.TabIVA.TabIndex = 0
        Me.TabIVA.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageIVAFactura, Me.TabPageIVABasesImponibles})
        Me.TabIVA.UseThemes = True
        '
        'TabPageIVAFactura
        '
        Me.TabPageIVAFactura.Controls.Add(Me.GridIVA)
        Me.TabPageIVAFactura.Key = "TabPageIVAFactura"
        Me.TabPageIVAFactura.Location = New System.Drawing.Point(1, 21)
        Me.TabPageIVAFactura.Name = "TabPageIVAFactura"
        Me.TabPageIVAFactura.Size = New System.Drawing.Size(836, 284)
        Me.TabPageIVAFactura.TabStop = True
        Me.TabPageIVAFactura.Text = "IVA Factura"
        '
        'TabPageIVABasesImponibles
        '
        Me.TabPageIVABasesImponibles.Controls.Add(Me.GridBasesImponibles)
        Me.TabPageIVABasesImponibles.Key = "TabPageIVABasesImponibles"
        Me.TabPageIVABasesImponibles.Location = New System.Drawing.Point(1, 21)
        Me.TabPageIVABasesImponibles.Name = "TabPageIVABasesImponibles"
        Me.TabPageIVABasesImponibles.Size = New System.Drawing.Size(836, 284)
        Me.TabPageIVABasesImponibles.TabStop = True
        Me.TabPageIVABasesImponibles.Text = "IVA Bases Imponibles"
        '
        'GridBasesImponibles
        '
        Me.GridBasesImponibles.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridBasesImponibles.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridBasesImponibles.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridBasesImponibles_DesignTimeLayout.LayoutString = resources.GetString("GridBasesImponibles_DesignTimeLayout.LayoutString")
        Me.GridBasesImponibles.DesignTimeLayout = GridBasesImponibles_DesignTimeLayout
        Me.GridBasesImponibles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridBasesImponibles.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridBasesImponibles.EntityName = "FacturaCompraBaseImponible"
        Me.GridBasesImponibles.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridBasesImponibles.ImageList = Me.ImageList1
        Me.GridBasesImponibles.KeyField = "IDBaseImponible"
        Me.GridBasesImponibles.Location = New System.Drawing.Point(0, 0)
        Me.GridBasesImponibles.Name = "GridBasesImponibles"
        Me.GridBasesImponibles.PrimaryDataFields = Nothing
        Me.GridBasesImponibles.SecondaryDataFields = Nothing
        Me.GridBasesImponibles.Size = New System.Drawing.Size(836, 284)
        Me.GridBasesImponibles.TabIndex = 0
        Me.GridBasesImponibles.ViewName = "vCTLCIIVACompraBasesImponibles"
        '
        'pnlTotales
        '
        Me.pnlTotales.Controls.Add(Me.nbxTotalIVA)
        Me.pnlTotales.Controls.Add(Me.lblTotalIVA)
        Me.pnlTotales.Controls.Add(Me.lblTotalIVAIntrastat)
        Me.pnlTotales.Controls.Add(Me.nbxTotalIVAIntrastat)
        Me.pnlTotales.Controls.Add(Me.lblTotalIVAISP)
        Me.pnlTotales.Controls.Add(Me.nbxTotalIVAISP)
        Me.pnlTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotales.Location = New System.Drawing.Point(0, 306)
        Me.pnlTotales.Name = "pnlTotales"
        Me.pnlTotales.Size = New System.Drawing.Size(838, 35)
        Me.pnlTotales.TabIndex = 1
        '
        'pnlIVA
        '
        Me.pnlIVA.Controls.Add(Me.lblIvaTipo)
        Me.pnlIVA.Controls.Add(Me.cboTipoIVA)
        Me.pnlIVA.Controls.Add(Me.lblTipoIVA)
        Me.pnlIVA.Controls.Add(Me.AdvIDTipoIVA)
        Me.pnlIVA.Controls.Add(Me.cboTaxCode)
        Me.pnlIVA.Controls.Add(Me.lblTaxCode)
        Me.pnlIVA.Location = New System.Drawing.Point(3, 93)
        Me.pnlIVA.Name = "pnlIVA"
        Me.pnlIVA.Size = New System.Drawing.Size(350, 55)
        Me.pnlIVA.TabIndex = 10
        '
        'CIIVACompra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(846, 577)
        Me.Name = "CIIVACompra"
        Me.Text = "CIIVACompra"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.GridIVA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraFilterPanel.ResumeLayout(False)
        Me.FraFilterPanel.PerformLayout()
        CType(Me.cboTipoIVA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTaxCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboBaseImpMenor0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboBaseImpMayor0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSituacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEnviarSII, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFrasImportacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFrasRectificativas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboExtranjero, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCEE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboContador, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAñoDeclaracionIVA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboContabilizado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNDeclaracionIVA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDeclarado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabIVA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabIVA.ResumeLayout(False)
        Me.TabPageIVAFactura.ResumeLayout(False)
        Me.TabPageIVABasesImponibles.ResumeLayout(False)
        CType(Me.GridBasesImponibles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotales.ResumeLayout(False)
        Me.pnlTotales.PerformLayout()
        Me.pnlIVA.ResumeLayout(False)
        Me.pnlIVA.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridIVA As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageIVAFactura As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageIVABasesImponibles As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabIVA As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents FraFilterPanel As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblIdProveedor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFactHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents clbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents advIdProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advFactHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents clbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents advFactDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFactDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents GridBasesImponibles As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents lblAñoDeclaracionIVA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblDeclarado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboAñoDeclaracionIVA As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboContabilizado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboNDeclaracionIVA As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboDeclarado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblContabilizado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblNDeclaracionIVA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCEE As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboCEE As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboEjercicio As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboContador As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblTotalIVAIntrastat As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTotalIVAISP As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTotalIVA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxTotalIVAIntrastat As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents nbxTotalIVAISP As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents nbxTotalIVA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents lblExtranjero As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboExtranjero As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents pnlTotales As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblFrasImportacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboFrasImportacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblTipoIVA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDTipoIVA As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFrasRectificativas As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboFrasRectificativas As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboSituacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboEnviarSII As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblSituacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblEnviarSII As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboBaseImpMenor0 As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboBaseImpMayor0 As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblBaseImpMenor0 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblBaseImpMayor0 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTaxCode As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblIvaTipo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboTaxCode As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboTipoIVA As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents pnlIVA As Cyrinex.Expertis.Engine.UI.Panel
End Class
