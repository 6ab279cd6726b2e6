Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIBienesInversion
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
        Me.components = New System.ComponentModel.Container
        Dim GridEstadosSII_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim GridEstadosExpertis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim GridBienesInversion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIBienesInversion))
        Dim cmbEjercicio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cmbPeriodo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cmbSituacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cmbTipoOperacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        GridEstadosExpertis_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        GridEstadosSII_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cmbSituacion_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cmbTipoOperacion_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cmbPeriodo_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cmbEjercicio_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.SplitMain = New System.Windows.Forms.SplitContainer
        Me.GridBienesInversion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlModoPruebas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblModoPruebas = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabEstados = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageEstadosExpertis = New Janus.Windows.UI.Tab.UITabPage
        Me.GridEstadosExpertis = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPageEstadosSII = New Janus.Windows.UI.Tab.UITabPage
        Me.GridEstadosSII = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraFilterCriteria = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbSituacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbTipoOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSituacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdFacturaH = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIdFacturaD = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblNFacturaD = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNFacturaH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaFacturaH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaFacturaD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaFacturaH = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraFiltrosEstados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkFacturaEspecifica = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblFechaEnvioD = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaEnvioH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaEnvioD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaEnvioH = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblRazonSocial = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbPeriodo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblPeriodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbEjercicio = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        CType(Me.GridBienesInversion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlModoPruebas.SuspendLayout()
        CType(Me.TabEstados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEstados.SuspendLayout()
        Me.TabPageEstadosExpertis.SuspendLayout()
        CType(Me.GridEstadosExpertis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageEstadosSII.SuspendLayout()
        CType(Me.GridEstadosSII, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraFilterCriteria.SuspendLayout()
        CType(Me.cmbSituacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoOperacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraFiltrosEstados.SuspendLayout()
        CType(Me.cmbPeriodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.MainPanel.Controls.Add(Me.SplitMain)
        Me.MainPanel.Controls.Add(Me.FraFilterCriteria)
        Me.MainPanel.Size = New System.Drawing.Size(1001, 559)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(1001, 559)
        '
        'SplitMain
        '
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Name = "SplitMain"
        Me.SplitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.Controls.Add(Me.GridBienesInversion)
        Me.SplitMain.Panel1.Controls.Add(Me.pnlModoPruebas)
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.TabEstados)
        Me.SplitMain.Size = New System.Drawing.Size(1001, 448)
        Me.SplitMain.SplitterDistance = 287
        Me.SplitMain.TabIndex = 3
        '
        'GridBienesInversion
        '
        Me.GridBienesInversion.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridBienesInversion.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridBienesInversion_DesignTimeLayout.LayoutString = resources.GetString("GridBienesInversion_DesignTimeLayout.LayoutString")
        Me.GridBienesInversion.DesignTimeLayout = GridBienesInversion_DesignTimeLayout
        Me.GridBienesInversion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridBienesInversion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabNavigation
        Me.GridBienesInversion.EntityName = "FacturaCompraCabecera"
        Me.GridBienesInversion.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridBienesInversion.KeyField = "ID"
        Me.GridBienesInversion.Location = New System.Drawing.Point(0, 27)
        Me.GridBienesInversion.Name = "GridBienesInversion"
        Me.GridBienesInversion.PrimaryDataFields = "IDFactura"
        Me.GridBienesInversion.SecondaryDataFields = "IDFactura"
        Me.GridBienesInversion.Size = New System.Drawing.Size(1001, 260)
        Me.GridBienesInversion.TabIndex = 1
        Me.GridBienesInversion.UseCheck = True
        Me.GridBienesInversion.ViewName = "vSIICIBienesInversion"
        '
        'pnlModoPruebas
        '
        Me.pnlModoPruebas.Controls.Add(Me.lblModoPruebas)
        Me.pnlModoPruebas.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlModoPruebas.Location = New System.Drawing.Point(0, 0)
        Me.pnlModoPruebas.Name = "pnlModoPruebas"
        Me.pnlModoPruebas.Size = New System.Drawing.Size(1001, 27)
        Me.pnlModoPruebas.TabIndex = 4
        '
        'lblModoPruebas
        '
        Me.lblModoPruebas.Location = New System.Drawing.Point(6, 7)
        Me.lblModoPruebas.Name = "lblModoPruebas"
        Me.lblModoPruebas.Size = New System.Drawing.Size(194, 13)
        Me.lblModoPruebas.TabIndex = 0
        Me.lblModoPruebas.Text = "ENTORNO DE PRUEBAS DE HACIENDA"
        '
        'TabEstados
        '
        Me.TabEstados.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabEstados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabEstados.Location = New System.Drawing.Point(0, 0)
        Me.TabEstados.Name = "TabEstados"
        Me.TabEstados.Size = New System.Drawing.Size(1001, 157)
        Me.TabEstados.TabIndex = 1
        Me.TabEstados.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageEstadosExpertis, Me.TabPageEstadosSII})
        Me.TabEstados.UseThemes = True
        '
        'TabPageEstadosExpertis
        '
        Me.TabPageEstadosExpertis.Controls.Add(Me.GridEstadosExpertis)
        Me.TabPageEstadosExpertis.Key = "TabPageEstadosExpertis"
        Me.TabPageEstadosExpertis.Location = New System.Drawing.Point(1, 21)
        Me.TabPageEstadosExpertis.Name = "TabPageEstadosExpertis"
        Me.TabPageEstadosExpertis.Size = New System.Drawing.Size(999, 135)
        Me.TabPageEstadosExpertis.TabStop = True
        Me.TabPageEstadosExpertis.Text = "Expertis"
        '
        'GridEstadosExpertis
        '
        Me.GridEstadosExpertis.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstadosExpertis.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstadosExpertis.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEstadosExpertis_DesignTimeLayout.LayoutString = resources.GetString("GridEstadosExpertis_DesignTimeLayout.LayoutString")
        Me.GridEstadosExpertis.DesignTimeLayout = GridEstadosExpertis_DesignTimeLayout
        Me.GridEstadosExpertis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEstadosExpertis.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabNavigation
        Me.GridEstadosExpertis.EntityName = "FacturaCompraCabecera"
        Me.GridEstadosExpertis.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEstadosExpertis.ImageList = Me.ImageList1
        Me.GridEstadosExpertis.KeyField = "IDFactura"
        Me.GridEstadosExpertis.Location = New System.Drawing.Point(0, 0)
        Me.GridEstadosExpertis.Name = "GridEstadosExpertis"
        Me.GridEstadosExpertis.PrimaryDataFields = "IDFactura"
        Me.GridEstadosExpertis.RelationMode = Cyrinex.Expertis.Engine.RelationMode.OutOfDate
        Me.GridEstadosExpertis.RequeryManually = True
        Me.GridEstadosExpertis.SecondaryDataFields = "IDFactura"
        Me.GridEstadosExpertis.Size = New System.Drawing.Size(999, 135)
        Me.GridEstadosExpertis.TabIndex = 0
        Me.GridEstadosExpertis.ViewName = "vSIIFBICIExpertis"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "error.ico")
        '
        'TabPageEstadosSII
        '
        Me.TabPageEstadosSII.Controls.Add(Me.GridEstadosSII)
        Me.TabPageEstadosSII.Key = "TabPageEstadosSII"
        Me.TabPageEstadosSII.Location = New System.Drawing.Point(1, 21)
        Me.TabPageEstadosSII.Name = "TabPageEstadosSII"
        Me.TabPageEstadosSII.Size = New System.Drawing.Size(999, 135)
        Me.TabPageEstadosSII.TabStop = True
        Me.TabPageEstadosSII.TabVisible = False
        Me.TabPageEstadosSII.Text = "SII (Hacienda)"
        '
        'GridEstadosSII
        '
        Me.GridEstadosSII.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstadosSII.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstadosSII.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEstadosSII_DesignTimeLayout.LayoutString = resources.GetString("GridEstadosSII_DesignTimeLayout.LayoutString")
        Me.GridEstadosSII.DesignTimeLayout = GridEstadosSII_DesignTimeLayout
        Me.GridEstadosSII.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEstadosSII.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabNavigation
        Me.GridEstadosSII.EntityName = "FacturaVentaCabecera"
        Me.GridEstadosSII.ImageList = Me.ImageList1
        Me.GridEstadosSII.KeyField = "IDFactura"
        Me.GridEstadosSII.Location = New System.Drawing.Point(0, 0)
        Me.GridEstadosSII.Name = "GridEstadosSII"
        Me.GridEstadosSII.PrimaryDataFields = "IDFactura"
        Me.GridEstadosSII.RelationMode = Cyrinex.Expertis.Engine.RelationMode.OutOfDate
        Me.GridEstadosSII.RequeryManually = True
        Me.GridEstadosSII.SecondaryDataFields = "IDFactura"
        Me.GridEstadosSII.Size = New System.Drawing.Size(999, 135)
        Me.GridEstadosSII.TabIndex = 0
        Me.GridEstadosSII.ViewName = "vSIIFacturasEmitidasConsultaSII"
        '
        'FraFilterCriteria
        '
        Me.FraFilterCriteria.Controls.Add(Me.cmbSituacion)
        Me.FraFilterCriteria.Controls.Add(Me.cmbTipoOperacion)
        Me.FraFilterCriteria.Controls.Add(Me.lblTipoOperacion)
        Me.FraFilterCriteria.Controls.Add(Me.lblSituacion)
        Me.FraFilterCriteria.Controls.Add(Me.AdvIdFacturaH)
        Me.FraFilterCriteria.Controls.Add(Me.AdvIdFacturaD)
        Me.FraFilterCriteria.Controls.Add(Me.lblNFacturaD)
        Me.FraFilterCriteria.Controls.Add(Me.lblNFacturaH)
        Me.FraFilterCriteria.Controls.Add(Me.lblFechaFactura)
        Me.FraFilterCriteria.Controls.Add(Me.clbFechaFacturaH)
        Me.FraFilterCriteria.Controls.Add(Me.clbFechaFacturaD)
        Me.FraFilterCriteria.Controls.Add(Me.lblFechaFacturaH)
        Me.FraFilterCriteria.Controls.Add(Me.FraFiltrosEstados)
        Me.FraFilterCriteria.Controls.Add(Me.txtRazonSocial)
        Me.FraFilterCriteria.Controls.Add(Me.lblRazonSocial)
        Me.FraFilterCriteria.Controls.Add(Me.cmbPeriodo)
        Me.FraFilterCriteria.Controls.Add(Me.lblPeriodo)
        Me.FraFilterCriteria.Controls.Add(Me.cmbEjercicio)
        Me.FraFilterCriteria.Controls.Add(Me.lblEjercicio)
        Me.FraFilterCriteria.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraFilterCriteria.Location = New System.Drawing.Point(0, 448)
        Me.FraFilterCriteria.Name = "FraFilterCriteria"
        Me.FraFilterCriteria.Size = New System.Drawing.Size(1001, 111)
        Me.FraFilterCriteria.TabIndex = 4
        Me.FraFilterCriteria.TabStop = False
        Me.FraFilterCriteria.Text = "Criterios de Selección"
        '
        'cmbSituacion
        '
        cmbSituacion_DesignTimeLayout.LayoutString = resources.GetString("cmbSituacion_DesignTimeLayout.LayoutString")
        Me.cmbSituacion.DesignTimeLayout = cmbSituacion_DesignTimeLayout
        Me.cmbSituacion.DisabledBackColor = System.Drawing.Color.White
        Me.cmbSituacion.Location = New System.Drawing.Point(587, 29)
        Me.cmbSituacion.Name = "cmbSituacion"
        Me.cmbSituacion.SelectedIndex = -1
        Me.cmbSituacion.SelectedItem = Nothing
        Me.cmbSituacion.Size = New System.Drawing.Size(102, 21)
        Me.cmbSituacion.TabIndex = 3
        '
        'cmbTipoOperacion
        '
        cmbTipoOperacion_DesignTimeLayout.LayoutString = resources.GetString("cmbTipoOperacion_DesignTimeLayout.LayoutString")
        Me.cmbTipoOperacion.DesignTimeLayout = cmbTipoOperacion_DesignTimeLayout
        Me.cmbTipoOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.cmbTipoOperacion.Location = New System.Drawing.Point(587, 56)
        Me.cmbTipoOperacion.Name = "cmbTipoOperacion"
        Me.cmbTipoOperacion.SelectedIndex = -1
        Me.cmbTipoOperacion.SelectedItem = Nothing
        Me.cmbTipoOperacion.Size = New System.Drawing.Size(102, 21)
        Me.cmbTipoOperacion.TabIndex = 7
        '
        'lblTipoOperacion
        '
        Me.lblTipoOperacion.Location = New System.Drawing.Point(520, 60)
        Me.lblTipoOperacion.Name = "lblTipoOperacion"
        Me.lblTipoOperacion.Size = New System.Drawing.Size(78, 13)
        Me.lblTipoOperacion.TabIndex = 11
        Me.lblTipoOperacion.Text = "T. Operación"
        '
        'lblSituacion
        '
        Me.lblSituacion.Location = New System.Drawing.Point(520, 33)
        Me.lblSituacion.Name = "lblSituacion"
        Me.lblSituacion.Size = New System.Drawing.Size(59, 13)
        Me.lblSituacion.TabIndex = 19
        Me.lblSituacion.Text = "Situación"
        '
        'AdvIdFacturaH
        '
        Me.AdvIdFacturaH.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdFacturaH.DisplayField = "NFactura"
        Me.AdvIdFacturaH.EntityName = "FacturaCompraCabecera"
        Me.AdvIdFacturaH.Location = New System.Drawing.Point(414, 54)
        Me.AdvIdFacturaH.Name = "AdvIdFacturaH"
        Me.AdvIdFacturaH.SecondaryDataFields = "IDFactura"
        Me.AdvIdFacturaH.Size = New System.Drawing.Size(102, 23)
        Me.AdvIdFacturaH.TabIndex = 6
        '
        'AdvIdFacturaD
        '
        Me.AdvIdFacturaD.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdFacturaD.DisplayField = "NFactura"
        Me.AdvIdFacturaD.EntityName = "FacturaCompraCabecera"
        Me.AdvIdFacturaD.Location = New System.Drawing.Point(295, 55)
        Me.AdvIdFacturaD.Name = "AdvIdFacturaD"
        Me.AdvIdFacturaD.SecondaryDataFields = "IDFactura"
        Me.AdvIdFacturaD.Size = New System.Drawing.Size(102, 23)
        Me.AdvIdFacturaD.TabIndex = 5
        '
        'lblNFacturaD
        '
        Me.lblNFacturaD.Location = New System.Drawing.Point(213, 60)
        Me.lblNFacturaD.Name = "lblNFacturaD"
        Me.lblNFacturaD.Size = New System.Drawing.Size(66, 13)
        Me.lblNFacturaD.TabIndex = 14
        Me.lblNFacturaD.Text = "Nº Factura"
        '
        'lblNFacturaH
        '
        Me.lblNFacturaH.Location = New System.Drawing.Point(400, 59)
        Me.lblNFacturaH.Name = "lblNFacturaH"
        Me.lblNFacturaH.Size = New System.Drawing.Size(12, 13)
        Me.lblNFacturaH.TabIndex = 15
        Me.lblNFacturaH.Text = "-"
        '
        'lblFechaFactura
        '
        Me.lblFechaFactura.Location = New System.Drawing.Point(213, 33)
        Me.lblFechaFactura.Name = "lblFechaFactura"
        Me.lblFechaFactura.Size = New System.Drawing.Size(105, 13)
        Me.lblFechaFactura.TabIndex = 12
        Me.lblFechaFactura.Text = "Fecha Expedición"
        '
        'clbFechaFacturaH
        '
        Me.clbFechaFacturaH.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFacturaH.Location = New System.Drawing.Point(414, 29)
        Me.clbFechaFacturaH.Name = "clbFechaFacturaH"
        Me.clbFechaFacturaH.Size = New System.Drawing.Size(102, 21)
        Me.clbFechaFacturaH.TabIndex = 2
        '
        'clbFechaFacturaD
        '
        Me.clbFechaFacturaD.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFacturaD.Location = New System.Drawing.Point(295, 29)
        Me.clbFechaFacturaD.Name = "clbFechaFacturaD"
        Me.clbFechaFacturaD.Size = New System.Drawing.Size(102, 21)
        Me.clbFechaFacturaD.TabIndex = 1
        '
        'lblFechaFacturaH
        '
        Me.lblFechaFacturaH.Location = New System.Drawing.Point(400, 32)
        Me.lblFechaFacturaH.Name = "lblFechaFacturaH"
        Me.lblFechaFacturaH.Size = New System.Drawing.Size(12, 13)
        Me.lblFechaFacturaH.TabIndex = 13
        Me.lblFechaFacturaH.Text = "-"
        '
        'FraFiltrosEstados
        '
        Me.FraFiltrosEstados.Controls.Add(Me.chkFacturaEspecifica)
        Me.FraFiltrosEstados.Controls.Add(Me.lblFechaEnvioD)
        Me.FraFiltrosEstados.Controls.Add(Me.clbFechaEnvioH)
        Me.FraFiltrosEstados.Controls.Add(Me.clbFechaEnvioD)
        Me.FraFiltrosEstados.Controls.Add(Me.lblFechaEnvioH)
        Me.FraFiltrosEstados.Dock = System.Windows.Forms.DockStyle.Right
        Me.FraFiltrosEstados.Location = New System.Drawing.Point(704, 17)
        Me.FraFiltrosEstados.Name = "FraFiltrosEstados"
        Me.FraFiltrosEstados.Size = New System.Drawing.Size(294, 91)
        Me.FraFiltrosEstados.TabIndex = 9
        Me.FraFiltrosEstados.TabStop = False
        Me.FraFiltrosEstados.Text = "Filtros Estados"
        '
        'chkFacturaEspecifica
        '
        Me.chkFacturaEspecifica.Checked = True
        Me.chkFacturaEspecifica.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFacturaEspecifica.Location = New System.Drawing.Point(6, 18)
        Me.chkFacturaEspecifica.Name = "chkFacturaEspecifica"
        Me.chkFacturaEspecifica.Size = New System.Drawing.Size(119, 23)
        Me.chkFacturaEspecifica.TabIndex = 0
        Me.chkFacturaEspecifica.Text = "Factura Específica"
        '
        'lblFechaEnvioD
        '
        Me.lblFechaEnvioD.Location = New System.Drawing.Point(3, 51)
        Me.lblFechaEnvioD.Name = "lblFechaEnvioD"
        Me.lblFechaEnvioD.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaEnvioD.TabIndex = 5
        Me.lblFechaEnvioD.Text = "Fecha Envío"
        '
        'clbFechaEnvioH
        '
        Me.clbFechaEnvioH.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaEnvioH.Location = New System.Drawing.Point(192, 47)
        Me.clbFechaEnvioH.Name = "clbFechaEnvioH"
        Me.clbFechaEnvioH.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaEnvioH.TabIndex = 3
        '
        'clbFechaEnvioD
        '
        Me.clbFechaEnvioD.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaEnvioD.Location = New System.Drawing.Point(78, 47)
        Me.clbFechaEnvioD.Name = "clbFechaEnvioD"
        Me.clbFechaEnvioD.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaEnvioD.TabIndex = 2
        '
        'lblFechaEnvioH
        '
        Me.lblFechaEnvioH.Location = New System.Drawing.Point(174, 50)
        Me.lblFechaEnvioH.Name = "lblFechaEnvioH"
        Me.lblFechaEnvioH.Size = New System.Drawing.Size(12, 13)
        Me.lblFechaEnvioH.TabIndex = 7
        Me.lblFechaEnvioH.Text = "-"
        '
        'txtRazonSocial
        '
        Me.txtRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.txtRazonSocial.Location = New System.Drawing.Point(88, 83)
        Me.txtRazonSocial.Name = "txtRazonSocial"
        Me.txtRazonSocial.Size = New System.Drawing.Size(428, 21)
        Me.txtRazonSocial.TabIndex = 8
        '
        'lblRazonSocial
        '
        Me.lblRazonSocial.Location = New System.Drawing.Point(6, 87)
        Me.lblRazonSocial.Name = "lblRazonSocial"
        Me.lblRazonSocial.Size = New System.Drawing.Size(80, 13)
        Me.lblRazonSocial.TabIndex = 9
        Me.lblRazonSocial.Text = "Razón Social"
        '
        'cmbPeriodo
        '
        cmbPeriodo_DesignTimeLayout.LayoutString = resources.GetString("cmbPeriodo_DesignTimeLayout.LayoutString")
        Me.cmbPeriodo.DesignTimeLayout = cmbPeriodo_DesignTimeLayout
        Me.cmbPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbPeriodo.DisplayMember = "DescCodigo"
        Me.cmbPeriodo.Location = New System.Drawing.Point(88, 56)
        Me.cmbPeriodo.Name = "cmbPeriodo"
        Me.cmbPeriodo.SelectedIndex = -1
        Me.cmbPeriodo.SelectedItem = Nothing
        Me.cmbPeriodo.Size = New System.Drawing.Size(121, 21)
        Me.cmbPeriodo.TabIndex = 4
        Me.cmbPeriodo.ValueMember = "IDCodigo"
        '
        'lblPeriodo
        '
        Me.lblPeriodo.Location = New System.Drawing.Point(6, 60)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(50, 13)
        Me.lblPeriodo.TabIndex = 3
        Me.lblPeriodo.Text = "Período"
        '
        'cmbEjercicio
        '
        cmbEjercicio_DesignTimeLayout.LayoutString = resources.GetString("cmbEjercicio_DesignTimeLayout.LayoutString")
        Me.cmbEjercicio.DesignTimeLayout = cmbEjercicio_DesignTimeLayout
        Me.cmbEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEjercicio.Location = New System.Drawing.Point(88, 29)
        Me.cmbEjercicio.Name = "cmbEjercicio"
        Me.cmbEjercicio.SelectedIndex = -1
        Me.cmbEjercicio.SelectedItem = Nothing
        Me.cmbEjercicio.Size = New System.Drawing.Size(121, 21)
        Me.cmbEjercicio.TabIndex = 0
        '
        'lblEjercicio
        '
        Me.lblEjercicio.Location = New System.Drawing.Point(6, 33)
        Me.lblEjercicio.Name = "lblEjercicio"
        Me.lblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblEjercicio.TabIndex = 1
        Me.lblEjercicio.Text = "Ejercicio"
        '
        'CIBienesInversion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1009, 647)
        Me.Name = "CIBienesInversion"
        Me.Text = "Libro de Registro de Bienes de Inversión"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel2.ResumeLayout(False)
        Me.SplitMain.ResumeLayout(False)
        CType(Me.GridBienesInversion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlModoPruebas.ResumeLayout(False)
        Me.pnlModoPruebas.PerformLayout()
        CType(Me.TabEstados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEstados.ResumeLayout(False)
        Me.TabPageEstadosExpertis.ResumeLayout(False)
        CType(Me.GridEstadosExpertis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageEstadosSII.ResumeLayout(False)
        CType(Me.GridEstadosSII, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraFilterCriteria.ResumeLayout(False)
        Me.FraFilterCriteria.PerformLayout()
        CType(Me.cmbSituacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoOperacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraFiltrosEstados.ResumeLayout(False)
        Me.FraFiltrosEstados.PerformLayout()
        CType(Me.cmbPeriodo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents SplitMain As System.Windows.Forms.SplitContainer
    Public WithEvents GridBienesInversion As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabEstados As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageEstadosExpertis As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridEstadosExpertis As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageEstadosSII As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridEstadosSII As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FraFilterCriteria As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents cmbSituacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cmbTipoOperacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblTipoOperacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblSituacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdFacturaH As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIdFacturaD As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblNFacturaD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblNFacturaH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaFactura As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents clbFechaFacturaH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents clbFechaFacturaD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaFacturaH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraFiltrosEstados As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents chkFacturaEspecifica As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblFechaEnvioD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents clbFechaEnvioH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents clbFechaEnvioD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaEnvioH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtRazonSocial As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblRazonSocial As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cmbPeriodo As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cmbEjercicio As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents pnlModoPruebas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblModoPruebas As Cyrinex.Expertis.Engine.UI.Label

End Class
