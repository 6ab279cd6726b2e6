<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIIVAVenta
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout7 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout8 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout9 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout10 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout11 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout12 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout13 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout14 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout15 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout16 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIIVAVenta))
        Dim GridEXLayout17 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FraFilterPanel = New Cyrinex.Expertis.Engine.UI.Frame
        Me.pnlIVA = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cboTipoIVA = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIvaTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboTaxCode = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.AdvIDTipoIVA = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTaxCode = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboBaseImpMenor0 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboBaseImpMayor0 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblBaseImpMenor0 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblBaseImpMayor0 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboSituacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboEnviarSII = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblSituacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEnviarSII = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFrasRectificativas = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboFrasRectificativas = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblExtranjero = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboExtranjero = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblCEE = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboCEE = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboEjercicio = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboContador = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAñoDeclaracionIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDeclarado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboAñoDeclaracionIVA = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboContabilizado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboNDeclaracionIVA = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboDeclarado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblContabilizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNDeclaracionIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIdCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFactHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.advIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advFactHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.clbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.advFactDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFactDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabIVA = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageIVAFactura = New Janus.Windows.UI.Tab.UITabPage
        Me.GridIVA = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPageIVABasesImponibles = New Janus.Windows.UI.Tab.UITabPage
        Me.GridBasesImponibles = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTotalRecFinan = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalRecFinan = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalRE = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalRE = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalIVA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalBImp = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalBImp = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FraFilterPanel.SuspendLayout()
        Me.pnlIVA.suspendlayout()
        CType(Me.cboTipoIVA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTaxCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboBaseImpMenor0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboBaseImpMayor0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSituacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEnviarSII, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.GridIVA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageIVABasesImponibles.SuspendLayout()
        CType(Me.GridBasesImponibles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotales.suspendlayout()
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
        Me.FraFilterPanel.Controls.Add(Me.lblIdCliente)
        Me.FraFilterPanel.Controls.Add(Me.lblFactHasta)
        Me.FraFilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FraFilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FraFilterPanel.Controls.Add(Me.clbFechaHasta)
        Me.FraFilterPanel.Controls.Add(Me.advIdCliente)
        Me.FraFilterPanel.Controls.Add(Me.advFactHasta)
        Me.FraFilterPanel.Controls.Add(Me.clbFechaDesde)
        Me.FraFilterPanel.Controls.Add(Me.advFactDesde)
        Me.FraFilterPanel.Controls.Add(Me.lblFactDesde)
        Me.FraFilterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraFilterPanel.Location = New System.Drawing.Point(0, 343)
        Me.FraFilterPanel.Name = "FraFilterPanel"
        Me.FraFilterPanel.Size = New System.Drawing.Size(838, 146)
        Me.FraFilterPanel.TabIndex = 2
        Me.FraFilterPanel.TabStop = False
        Me.FraFilterPanel.Text = "Criterios de Selección"
        '
        'pnlIVA
        '
        Me.pnlIVA.Controls.Add(Me.cboTipoIVA)
        Me.pnlIVA.Controls.Add(Me.lblTipoIVA)
        Me.pnlIVA.Controls.Add(Me.lblIvaTipo)
        Me.pnlIVA.Controls.Add(Me.cboTaxCode)
        Me.pnlIVA.Controls.Add(Me.AdvIDTipoIVA)
        Me.pnlIVA.Controls.Add(Me.lblTaxCode)
        Me.pnlIVA.Location = New System.Drawing.Point(6, 89)
        Me.pnlIVA.Name = "pnlIVA"
        Me.pnlIVA.Size = New System.Drawing.Size(354, 54)
        Me.pnlIVA.TabIndex = 10
        '
        'cboTipoIVA
        '
        GridEXLayout1.LayoutString = resources.GetString("cboTipoIVA_DesignTimeLayout.LayoutString")
        Me.cboTipoIVA.DesignTimeLayout = GridEXLayout1
        Me.cboTipoIVA.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoIVA.DisplayMember = "Text"
        Me.cboTipoIVA.Location = New System.Drawing.Point(92, 28)
        Me.cboTipoIVA.Name = "cboTipoIVA"
        Me.cboTipoIVA.SelectedIndex = -1
        Me.cboTipoIVA.SelectedItem = Nothing
        Me.cboTipoIVA.Size = New System.Drawing.Size(250, 21)
        Me.cboTipoIVA.TabIndex = 5
        Me.cboTipoIVA.ValueMember = "Value"
        '
        'lblTipoIVA
        '
        Me.lblTipoIVA.Location = New System.Drawing.Point(2, 8)
        Me.lblTipoIVA.Name = "lblTipoIVA"
        Me.lblTipoIVA.Size = New System.Drawing.Size(34, 13)
        Me.lblTipoIVA.TabIndex = 0
        Me.lblTipoIVA.Text = "I.V.A"
        '
        'lblIvaTipo
        '
        Me.lblIvaTipo.Location = New System.Drawing.Point(3, 32)
        Me.lblIvaTipo.Name = "lblIvaTipo"
        Me.lblIvaTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblIvaTipo.TabIndex = 4
        Me.lblIvaTipo.Text = "Tipo"
        '
        'cboTaxCode
        '
        GridEXLayout2.LayoutString = resources.GetString("cboTaxCode_DesignTimeLayout.LayoutString")
        Me.cboTaxCode.DesignTimeLayout = GridEXLayout2
        Me.cboTaxCode.DisabledBackColor = System.Drawing.Color.White
        Me.cboTaxCode.DisplayMember = "Text"
        Me.cboTaxCode.Location = New System.Drawing.Point(242, 5)
        Me.cboTaxCode.Name = "cboTaxCode"
        Me.cboTaxCode.SelectedIndex = -1
        Me.cboTaxCode.SelectedItem = Nothing
        Me.cboTaxCode.Size = New System.Drawing.Size(100, 21)
        Me.cboTaxCode.TabIndex = 3
        Me.cboTaxCode.ValueMember = "Value"
        '
        'AdvIDTipoIVA
        '
        Me.AdvIDTipoIVA.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoIVA.EntityName = "TipoIVA"
        Me.AdvIDTipoIVA.Location = New System.Drawing.Point(92, 4)
        Me.AdvIDTipoIVA.Name = "AdvIDTipoIVA"
        Me.AdvIDTipoIVA.PrimaryDataFields = "IDTipoIVA"
        Me.AdvIDTipoIVA.SecondaryDataFields = "IDTipoIVA"
        Me.AdvIDTipoIVA.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDTipoIVA.TabIndex = 1
        Me.AdvIDTipoIVA.ViewName = "tbMaestroTipoIVA"
        '
        'lblTaxCode
        '
        Me.lblTaxCode.Location = New System.Drawing.Point(194, 8)
        Me.lblTaxCode.Name = "lblTaxCode"
        Me.lblTaxCode.Size = New System.Drawing.Size(61, 13)
        Me.lblTaxCode.TabIndex = 2
        Me.lblTaxCode.Text = "Tax Code"
        '
        'cboBaseImpMenor0
        '
        Me.cboBaseImpMenor0.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDown
        GridEXLayout3.LayoutString = resources.GetString("cboBaseImpMenor0_DesignTimeLayout.LayoutString")
        Me.cboBaseImpMenor0.DesignTimeLayout = GridEXLayout3
        Me.cboBaseImpMenor0.DisabledBackColor = System.Drawing.Color.White
        Me.cboBaseImpMenor0.DisplayMember = "IDEjercicio"
        Me.cboBaseImpMenor0.Location = New System.Drawing.Point(775, 89)
        Me.cboBaseImpMenor0.Name = "cboBaseImpMenor0"
        Me.cboBaseImpMenor0.SelectedIndex = -1
        Me.cboBaseImpMenor0.SelectedItem = Nothing
        Me.cboBaseImpMenor0.Size = New System.Drawing.Size(60, 21)
        Me.cboBaseImpMenor0.TabIndex = 36
        Me.cboBaseImpMenor0.ValueMember = "IDEjercicio"
        '
        'cboBaseImpMayor0
        '
        Me.cboBaseImpMayor0.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDown
        GridEXLayout4.LayoutString = resources.GetString("cboBaseImpMayor0_DesignTimeLayout.LayoutString")
        Me.cboBaseImpMayor0.DesignTimeLayout = GridEXLayout4
        Me.cboBaseImpMayor0.DisabledBackColor = System.Drawing.Color.White
        Me.cboBaseImpMayor0.DisplayMember = "IDEjercicio"
        Me.cboBaseImpMayor0.Location = New System.Drawing.Point(775, 66)
        Me.cboBaseImpMayor0.Name = "cboBaseImpMayor0"
        Me.cboBaseImpMayor0.SelectedIndex = -1
        Me.cboBaseImpMayor0.SelectedItem = Nothing
        Me.cboBaseImpMayor0.Size = New System.Drawing.Size(60, 21)
        Me.cboBaseImpMayor0.TabIndex = 34
        Me.cboBaseImpMayor0.ValueMember = "IDEjercicio"
        '
        'lblBaseImpMenor0
        '
        Me.lblBaseImpMenor0.Location = New System.Drawing.Point(691, 93)
        Me.lblBaseImpMenor0.Name = "lblBaseImpMenor0"
        Me.lblBaseImpMenor0.Size = New System.Drawing.Size(90, 13)
        Me.lblBaseImpMenor0.TabIndex = 35
        Me.lblBaseImpMenor0.Text = "Base Imp. < 0"
        '
        'lblBaseImpMayor0
        '
        Me.lblBaseImpMayor0.Location = New System.Drawing.Point(691, 70)
        Me.lblBaseImpMayor0.Name = "lblBaseImpMayor0"
        Me.lblBaseImpMayor0.Size = New System.Drawing.Size(90, 13)
        Me.lblBaseImpMayor0.TabIndex = 33
        Me.lblBaseImpMayor0.Text = "Base Imp. > 0"
        '
        'cboSituacion
        '
        Me.cboSituacion.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDown
        GridEXLayout5.LayoutString = resources.GetString("cboSituacion_DesignTimeLayout.LayoutString")
        Me.cboSituacion.DesignTimeLayout = GridEXLayout5
        Me.cboSituacion.DisabledBackColor = System.Drawing.Color.White
        Me.cboSituacion.DisplayMember = "IDEjercicio"
        Me.cboSituacion.Location = New System.Drawing.Point(775, 43)
        Me.cboSituacion.Name = "cboSituacion"
        Me.cboSituacion.SelectedIndex = -1
        Me.cboSituacion.SelectedItem = Nothing
        Me.cboSituacion.Size = New System.Drawing.Size(60, 21)
        Me.cboSituacion.TabIndex = 32
        Me.cboSituacion.ValueMember = "IDEjercicio"
        '
        'cboEnviarSII
        '
        Me.cboEnviarSII.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDown
        GridEXLayout6.LayoutString = resources.GetString("cboEnviarSII_DesignTimeLayout.LayoutString")
        Me.cboEnviarSII.DesignTimeLayout = GridEXLayout6
        Me.cboEnviarSII.DisabledBackColor = System.Drawing.Color.White
        Me.cboEnviarSII.DisplayMember = "IDEjercicio"
        Me.cboEnviarSII.Location = New System.Drawing.Point(775, 20)
        Me.cboEnviarSII.Name = "cboEnviarSII"
        Me.cboEnviarSII.SelectedIndex = -1
        Me.cboEnviarSII.SelectedItem = Nothing
        Me.cboEnviarSII.Size = New System.Drawing.Size(60, 21)
        Me.cboEnviarSII.TabIndex = 30
        Me.cboEnviarSII.ValueMember = "IDEjercicio"
        '
        'lblSituacion
        '
        Me.lblSituacion.Location = New System.Drawing.Point(691, 47)
        Me.lblSituacion.Name = "lblSituacion"
        Me.lblSituacion.Size = New System.Drawing.Size(59, 13)
        Me.lblSituacion.TabIndex = 31
        Me.lblSituacion.Text = "Situación"
        '
        'lblEnviarSII
        '
        Me.lblEnviarSII.Location = New System.Drawing.Point(690, 24)
        Me.lblEnviarSII.Name = "lblEnviarSII"
        Me.lblEnviarSII.Size = New System.Drawing.Size(65, 13)
        Me.lblEnviarSII.TabIndex = 29
        Me.lblEnviarSII.Text = "Enviar SII"
        '
        'lblFrasRectificativas
        '
        Me.lblFrasRectificativas.Location = New System.Drawing.Point(538, 116)
        Me.lblFrasRectificativas.Name = "lblFrasRectificativas"
        Me.lblFrasRectificativas.Size = New System.Drawing.Size(90, 13)
        Me.lblFrasRectificativas.TabIndex = 27
        Me.lblFrasRectificativas.Text = "F.Rectificativas"
        '
        'cboFrasRectificativas
        '
        Me.cboFrasRectificativas.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDown
        GridEXLayout7.LayoutString = resources.GetString("cboFrasRectificativas_DesignTimeLayout.LayoutString")
        Me.cboFrasRectificativas.DesignTimeLayout = GridEXLayout7
        Me.cboFrasRectificativas.DisabledBackColor = System.Drawing.Color.White
        Me.cboFrasRectificativas.DisplayMember = "Text"
        Me.cboFrasRectificativas.Location = New System.Drawing.Point(624, 112)
        Me.cboFrasRectificativas.Name = "cboFrasRectificativas"
        Me.cboFrasRectificativas.SelectedIndex = -1
        Me.cboFrasRectificativas.SelectedItem = Nothing
        Me.cboFrasRectificativas.Size = New System.Drawing.Size(60, 21)
        Me.cboFrasRectificativas.TabIndex = 28
        Me.cboFrasRectificativas.ValueMember = "Value"
        '
        'lblExtranjero
        '
        Me.lblExtranjero.Location = New System.Drawing.Point(537, 93)
        Me.lblExtranjero.Name = "lblExtranjero"
        Me.lblExtranjero.Size = New System.Drawing.Size(74, 13)
        Me.lblExtranjero.TabIndex = 25
        Me.lblExtranjero.Text = "Exportación"
        '
        'cboExtranjero
        '
        Me.cboExtranjero.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDown
        GridEXLayout8.LayoutString = resources.GetString("cboExtranjero_DesignTimeLayout.LayoutString")
        Me.cboExtranjero.DesignTimeLayout = GridEXLayout8
        Me.cboExtranjero.DisabledBackColor = System.Drawing.Color.White
        Me.cboExtranjero.DisplayMember = "Text"
        Me.cboExtranjero.Location = New System.Drawing.Point(624, 89)
        Me.cboExtranjero.Name = "cboExtranjero"
        Me.cboExtranjero.SelectedIndex = -1
        Me.cboExtranjero.SelectedItem = Nothing
        Me.cboExtranjero.Size = New System.Drawing.Size(60, 21)
        Me.cboExtranjero.TabIndex = 26
        Me.cboExtranjero.ValueMember = "Value"
        '
        'lblCEE
        '
        Me.lblCEE.Location = New System.Drawing.Point(538, 70)
        Me.lblCEE.Name = "lblCEE"
        Me.lblCEE.Size = New System.Drawing.Size(30, 13)
        Me.lblCEE.TabIndex = 23
        Me.lblCEE.Text = "CEE"
        '
        'cboCEE
        '
        Me.cboCEE.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDown
        GridEXLayout9.LayoutString = resources.GetString("cboCEE_DesignTimeLayout.LayoutString")
        Me.cboCEE.DesignTimeLayout = GridEXLayout9
        Me.cboCEE.DisabledBackColor = System.Drawing.Color.White
        Me.cboCEE.DisplayMember = "Text"
        Me.cboCEE.Location = New System.Drawing.Point(624, 66)
        Me.cboCEE.Name = "cboCEE"
        Me.cboCEE.SelectedIndex = -1
        Me.cboCEE.SelectedItem = Nothing
        Me.cboCEE.Size = New System.Drawing.Size(60, 21)
        Me.cboCEE.TabIndex = 24
        Me.cboCEE.ValueMember = "Value"
        '
        'lblEjercicio
        '
        Me.lblEjercicio.Location = New System.Drawing.Point(538, 24)
        Me.lblEjercicio.Name = "lblEjercicio"
        Me.lblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblEjercicio.TabIndex = 19
        Me.lblEjercicio.Text = "Ejercicio"
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(538, 47)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(60, 13)
        Me.lblContador.TabIndex = 21
        Me.lblContador.Text = "Contador"
        '
        'cboEjercicio
        '
        GridEXLayout10.LayoutString = resources.GetString("cboEjercicio_DesignTimeLayout.LayoutString")
        Me.cboEjercicio.DesignTimeLayout = GridEXLayout10
        Me.cboEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.cboEjercicio.DisplayMember = "IDEjercicio"
        Me.cboEjercicio.EntityName = "EjercicioContable"
        Me.cboEjercicio.Location = New System.Drawing.Point(624, 20)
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
        GridEXLayout11.LayoutString = resources.GetString("cboContador_DesignTimeLayout.LayoutString")
        Me.cboContador.DesignTimeLayout = GridEXLayout11
        Me.cboContador.DisabledBackColor = System.Drawing.Color.White
        Me.cboContador.DisplayMember = "IDContador"
        Me.cboContador.Location = New System.Drawing.Point(624, 43)
        Me.cboContador.Name = "cboContador"
        Me.cboContador.SelectedIndex = -1
        Me.cboContador.SelectedItem = Nothing
        Me.cboContador.Size = New System.Drawing.Size(60, 21)
        Me.cboContador.TabIndex = 22
        Me.cboContador.ValueMember = "IDContador"
        '
        'lblAñoDeclaracionIVA
        '
        Me.lblAñoDeclaracionIVA.Location = New System.Drawing.Point(366, 24)
        Me.lblAñoDeclaracionIVA.Name = "lblAñoDeclaracionIVA"
        Me.lblAñoDeclaracionIVA.Size = New System.Drawing.Size(100, 13)
        Me.lblAñoDeclaracionIVA.TabIndex = 11
        Me.lblAñoDeclaracionIVA.Text = "Año Declaración"
        '
        'lblDeclarado
        '
        Me.lblDeclarado.Location = New System.Drawing.Point(366, 93)
        Me.lblDeclarado.Name = "lblDeclarado"
        Me.lblDeclarado.Size = New System.Drawing.Size(65, 13)
        Me.lblDeclarado.TabIndex = 17
        Me.lblDeclarado.Text = "Declarado"
        '
        'cboAñoDeclaracionIVA
        '
        GridEXLayout12.LayoutString = resources.GetString("cboAñoDeclaracionIVA_DesignTimeLayout.LayoutString")
        Me.cboAñoDeclaracionIVA.DesignTimeLayout = GridEXLayout12
        Me.cboAñoDeclaracionIVA.DisabledBackColor = System.Drawing.Color.White
        Me.cboAñoDeclaracionIVA.Location = New System.Drawing.Point(472, 20)
        Me.cboAñoDeclaracionIVA.Name = "cboAñoDeclaracionIVA"
        Me.cboAñoDeclaracionIVA.SelectedIndex = -1
        Me.cboAñoDeclaracionIVA.SelectedItem = Nothing
        Me.cboAñoDeclaracionIVA.Size = New System.Drawing.Size(60, 21)
        Me.cboAñoDeclaracionIVA.TabIndex = 12
        '
        'cboContabilizado
        '
        Me.cboContabilizado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDown
        GridEXLayout13.LayoutString = resources.GetString("cboContabilizado_DesignTimeLayout.LayoutString")
        Me.cboContabilizado.DesignTimeLayout = GridEXLayout13
        Me.cboContabilizado.DisabledBackColor = System.Drawing.Color.White
        Me.cboContabilizado.DisplayMember = "Text"
        Me.cboContabilizado.Location = New System.Drawing.Point(472, 66)
        Me.cboContabilizado.Name = "cboContabilizado"
        Me.cboContabilizado.SelectedIndex = -1
        Me.cboContabilizado.SelectedItem = Nothing
        Me.cboContabilizado.Size = New System.Drawing.Size(60, 21)
        Me.cboContabilizado.TabIndex = 16
        Me.cboContabilizado.ValueMember = "Value"
        '
        'cboNDeclaracionIVA
        '
        GridEXLayout14.LayoutString = resources.GetString("cboNDeclaracionIVA_DesignTimeLayout.LayoutString")
        Me.cboNDeclaracionIVA.DesignTimeLayout = GridEXLayout14
        Me.cboNDeclaracionIVA.DisabledBackColor = System.Drawing.Color.White
        Me.cboNDeclaracionIVA.Location = New System.Drawing.Point(472, 43)
        Me.cboNDeclaracionIVA.Name = "cboNDeclaracionIVA"
        Me.cboNDeclaracionIVA.SelectedIndex = -1
        Me.cboNDeclaracionIVA.SelectedItem = Nothing
        Me.cboNDeclaracionIVA.Size = New System.Drawing.Size(60, 21)
        Me.cboNDeclaracionIVA.TabIndex = 14
        '
        'cboDeclarado
        '
        Me.cboDeclarado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDown
        GridEXLayout15.LayoutString = resources.GetString("cboDeclarado_DesignTimeLayout.LayoutString")
        Me.cboDeclarado.DesignTimeLayout = GridEXLayout15
        Me.cboDeclarado.DisabledBackColor = System.Drawing.Color.White
        Me.cboDeclarado.DisplayMember = "Text"
        Me.cboDeclarado.Location = New System.Drawing.Point(472, 89)
        Me.cboDeclarado.Name = "cboDeclarado"
        Me.cboDeclarado.SelectedIndex = -1
        Me.cboDeclarado.SelectedItem = Nothing
        Me.cboDeclarado.Size = New System.Drawing.Size(60, 21)
        Me.cboDeclarado.TabIndex = 18
        Me.cboDeclarado.ValueMember = "Value"
        '
        'lblContabilizado
        '
        Me.lblContabilizado.Location = New System.Drawing.Point(366, 70)
        Me.lblContabilizado.Name = "lblContabilizado"
        Me.lblContabilizado.Size = New System.Drawing.Size(84, 13)
        Me.lblContabilizado.TabIndex = 15
        Me.lblContabilizado.Text = "Contabilizado"
        '
        'lblNDeclaracionIVA
        '
        Me.lblNDeclaracionIVA.Location = New System.Drawing.Point(366, 47)
        Me.lblNDeclaracionIVA.Name = "lblNDeclaracionIVA"
        Me.lblNDeclaracionIVA.Size = New System.Drawing.Size(108, 13)
        Me.lblNDeclaracionIVA.TabIndex = 13
        Me.lblNDeclaracionIVA.Text = "Núm. Declaración"
        '
        'lblIdCliente
        '
        Me.lblIdCliente.Location = New System.Drawing.Point(8, 70)
        Me.lblIdCliente.Name = "lblIdCliente"
        Me.lblIdCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblIdCliente.TabIndex = 8
        Me.lblIdCliente.Text = "Cliente"
        '
        'lblFactHasta
        '
        Me.lblFactHasta.Location = New System.Drawing.Point(204, 24)
        Me.lblFactHasta.Name = "lblFactHasta"
        Me.lblFactHasta.Size = New System.Drawing.Size(38, 13)
        Me.lblFactHasta.TabIndex = 2
        Me.lblFactHasta.Text = "hasta"
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(8, 47)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(78, 13)
        Me.lblFechaDesde.TabIndex = 4
        Me.lblFechaDesde.Text = "Fecha desde"
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(204, 47)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(38, 13)
        Me.lblFechaHasta.TabIndex = 6
        Me.lblFechaHasta.Text = "hasta"
        '
        'clbFechaHasta
        '
        Me.clbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaHasta.Location = New System.Drawing.Point(248, 43)
        Me.clbFechaHasta.Name = "clbFechaHasta"
        Me.clbFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.clbFechaHasta.TabIndex = 7
        '
        'advIdCliente
        '
        Me.advIdCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIdCliente.EntityName = "Cliente"
        Me.advIdCliente.Location = New System.Drawing.Point(98, 65)
        Me.advIdCliente.Name = "advIdCliente"
        Me.advIdCliente.PrimaryDataFields = "IDCliente"
        Me.advIdCliente.SecondaryDataFields = "IDCliente"
        Me.advIdCliente.Size = New System.Drawing.Size(100, 23)
        Me.advIdCliente.TabIndex = 9
        Me.advIdCliente.ViewName = "tbMaestroCliente"
        '
        'advFactHasta
        '
        Me.advFactHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advFactHasta.EntityName = "FacturaVentaCabecera"
        Me.advFactHasta.Location = New System.Drawing.Point(248, 19)
        Me.advFactHasta.Name = "advFactHasta"
        Me.advFactHasta.PrimaryDataFields = "NFactura"
        Me.advFactHasta.SecondaryDataFields = "NFactura"
        Me.advFactHasta.Size = New System.Drawing.Size(100, 23)
        Me.advFactHasta.TabIndex = 3
        Me.advFactHasta.ViewName = "tbFacturaVentaCabecera"
        '
        'clbFechaDesde
        '
        Me.clbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDesde.Location = New System.Drawing.Point(98, 43)
        Me.clbFechaDesde.Name = "clbFechaDesde"
        Me.clbFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.clbFechaDesde.TabIndex = 5
        '
        'advFactDesde
        '
        Me.advFactDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advFactDesde.EntityName = "FacturaVentaCabecera"
        Me.advFactDesde.Location = New System.Drawing.Point(98, 19)
        Me.advFactDesde.Name = "advFactDesde"
        Me.advFactDesde.PrimaryDataFields = "NFactura"
        Me.advFactDesde.SecondaryDataFields = "NFactura"
        Me.advFactDesde.Size = New System.Drawing.Size(100, 23)
        Me.advFactDesde.TabIndex = 1
        Me.advFactDesde.ViewName = "tbFacturaVentaCabecera"
        '
        'lblFactDesde
        '
        Me.lblFactDesde.Location = New System.Drawing.Point(8, 24)
        Me.lblFactDesde.Name = "lblFactDesde"
        Me.lblFactDesde.Size = New System.Drawing.Size(86, 13)
        Me.lblFactDesde.TabIndex = 0
        Me.lblFactDesde.Text = "Factura desde"
        '
        'TabIVA
        '
        Me.TabIVA.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabIVA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabIVA.Location = New System.Drawing.Point(0, 0)
        Me.TabIVA.Name = "TabIVA"
        Me.TabIVA.Size = New System.Drawing.Size(838, 308)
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
        Me.TabPageIVAFactura.Size = New System.Drawing.Size(836, 286)
        Me.TabPageIVAFactura.TabStop = True
        Me.TabPageIVAFactura.Text = "IVA Factura"
        '
        'GridIVA
        '
        Me.GridIVA.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridIVA.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridIVA.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridEXLayout16.LayoutString = resources.GetString("GridIVA_DesignTimeLayout.LayoutString")
        Me.GridIVA.DesignTimeLayout = GridEXLayout16
        Me.GridIVA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridIVA.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.EnterMovesNextControlOnLastCell
        Me.GridIVA.EntityName = "FacturaVentaCabecera"
        Me.GridIVA.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridIVA.ImageList = Me.ImageList1
        Me.GridIVA.KeyField = "IDFactura"
        Me.GridIVA.Location = New System.Drawing.Point(0, 0)
        Me.GridIVA.Name = "GridIVA"
        Me.GridIVA.PrimaryDataFields = Nothing
        Me.GridIVA.SecondaryDataFields = Nothing
        Me.GridIVA.Size = New System.Drawing.Size(836, 286)
        Me.GridIVA.TabIndex = 0
        Me.GridIVA.UseCheck = True
        Me.GridIVA.ViewName = "vCtlCIIvaVenta"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "add2.ico")
        Me.ImageList1.Images.SetKeyName(1, "delete2.ico")
        '
        'TabPageIVABasesImponibles
        '
        Me.TabPageIVABasesImponibles.Controls.Add(Me.GridBasesImponibles)
        Me.TabPageIVABasesImponibles.Key = "TabPageIVABasesImponibles"
        Me.TabPageIVABasesImponibles.Location = New System.Drawing.Point(1, 21)
        Me.TabPageIVABasesImponibles.Name = "TabPageIVABasesImponibles"
        Me.TabPageIVABasesImponibles.Size = New System.Drawing.Size(836, 286)
        Me.TabPageIVABasesImponibles.TabStop = True
        Me.TabPageIVABasesImponibles.Text = "IVA Bases Imponibles"
        '
        'GridBasesImponibles
        '
        Me.GridBasesImponibles.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridBasesImponibles.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridBasesImponibles.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridEXLayout17.LayoutString = resources.GetString("GridBasesImponibles_DesignTimeLayout.LayoutString")
        Me.GridBasesImponibles.DesignTimeLayout = GridEXLayout17
        Me.GridBasesImponibles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridBasesImponibles.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.EnterMovesNextControlOnLastCell
        Me.GridBasesImponibles.EntityName = "FacturaVentaBaseImponible"
        Me.GridBasesImponibles.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridBasesImponibles.ImageList = Me.ImageList1
        Me.GridBasesImponibles.KeyField = "IDBaseImponible"
        Me.GridBasesImponibles.Location = New System.Drawing.Point(0, 0)
        Me.GridBasesImponibles.Name = "GridBasesImponibles"
        Me.GridBasesImponibles.PrimaryDataFields = Nothing
        Me.GridBasesImponibles.SecondaryDataFields = Nothing
        Me.GridBasesImponibles.Size = New System.Drawing.Size(836, 286)
        Me.GridBasesImponibles.TabIndex = 1
        Me.GridBasesImponibles.ViewName = "vCTLCIIVAVentaBasesImponibles"
        '
        'pnlTotales
        '
        Me.pnlTotales.Controls.Add(Me.lblTotalRecFinan)
        Me.pnlTotales.Controls.Add(Me.nbxTotalRecFinan)
        Me.pnlTotales.Controls.Add(Me.lblTotal)
        Me.pnlTotales.Controls.Add(Me.nbxTotal)
        Me.pnlTotales.Controls.Add(Me.lblTotalRE)
        Me.pnlTotales.Controls.Add(Me.nbxTotalRE)
        Me.pnlTotales.Controls.Add(Me.lblTotalIVA)
        Me.pnlTotales.Controls.Add(Me.nbxTotalIVA)
        Me.pnlTotales.Controls.Add(Me.lblTotalBImp)
        Me.pnlTotales.Controls.Add(Me.nbxTotalBImp)
        Me.pnlTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotales.Location = New System.Drawing.Point(0, 308)
        Me.pnlTotales.Name = "pnlTotales"
        Me.pnlTotales.Size = New System.Drawing.Size(838, 35)
        Me.pnlTotales.TabIndex = 1
        '
        'lblTotalRecFinan
        '
        Me.lblTotalRecFinan.Location = New System.Drawing.Point(639, 11)
        Me.lblTotalRecFinan.Name = "lblTotalRecFinan"
        Me.lblTotalRecFinan.Size = New System.Drawing.Size(111, 13)
        Me.lblTotalRecFinan.TabIndex = 8
        Me.lblTotalRecFinan.Text = "TOTAL+Rec. Finan"
        '
        'nbxTotalRecFinan
        '
        Me.nbxTotalRecFinan.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalRecFinan.Enabled = False
        Me.nbxTotalRecFinan.Location = New System.Drawing.Point(726, 7)
        Me.nbxTotalRecFinan.Name = "nbxTotalRecFinan"
        Me.nbxTotalRecFinan.Size = New System.Drawing.Size(109, 21)
        Me.nbxTotalRecFinan.TabIndex = 9
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(482, 11)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(43, 13)
        Me.lblTotal.TabIndex = 6
        Me.lblTotal.Text = "TOTAL"
        '
        'nbxTotal
        '
        Me.nbxTotal.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotal.Enabled = False
        Me.nbxTotal.Location = New System.Drawing.Point(530, 7)
        Me.nbxTotal.Name = "nbxTotal"
        Me.nbxTotal.Size = New System.Drawing.Size(103, 21)
        Me.nbxTotal.TabIndex = 7
        '
        'lblTotalRE
        '
        Me.lblTotalRE.Location = New System.Drawing.Point(350, 11)
        Me.lblTotalRE.Name = "lblTotalRE"
        Me.lblTotalRE.Size = New System.Drawing.Size(53, 13)
        Me.lblTotalRE.TabIndex = 4
        Me.lblTotalRE.Text = "Total RE"
        '
        'nbxTotalRE
        '
        Me.nbxTotalRE.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalRE.Enabled = False
        Me.nbxTotalRE.Location = New System.Drawing.Point(409, 7)
        Me.nbxTotalRE.Name = "nbxTotalRE"
        Me.nbxTotalRE.Size = New System.Drawing.Size(67, 21)
        Me.nbxTotalRE.TabIndex = 5
        '
        'lblTotalIVA
        '
        Me.lblTotalIVA.Location = New System.Drawing.Point(191, 11)
        Me.lblTotalIVA.Name = "lblTotalIVA"
        Me.lblTotalIVA.Size = New System.Drawing.Size(59, 13)
        Me.lblTotalIVA.TabIndex = 2
        Me.lblTotalIVA.Text = "Total IVA"
        '
        'nbxTotalIVA
        '
        Me.nbxTotalIVA.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalIVA.Enabled = False
        Me.nbxTotalIVA.Location = New System.Drawing.Point(256, 7)
        Me.nbxTotalIVA.Name = "nbxTotalIVA"
        Me.nbxTotalIVA.Size = New System.Drawing.Size(78, 21)
        Me.nbxTotalIVA.TabIndex = 3
        '
        'lblTotalBImp
        '
        Me.lblTotalBImp.Location = New System.Drawing.Point(10, 11)
        Me.lblTotalBImp.Name = "lblTotalBImp"
        Me.lblTotalBImp.Size = New System.Drawing.Size(73, 13)
        Me.lblTotalBImp.TabIndex = 0
        Me.lblTotalBImp.Text = "Total B.Imp"
        '
        'nbxTotalBImp
        '
        Me.nbxTotalBImp.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalBImp.Enabled = False
        Me.nbxTotalBImp.Location = New System.Drawing.Point(89, 7)
        Me.nbxTotalBImp.Name = "nbxTotalBImp"
        Me.nbxTotalBImp.Size = New System.Drawing.Size(98, 21)
        Me.nbxTotalBImp.TabIndex = 1
        '
        'CIIVAVenta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(846, 577)
        Me.Name = "CIIVAVenta"
        Me.Text = "CIIVAVenta"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FraFilterPanel.ResumeLayout(False)
        Me.FraFilterPanel.PerformLayout()
        Me.pnlIVA.ResumeLayout(False)
        Me.pnlIVA.PerformLayout()
        CType(Me.cboTipoIVA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTaxCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboBaseImpMenor0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboBaseImpMayor0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSituacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEnviarSII, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.GridIVA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageIVABasesImponibles.ResumeLayout(False)
        CType(Me.GridBasesImponibles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotales.ResumeLayout(False)
        Me.pnlTotales.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents TabIVA As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents FraFilterPanel As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents TabPageIVAFactura As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageIVABasesImponibles As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents lblIdCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFactHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents clbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents advIdCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advFactHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents clbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents advFactDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFactDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents pnlTotales As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents GridIVA As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GridBasesImponibles As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents lblExtranjero As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboExtranjero As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblCEE As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboCEE As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboEjercicio As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboContador As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblAñoDeclaracionIVA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblDeclarado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboAñoDeclaracionIVA As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboContabilizado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboNDeclaracionIVA As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboDeclarado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblContabilizado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblNDeclaracionIVA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTotalBImp As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxTotalBImp As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblTotalIVA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxTotalIVA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblTotalRE As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxTotalRE As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblTotal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents lblTipoIVA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDTipoIVA As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFrasRectificativas As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboFrasRectificativas As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblTotalRecFinan As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxTotalRecFinan As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblEnviarSII As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboSituacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboEnviarSII As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblSituacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboBaseImpMenor0 As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboBaseImpMayor0 As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblBaseImpMenor0 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblBaseImpMayor0 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboTipoIVA As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboTaxCode As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblIvaTipo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTaxCode As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlIVA As Cyrinex.Expertis.Engine.UI.Panel

End Class
