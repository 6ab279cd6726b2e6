<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CICobrosMetalico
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
        Dim cmbEjercicio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbPeriodo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbTipoOperacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbSituacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridVencimientos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEstadosExpertis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEstadosSII_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CICobrosMetalico))
        Me.FraFilterCriteria = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.cmbSituacion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cmbTipoOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblTipoOperacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblSituacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FraFiltrosEstados = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.chkRegEspecifico = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblFechaEnvioD = New Cyrinex.Expertis.Engine.UI.Label()
        Me.clbFechaEnvioH = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.clbFechaEnvioD = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaEnvioH = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblRazonSocial = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cmbPeriodo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblPeriodo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cmbEjercicio = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblEjercicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.GridVencimientos = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabEstados = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPageEstadosExpertis = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridEstadosExpertis = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPageEstadosSII = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridEstadosSII = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlModoPruebas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblModoPruebas = New Cyrinex.Expertis.Engine.UI.Label()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FraFilterCriteria.SuspendLayout()
        CType(Me.cmbSituacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoOperacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraFiltrosEstados.SuspendLayout()
        CType(Me.cmbPeriodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        CType(Me.GridVencimientos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabEstados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEstados.SuspendLayout()
        Me.TabPageEstadosExpertis.SuspendLayout()
        CType(Me.GridEstadosExpertis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageEstadosSII.SuspendLayout()
        CType(Me.GridEstadosSII, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlModoPruebas.suspendlayout()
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
        Me.MainPanel.Size = New System.Drawing.Size(997, 525)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(997, 525)
        '
        'FraFilterCriteria
        '
        Me.FraFilterCriteria.Controls.Add(Me.cmbSituacion)
        Me.FraFilterCriteria.Controls.Add(Me.cmbTipoOperacion)
        Me.FraFilterCriteria.Controls.Add(Me.lblTipoOperacion)
        Me.FraFilterCriteria.Controls.Add(Me.lblSituacion)
        Me.FraFilterCriteria.Controls.Add(Me.FraFiltrosEstados)
        Me.FraFilterCriteria.Controls.Add(Me.txtRazonSocial)
        Me.FraFilterCriteria.Controls.Add(Me.lblRazonSocial)
        Me.FraFilterCriteria.Controls.Add(Me.cmbPeriodo)
        Me.FraFilterCriteria.Controls.Add(Me.lblPeriodo)
        Me.FraFilterCriteria.Controls.Add(Me.cmbEjercicio)
        Me.FraFilterCriteria.Controls.Add(Me.lblEjercicio)
        Me.FraFilterCriteria.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraFilterCriteria.Location = New System.Drawing.Point(0, 414)
        Me.FraFilterCriteria.Name = "FraFilterCriteria"
        Me.FraFilterCriteria.Size = New System.Drawing.Size(997, 111)
        Me.FraFilterCriteria.TabIndex = 2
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
        Me.lblTipoOperacion.Location = New System.Drawing.Point(526, 60)
        Me.lblTipoOperacion.Name = "lblTipoOperacion"
        Me.lblTipoOperacion.Size = New System.Drawing.Size(78, 13)
        Me.lblTipoOperacion.TabIndex = 11
        Me.lblTipoOperacion.Text = "T. Operación"
        '
        'lblSituacion
        '
        Me.lblSituacion.Location = New System.Drawing.Point(526, 33)
        Me.lblSituacion.Name = "lblSituacion"
        Me.lblSituacion.Size = New System.Drawing.Size(59, 13)
        Me.lblSituacion.TabIndex = 19
        Me.lblSituacion.Text = "Situación"
        '
        'FraFiltrosEstados
        '
        Me.FraFiltrosEstados.Controls.Add(Me.chkRegEspecifico)
        Me.FraFiltrosEstados.Controls.Add(Me.lblFechaEnvioD)
        Me.FraFiltrosEstados.Controls.Add(Me.clbFechaEnvioH)
        Me.FraFiltrosEstados.Controls.Add(Me.clbFechaEnvioD)
        Me.FraFiltrosEstados.Controls.Add(Me.lblFechaEnvioH)
        Me.FraFiltrosEstados.Dock = System.Windows.Forms.DockStyle.Right
        Me.FraFiltrosEstados.Location = New System.Drawing.Point(700, 17)
        Me.FraFiltrosEstados.Name = "FraFiltrosEstados"
        Me.FraFiltrosEstados.Size = New System.Drawing.Size(294, 91)
        Me.FraFiltrosEstados.TabIndex = 9
        Me.FraFiltrosEstados.TabStop = False
        Me.FraFiltrosEstados.Text = "Filtros Estados"
        '
        'chkRegEspecifico
        '
        Me.chkRegEspecifico.Checked = True
        Me.chkRegEspecifico.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegEspecifico.Location = New System.Drawing.Point(172, 16)
        Me.chkRegEspecifico.Name = "chkRegEspecifico"
        Me.chkRegEspecifico.Size = New System.Drawing.Size(119, 23)
        Me.chkRegEspecifico.TabIndex = 8
        Me.chkRegEspecifico.Text = "Reg. Específico"
        '
        'lblFechaEnvioD
        '
        Me.lblFechaEnvioD.Location = New System.Drawing.Point(8, 50)
        Me.lblFechaEnvioD.Name = "lblFechaEnvioD"
        Me.lblFechaEnvioD.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaEnvioD.TabIndex = 5
        Me.lblFechaEnvioD.Text = "Fecha Envío"
        '
        'clbFechaEnvioH
        '
        Me.clbFechaEnvioH.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaEnvioH.Location = New System.Drawing.Point(197, 46)
        Me.clbFechaEnvioH.Name = "clbFechaEnvioH"
        Me.clbFechaEnvioH.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaEnvioH.TabIndex = 3
        '
        'clbFechaEnvioD
        '
        Me.clbFechaEnvioD.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaEnvioD.Location = New System.Drawing.Point(83, 46)
        Me.clbFechaEnvioD.Name = "clbFechaEnvioD"
        Me.clbFechaEnvioD.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaEnvioD.TabIndex = 2
        '
        'lblFechaEnvioH
        '
        Me.lblFechaEnvioH.Location = New System.Drawing.Point(179, 49)
        Me.lblFechaEnvioH.Name = "lblFechaEnvioH"
        Me.lblFechaEnvioH.Size = New System.Drawing.Size(12, 13)
        Me.lblFechaEnvioH.TabIndex = 7
        Me.lblFechaEnvioH.Text = "-"
        '
        'txtRazonSocial
        '
        Me.txtRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.txtRazonSocial.Location = New System.Drawing.Point(94, 83)
        Me.txtRazonSocial.Name = "txtRazonSocial"
        Me.txtRazonSocial.Size = New System.Drawing.Size(428, 21)
        Me.txtRazonSocial.TabIndex = 8
        '
        'lblRazonSocial
        '
        Me.lblRazonSocial.Location = New System.Drawing.Point(12, 87)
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
        Me.cmbPeriodo.Location = New System.Drawing.Point(94, 56)
        Me.cmbPeriodo.Name = "cmbPeriodo"
        Me.cmbPeriodo.SelectedIndex = -1
        Me.cmbPeriodo.SelectedItem = Nothing
        Me.cmbPeriodo.Size = New System.Drawing.Size(121, 21)
        Me.cmbPeriodo.TabIndex = 4
        Me.cmbPeriodo.ValueMember = "IDCodigo"
        '
        'lblPeriodo
        '
        Me.lblPeriodo.Location = New System.Drawing.Point(12, 60)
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
        Me.cmbEjercicio.Location = New System.Drawing.Point(94, 29)
        Me.cmbEjercicio.Name = "cmbEjercicio"
        Me.cmbEjercicio.SelectedIndex = -1
        Me.cmbEjercicio.SelectedItem = Nothing
        Me.cmbEjercicio.Size = New System.Drawing.Size(121, 21)
        Me.cmbEjercicio.TabIndex = 0
        '
        'lblEjercicio
        '
        Me.lblEjercicio.Location = New System.Drawing.Point(12, 33)
        Me.lblEjercicio.Name = "lblEjercicio"
        Me.lblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblEjercicio.TabIndex = 1
        Me.lblEjercicio.Text = "Ejercicio"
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
        Me.SplitMain.Panel1.Controls.Add(Me.GridVencimientos)
        Me.SplitMain.Panel1.Controls.Add(Me.pnlModoPruebas)
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.TabEstados)
        Me.SplitMain.Size = New System.Drawing.Size(997, 414)
        Me.SplitMain.SplitterDistance = 265
        Me.SplitMain.TabIndex = 3
        '
        'GridVencimientos
        '
        Me.GridVencimientos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridVencimientos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridVencimientos_DesignTimeLayout.LayoutString = resources.GetString("GridVencimientos_DesignTimeLayout.LayoutString")
        Me.GridVencimientos.DesignTimeLayout = GridVencimientos_DesignTimeLayout
        Me.GridVencimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVencimientos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridVencimientos.EntityName = "Cobro"
        Me.GridVencimientos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridVencimientos.KeyField = "IDCobro"
        Me.GridVencimientos.Location = New System.Drawing.Point(0, 27)
        Me.GridVencimientos.Name = "GridVencimientos"
        Me.GridVencimientos.PrimaryDataFields = "IDCobro"
        Me.GridVencimientos.SecondaryDataFields = "IDCobro"
        Me.GridVencimientos.Size = New System.Drawing.Size(997, 238)
        Me.GridVencimientos.TabIndex = 1
        Me.GridVencimientos.UseCheck = True
        Me.GridVencimientos.ViewName = "vSIICICobrosMetalico"
        '
        'TabEstados
        '
        Me.TabEstados.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabEstados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabEstados.Location = New System.Drawing.Point(0, 0)
        Me.TabEstados.Name = "TabEstados"
        Me.TabEstados.Size = New System.Drawing.Size(997, 145)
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
        Me.TabPageEstadosExpertis.Size = New System.Drawing.Size(995, 123)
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
        Me.GridEstadosExpertis.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEstadosExpertis.EntityName = "Cobro"
        Me.GridEstadosExpertis.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEstadosExpertis.ImageList = Me.ImageList1
        Me.GridEstadosExpertis.KeyField = "IDCobro"
        Me.GridEstadosExpertis.Location = New System.Drawing.Point(0, 0)
        Me.GridEstadosExpertis.Name = "GridEstadosExpertis"
        Me.GridEstadosExpertis.PrimaryDataFields = "IDCobro"
        Me.GridEstadosExpertis.RelationMode = Cyrinex.Expertis.Engine.RelationMode.MasterDetail
        Me.GridEstadosExpertis.RequeryManually = True
        Me.GridEstadosExpertis.SecondaryDataFields = "IDCobro"
        Me.GridEstadosExpertis.Size = New System.Drawing.Size(995, 123)
        Me.GridEstadosExpertis.TabIndex = 0
        Me.GridEstadosExpertis.ViewName = "vSIICMetalicoCIExpertis"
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
        Me.TabPageEstadosSII.Size = New System.Drawing.Size(995, 123)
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
        Me.GridEstadosSII.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEstadosSII.EntityName = "FacturaVentaCabecera"
        Me.GridEstadosSII.KeyField = "IDFactura"
        Me.GridEstadosSII.Location = New System.Drawing.Point(0, 0)
        Me.GridEstadosSII.Name = "GridEstadosSII"
        Me.GridEstadosSII.PrimaryDataFields = "IDFactura"
        Me.GridEstadosSII.RelationMode = Cyrinex.Expertis.Engine.RelationMode.MasterDetail
        Me.GridEstadosSII.RequeryManually = True
        Me.GridEstadosSII.SecondaryDataFields = "IDFactura"
        Me.GridEstadosSII.Size = New System.Drawing.Size(995, 123)
        Me.GridEstadosSII.TabIndex = 0
        Me.GridEstadosSII.ViewName = "vSIIFacturasEmitidasCobrosMetalicoConsultaExpertis"
        '
        'pnlModoPruebas
        '
        Me.pnlModoPruebas.Controls.Add(Me.lblModoPruebas)
        Me.pnlModoPruebas.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlModoPruebas.Location = New System.Drawing.Point(0, 0)
        Me.pnlModoPruebas.Name = "pnlModoPruebas"
        Me.pnlModoPruebas.Size = New System.Drawing.Size(997, 27)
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
        'CICobrosMetalico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1005, 613)
        Me.Name = "CICobrosMetalico"
        Me.Text = "Libros de Registro de Cobros en Metálico"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FraFilterCriteria.ResumeLayout(False)
        Me.FraFilterCriteria.PerformLayout()
        CType(Me.cmbSituacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoOperacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraFiltrosEstados.ResumeLayout(False)
        Me.FraFiltrosEstados.PerformLayout()
        CType(Me.cmbPeriodo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel2.ResumeLayout(False)
        Me.SplitMain.ResumeLayout(False)
        CType(Me.GridVencimientos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabEstados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEstados.ResumeLayout(False)
        Me.TabPageEstadosExpertis.ResumeLayout(False)
        CType(Me.GridEstadosExpertis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageEstadosSII.ResumeLayout(False)
        CType(Me.GridEstadosSII, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlModoPruebas.ResumeLayout(False)
        Me.pnlModoPruebas.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FraFilterCriteria As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents cmbSituacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cmbTipoOperacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblTipoOperacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblSituacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraFiltrosEstados As Cyrinex.Expertis.Engine.UI.Frame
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
    Public WithEvents SplitMain As System.Windows.Forms.SplitContainer
    Public WithEvents GridVencimientos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabEstados As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageEstadosExpertis As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridEstadosExpertis As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageEstadosSII As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridEstadosSII As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents chkRegEspecifico As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents pnlModoPruebas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblModoPruebas As Cyrinex.Expertis.Engine.UI.Label
End Class
