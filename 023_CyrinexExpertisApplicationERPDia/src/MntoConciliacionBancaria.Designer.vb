Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class MntoConciliacionBancaria
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoConciliacionBancaria))
        Dim GridMovimientos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboConciliados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboProcesados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboCuentaBancaria_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridDiarioContable_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridApuntesDudosos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridCobros_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridPagos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridCobrosRemesas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FraMovimientos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridMovimientos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImagesStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlExtractoBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraFiltros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblConciliado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboConciliados = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FraImporte = New Cyrinex.Expertis.Engine.UI.Frame
        Me.nbxImporteHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxImporteDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FraFechaValor = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxFechaHastaValor = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaDesdeValor = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxFechaHastaOp = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblGuion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaDesdeOp = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.txtDescripcion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescripcion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProcesados = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboProcesados = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.pnlExtractoTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblDiasTolerancia = New Cyrinex.Expertis.Engine.UI.Label
        Me.dudDiasTolerancia = New Janus.Windows.GridEX.EditControls.IntegerUpDown
        Me.cmdMostrarDetalle = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdRefresh = New Cyrinex.Expertis.Engine.UI.Button
        Me.chkMarcarTodos = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraUbicacionFicheros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtPathDestino = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPathOrigen = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlTopLeft = New Cyrinex.Expertis.Engine.UI.Panel
        Me.AdvIDBanco = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulblDescBanco = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblBanco = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboCuentaBancaria = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblCuentaBancaria = New Cyrinex.Expertis.Engine.UI.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.FraProcesados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TabProcesados = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageDiario = New Janus.Windows.UI.Tab.UITabPage
        Me.TabClasifApuntes = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageApuntesConcil = New Janus.Windows.UI.Tab.UITabPage
        Me.FraApuntesConciliados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridDiarioContable = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageApuntesDudosos = New Janus.Windows.UI.Tab.UITabPage
        Me.FraApuntesDudosos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridApuntesDudosos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageCobros = New Janus.Windows.UI.Tab.UITabPage
        Me.GridCobros = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePagos = New Janus.Windows.UI.Tab.UITabPage
        Me.GridPagos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageRemesas = New Janus.Windows.UI.Tab.UITabPage
        Me.GridCobrosRemesas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlRemesa = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraDatosRemesa = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxFechaCargo = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaNegociacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaCargo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaNegociacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRuta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTipoNegociacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTipoNegociacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtBancoPropio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblBancoPropio = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRemesa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblRemesa = New Cyrinex.Expertis.Engine.UI.Label
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FraMovimientos.SuspendLayout()
        CType(Me.GridMovimientos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExtractoBottom.SuspendLayout()
        Me.FraFiltros.SuspendLayout()
        CType(Me.cboConciliados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraImporte.SuspendLayout()
        Me.FraFechaValor.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.cboProcesados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExtractoTop.SuspendLayout()
        Me.FraUbicacionFicheros.SuspendLayout()
        Me.pnlTopLeft.SuspendLayout()
        CType(Me.cboCuentaBancaria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraProcesados.SuspendLayout()
        CType(Me.TabProcesados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabProcesados.SuspendLayout()
        Me.TabPageDiario.SuspendLayout()
        CType(Me.TabClasifApuntes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabClasifApuntes.SuspendLayout()
        Me.TabPageApuntesConcil.SuspendLayout()
        Me.FraApuntesConciliados.SuspendLayout()
        CType(Me.GridDiarioContable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageApuntesDudosos.SuspendLayout()
        Me.FraApuntesDudosos.SuspendLayout()
        CType(Me.GridApuntesDudosos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageCobros.SuspendLayout()
        CType(Me.GridCobros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePagos.SuspendLayout()
        CType(Me.GridPagos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageRemesas.SuspendLayout()
        CType(Me.GridCobrosRemesas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRemesa.SuspendLayout()
        Me.FraDatosRemesa.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Text = ""
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Text = ""
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Text = ""
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Text = ""
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Text = ""
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Me.Export.Text = ""
        '
        'Toolbar
        '
        Me.Toolbar.Location = New System.Drawing.Point(49, 0)
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.SplitContainer1)
        Me.MainPanel.Controls.Add(Me.FraUbicacionFicheros)
        Me.MainPanel.Controls.Add(Me.pnlTopLeft)
        Me.MainPanel.Size = New System.Drawing.Size(873, 479)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(873, 479)
        '
        'FraMovimientos
        '
        Me.FraMovimientos.Controls.Add(Me.GridMovimientos)
        Me.FraMovimientos.Controls.Add(Me.pnlExtractoBottom)
        Me.FraMovimientos.Controls.Add(Me.pnlExtractoTop)
        Me.FraMovimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMovimientos.Location = New System.Drawing.Point(0, 0)
        Me.FraMovimientos.Name = "FraMovimientos"
        Me.FraMovimientos.Size = New System.Drawing.Size(873, 251)
        Me.FraMovimientos.TabIndex = 2
        Me.FraMovimientos.TabStop = False
        Me.FraMovimientos.Text = "Extractos Bancarios"
        '
        'GridMovimientos
        '
        Me.GridMovimientos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridMovimientos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridMovimientos_DesignTimeLayout.LayoutString = resources.GetString("GridMovimientos_DesignTimeLayout.LayoutString")
        Me.GridMovimientos.DesignTimeLayout = GridMovimientos_DesignTimeLayout
        Me.GridMovimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMovimientos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.Default
        Me.GridMovimientos.EntityName = "CSB43Movimientos"
        Me.GridMovimientos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridMovimientos.ImageList = Me.ImagesStatus
        Me.GridMovimientos.KeyField = "IDMovimiento"
        Me.GridMovimientos.Location = New System.Drawing.Point(3, 49)
        Me.GridMovimientos.Name = "GridMovimientos"
        Me.GridMovimientos.PrimaryDataFields = "IDMovimiento"
        Me.GridMovimientos.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridMovimientos.RequeryManually = True
        Me.GridMovimientos.SecondaryDataFields = "IDMovimiento"
        Me.GridMovimientos.Size = New System.Drawing.Size(867, 80)
        Me.GridMovimientos.TabIndex = 0
        Me.GridMovimientos.UseCheck = True
        Me.GridMovimientos.ViewName = "vCSB43Movimientos"
        '
        'ImagesStatus
        '
        Me.ImagesStatus.ImageStream = CType(resources.GetObject("ImagesStatus.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImagesStatus.TransparentColor = System.Drawing.Color.Transparent
        Me.ImagesStatus.Images.SetKeyName(0, "scroll_view.ico")
        Me.ImagesStatus.Images.SetKeyName(1, "scroll_ok.ico")
        Me.ImagesStatus.Images.SetKeyName(2, "scroll_delete.ico")
        Me.ImagesStatus.Images.SetKeyName(3, "scroll_information.ico")
        Me.ImagesStatus.Images.SetKeyName(4, "scroll_warning.ico")
        '
        'pnlExtractoBottom
        '
        Me.pnlExtractoBottom.Controls.Add(Me.FraFiltros)
        Me.pnlExtractoBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlExtractoBottom.Location = New System.Drawing.Point(3, 129)
        Me.pnlExtractoBottom.Name = "pnlExtractoBottom"
        Me.pnlExtractoBottom.Size = New System.Drawing.Size(867, 119)
        Me.pnlExtractoBottom.TabIndex = 2
        '
        'FraFiltros
        '
        Me.FraFiltros.Controls.Add(Me.lblConciliado)
        Me.FraFiltros.Controls.Add(Me.cboConciliados)
        Me.FraFiltros.Controls.Add(Me.FraImporte)
        Me.FraFiltros.Controls.Add(Me.FraFechaValor)
        Me.FraFiltros.Controls.Add(Me.Frame1)
        Me.FraFiltros.Controls.Add(Me.txtDescripcion)
        Me.FraFiltros.Controls.Add(Me.lblDescripcion)
        Me.FraFiltros.Controls.Add(Me.lblProcesados)
        Me.FraFiltros.Controls.Add(Me.cboProcesados)
        Me.FraFiltros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraFiltros.Location = New System.Drawing.Point(0, 0)
        Me.FraFiltros.Name = "FraFiltros"
        Me.FraFiltros.Size = New System.Drawing.Size(867, 119)
        Me.FraFiltros.TabIndex = 7
        Me.FraFiltros.TabStop = False
        Me.FraFiltros.Text = "Filtros"
        '
        'lblConciliado
        '
        Me.lblConciliado.Location = New System.Drawing.Point(673, 69)
        Me.lblConciliado.Name = "lblConciliado"
        Me.lblConciliado.Size = New System.Drawing.Size(72, 13)
        Me.lblConciliado.TabIndex = 13
        Me.lblConciliado.Text = "Conciliados"
        '
        'cboConciliados
        '
        Me.cboConciliados.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboConciliados_DesignTimeLayout.LayoutString = resources.GetString("cboConciliados_DesignTimeLayout.LayoutString")
        Me.cboConciliados.DesignTimeLayout = cboConciliados_DesignTimeLayout
        Me.cboConciliados.DisabledBackColor = System.Drawing.Color.White
        Me.cboConciliados.DisplayMember = "Text"
        Me.cboConciliados.Location = New System.Drawing.Point(750, 66)
        Me.cboConciliados.Name = "cboConciliados"
        Me.cboConciliados.SelectedIndex = -1
        Me.cboConciliados.SelectedItem = Nothing
        Me.cboConciliados.Size = New System.Drawing.Size(112, 21)
        Me.cboConciliados.TabIndex = 5
        Me.cboConciliados.ValueMember = "Value"
        '
        'FraImporte
        '
        Me.FraImporte.Controls.Add(Me.nbxImporteHasta)
        Me.FraImporte.Controls.Add(Me.Label2)
        Me.FraImporte.Controls.Add(Me.nbxImporteDesde)
        Me.FraImporte.Location = New System.Drawing.Point(257, 67)
        Me.FraImporte.Name = "FraImporte"
        Me.FraImporte.Size = New System.Drawing.Size(213, 47)
        Me.FraImporte.TabIndex = 3
        Me.FraImporte.TabStop = False
        Me.FraImporte.Text = "Importe"
        '
        'nbxImporteHasta
        '
        Me.nbxImporteHasta.DisabledBackColor = System.Drawing.Color.White
        Me.nbxImporteHasta.Location = New System.Drawing.Point(118, 19)
        Me.nbxImporteHasta.Name = "nbxImporteHasta"
        Me.nbxImporteHasta.Size = New System.Drawing.Size(78, 21)
        Me.nbxImporteHasta.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(96, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = " -  "
        '
        'nbxImporteDesde
        '
        Me.nbxImporteDesde.DisabledBackColor = System.Drawing.Color.White
        Me.nbxImporteDesde.Location = New System.Drawing.Point(16, 19)
        Me.nbxImporteDesde.Name = "nbxImporteDesde"
        Me.nbxImporteDesde.Size = New System.Drawing.Size(78, 21)
        Me.nbxImporteDesde.TabIndex = 0
        '
        'FraFechaValor
        '
        Me.FraFechaValor.Controls.Add(Me.cbxFechaHastaValor)
        Me.FraFechaValor.Controls.Add(Me.Label1)
        Me.FraFechaValor.Controls.Add(Me.cbxFechaDesdeValor)
        Me.FraFechaValor.Location = New System.Drawing.Point(8, 67)
        Me.FraFechaValor.Name = "FraFechaValor"
        Me.FraFechaValor.Size = New System.Drawing.Size(243, 48)
        Me.FraFechaValor.TabIndex = 1
        Me.FraFechaValor.TabStop = False
        Me.FraFechaValor.Text = "Fecha Valor"
        '
        'cbxFechaHastaValor
        '
        Me.cbxFechaHastaValor.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHastaValor.Location = New System.Drawing.Point(132, 21)
        Me.cbxFechaHastaValor.Name = "cbxFechaHastaValor"
        Me.cbxFechaHastaValor.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaHastaValor.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(114, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = " -  "
        '
        'cbxFechaDesdeValor
        '
        Me.cbxFechaDesdeValor.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesdeValor.Location = New System.Drawing.Point(17, 21)
        Me.cbxFechaDesdeValor.Name = "cbxFechaDesdeValor"
        Me.cbxFechaDesdeValor.Size = New System.Drawing.Size(97, 21)
        Me.cbxFechaDesdeValor.TabIndex = 0
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.cbxFechaHastaOp)
        Me.Frame1.Controls.Add(Me.lblGuion)
        Me.Frame1.Controls.Add(Me.cbxFechaDesdeOp)
        Me.Frame1.Location = New System.Drawing.Point(8, 18)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(243, 48)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Fecha Operación"
        '
        'cbxFechaHastaOp
        '
        Me.cbxFechaHastaOp.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHastaOp.Location = New System.Drawing.Point(132, 21)
        Me.cbxFechaHastaOp.Name = "cbxFechaHastaOp"
        Me.cbxFechaHastaOp.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaHastaOp.TabIndex = 1
        '
        'lblGuion
        '
        Me.lblGuion.Location = New System.Drawing.Point(114, 24)
        Me.lblGuion.Name = "lblGuion"
        Me.lblGuion.Size = New System.Drawing.Size(24, 13)
        Me.lblGuion.TabIndex = 6
        Me.lblGuion.Text = " -  "
        '
        'cbxFechaDesdeOp
        '
        Me.cbxFechaDesdeOp.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesdeOp.Location = New System.Drawing.Point(17, 21)
        Me.cbxFechaDesdeOp.Name = "cbxFechaDesdeOp"
        Me.cbxFechaDesdeOp.Size = New System.Drawing.Size(97, 21)
        Me.cbxFechaDesdeOp.TabIndex = 0
        '
        'txtDescripcion
        '
        Me.txtDescripcion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescripcion.Location = New System.Drawing.Point(273, 42)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(378, 21)
        Me.txtDescripcion.TabIndex = 2
        '
        'lblDescripcion
        '
        Me.lblDescripcion.Location = New System.Drawing.Point(270, 25)
        Me.lblDescripcion.Name = "lblDescripcion"
        Me.lblDescripcion.Size = New System.Drawing.Size(73, 13)
        Me.lblDescripcion.TabIndex = 7
        Me.lblDescripcion.Text = "Descripción"
        '
        'lblProcesados
        '
        Me.lblProcesados.Location = New System.Drawing.Point(673, 41)
        Me.lblProcesados.Name = "lblProcesados"
        Me.lblProcesados.Size = New System.Drawing.Size(72, 13)
        Me.lblProcesados.TabIndex = 2
        Me.lblProcesados.Text = "Procesados"
        '
        'cboProcesados
        '
        Me.cboProcesados.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboProcesados_DesignTimeLayout.LayoutString = resources.GetString("cboProcesados_DesignTimeLayout.LayoutString")
        Me.cboProcesados.DesignTimeLayout = cboProcesados_DesignTimeLayout
        Me.cboProcesados.DisabledBackColor = System.Drawing.Color.White
        Me.cboProcesados.DisplayMember = "Text"
        Me.cboProcesados.Location = New System.Drawing.Point(750, 38)
        Me.cboProcesados.Name = "cboProcesados"
        Me.cboProcesados.SelectedIndex = -1
        Me.cboProcesados.SelectedItem = Nothing
        Me.cboProcesados.Size = New System.Drawing.Size(112, 21)
        Me.cboProcesados.TabIndex = 4
        Me.cboProcesados.ValueMember = "Value"
        '
        'pnlExtractoTop
        '
        Me.pnlExtractoTop.Controls.Add(Me.lblDiasTolerancia)
        Me.pnlExtractoTop.Controls.Add(Me.dudDiasTolerancia)
        Me.pnlExtractoTop.Controls.Add(Me.cmdMostrarDetalle)
        Me.pnlExtractoTop.Controls.Add(Me.cmdRefresh)
        Me.pnlExtractoTop.Controls.Add(Me.chkMarcarTodos)
        Me.pnlExtractoTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlExtractoTop.Location = New System.Drawing.Point(3, 17)
        Me.pnlExtractoTop.Name = "pnlExtractoTop"
        Me.pnlExtractoTop.Size = New System.Drawing.Size(867, 32)
        Me.pnlExtractoTop.TabIndex = 1
        '
        'lblDiasTolerancia
        '
        Me.lblDiasTolerancia.Location = New System.Drawing.Point(278, 12)
        Me.lblDiasTolerancia.Name = "lblDiasTolerancia"
        Me.lblDiasTolerancia.Size = New System.Drawing.Size(94, 13)
        Me.lblDiasTolerancia.TabIndex = 4
        Me.lblDiasTolerancia.Text = "Días Tolerancia"
        '
        'dudDiasTolerancia
        '
        Me.dudDiasTolerancia.Location = New System.Drawing.Point(374, 8)
        Me.dudDiasTolerancia.Name = "dudDiasTolerancia"
        Me.dudDiasTolerancia.Size = New System.Drawing.Size(49, 21)
        Me.dudDiasTolerancia.TabIndex = 3
        '
        'cmdMostrarDetalle
        '
        Me.cmdMostrarDetalle.ImageIndex = 3
        Me.cmdMostrarDetalle.ImageList = Me.ImageList1
        Me.cmdMostrarDetalle.Location = New System.Drawing.Point(824, 3)
        Me.cmdMostrarDetalle.Name = "cmdMostrarDetalle"
        Me.cmdMostrarDetalle.Size = New System.Drawing.Size(28, 25)
        Me.cmdMostrarDetalle.TabIndex = 2
        Me.cmdMostrarDetalle.ToolTipText = "Mostrar/Ocultar Detalle"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "refresh.ico")
        Me.ImageList1.Images.SetKeyName(1, "NoContabilizado")
        Me.ImageList1.Images.SetKeyName(2, "Contabilizado")
        Me.ImageList1.Images.SetKeyName(3, "window_split_ver.ico")
        '
        'cmdRefresh
        '
        Me.cmdRefresh.ImageIndex = 0
        Me.cmdRefresh.ImageList = Me.ImageList1
        Me.cmdRefresh.Location = New System.Drawing.Point(125, 4)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(28, 25)
        Me.cmdRefresh.TabIndex = 1
        Me.cmdRefresh.ToolTipText = "Refrescar datos"
        '
        'chkMarcarTodos
        '
        Me.chkMarcarTodos.Location = New System.Drawing.Point(8, 3)
        Me.chkMarcarTodos.Name = "chkMarcarTodos"
        Me.chkMarcarTodos.Size = New System.Drawing.Size(127, 24)
        Me.chkMarcarTodos.TabIndex = 0
        Me.chkMarcarTodos.Text = "Marcar Todos"
        '
        'FraUbicacionFicheros
        '
        Me.FraUbicacionFicheros.Controls.Add(Me.txtPathDestino)
        Me.FraUbicacionFicheros.Controls.Add(Me.lblDestino)
        Me.FraUbicacionFicheros.Controls.Add(Me.txtPathOrigen)
        Me.FraUbicacionFicheros.Controls.Add(Me.lblOrigen)
        Me.FraUbicacionFicheros.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraUbicacionFicheros.Location = New System.Drawing.Point(0, 39)
        Me.FraUbicacionFicheros.Name = "FraUbicacionFicheros"
        Me.FraUbicacionFicheros.Size = New System.Drawing.Size(873, 50)
        Me.FraUbicacionFicheros.TabIndex = 8
        Me.FraUbicacionFicheros.TabStop = False
        Me.FraUbicacionFicheros.Text = "Ubicación Ficheros"
        '
        'txtPathDestino
        '
        Me.txtPathDestino.DisabledBackColor = System.Drawing.Color.White
        Me.txtPathDestino.Enabled = False
        Me.txtPathDestino.Location = New System.Drawing.Point(508, 18)
        Me.txtPathDestino.Name = "txtPathDestino"
        Me.txtPathDestino.Size = New System.Drawing.Size(348, 21)
        Me.txtPathDestino.TabIndex = 3
        '
        'lblDestino
        '
        Me.lblDestino.Location = New System.Drawing.Point(456, 22)
        Me.lblDestino.Name = "lblDestino"
        Me.lblDestino.Size = New System.Drawing.Size(50, 13)
        Me.lblDestino.TabIndex = 2
        Me.lblDestino.Text = "Destino"
        '
        'txtPathOrigen
        '
        Me.txtPathOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.txtPathOrigen.Enabled = False
        Me.txtPathOrigen.Location = New System.Drawing.Point(61, 18)
        Me.txtPathOrigen.Name = "txtPathOrigen"
        Me.txtPathOrigen.Size = New System.Drawing.Size(348, 21)
        Me.txtPathOrigen.TabIndex = 1
        '
        'lblOrigen
        '
        Me.lblOrigen.Location = New System.Drawing.Point(10, 22)
        Me.lblOrigen.Name = "lblOrigen"
        Me.lblOrigen.Size = New System.Drawing.Size(45, 13)
        Me.lblOrigen.TabIndex = 0
        Me.lblOrigen.Text = "Origen"
        '
        'pnlTopLeft
        '
        Me.pnlTopLeft.Controls.Add(Me.AdvIDBanco)
        Me.pnlTopLeft.Controls.Add(Me.lblBanco)
        Me.pnlTopLeft.Controls.Add(Me.cboCuentaBancaria)
        Me.pnlTopLeft.Controls.Add(Me.ulblDescBanco)
        Me.pnlTopLeft.Controls.Add(Me.lblCuentaBancaria)
        Me.pnlTopLeft.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopLeft.Name = "pnlTopLeft"
        Me.pnlTopLeft.Size = New System.Drawing.Size(873, 39)
        Me.pnlTopLeft.TabIndex = 6
        '
        'AdvIDBanco
        '
        Me.AdvIDBanco.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescBanco", Me.ulblDescBanco)})
        Me.AdvIDBanco.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDBanco.EntityName = "Banco"
        Me.AdvIDBanco.Location = New System.Drawing.Point(55, 10)
        Me.AdvIDBanco.Name = "AdvIDBanco"
        Me.AdvIDBanco.SecondaryDataFields = "IDBanco"
        Me.AdvIDBanco.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDBanco.TabIndex = 1
        '
        'ulblDescBanco
        '
        Me.ulblDescBanco.AutoSize = True
        Me.ulblDescBanco.Location = New System.Drawing.Point(155, 19)
        Me.ulblDescBanco.Name = "ulblDescBanco"
        Me.ulblDescBanco.Size = New System.Drawing.Size(191, 13)
        Me.ulblDescBanco.TabIndex = 2
        Me.ulblDescBanco.Text = "                                              "
        Me.ulblDescBanco.UseMnemonic = False
        '
        'lblBanco
        '
        Me.lblBanco.Location = New System.Drawing.Point(8, 15)
        Me.lblBanco.Name = "lblBanco"
        Me.lblBanco.Size = New System.Drawing.Size(42, 13)
        Me.lblBanco.TabIndex = 0
        Me.lblBanco.Text = "Banco"
        '
        'cboCuentaBancaria
        '
        cboCuentaBancaria_DesignTimeLayout.LayoutString = resources.GetString("cboCuentaBancaria_DesignTimeLayout.LayoutString")
        Me.cboCuentaBancaria.DesignTimeLayout = cboCuentaBancaria_DesignTimeLayout
        Me.cboCuentaBancaria.DisabledBackColor = System.Drawing.Color.White
        Me.cboCuentaBancaria.Location = New System.Drawing.Point(492, 12)
        Me.cboCuentaBancaria.Name = "cboCuentaBancaria"
        Me.cboCuentaBancaria.SelectedIndex = -1
        Me.cboCuentaBancaria.SelectedItem = Nothing
        Me.cboCuentaBancaria.Size = New System.Drawing.Size(228, 21)
        Me.cboCuentaBancaria.TabIndex = 4
        Me.cboCuentaBancaria.ValueMember = "Cuenta"
        '
        'lblCuentaBancaria
        '
        Me.lblCuentaBancaria.Location = New System.Drawing.Point(382, 17)
        Me.lblCuentaBancaria.Name = "lblCuentaBancaria"
        Me.lblCuentaBancaria.Size = New System.Drawing.Size(102, 13)
        Me.lblCuentaBancaria.TabIndex = 3
        Me.lblCuentaBancaria.Text = "Cuenta Bancaria"
        '
        'FraProcesados
        '
        Me.FraProcesados.Controls.Add(Me.TabProcesados)
        Me.FraProcesados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraProcesados.Location = New System.Drawing.Point(0, 0)
        Me.FraProcesados.Name = "FraProcesados"
        Me.FraProcesados.Size = New System.Drawing.Size(873, 135)
        Me.FraProcesados.TabIndex = 4
        Me.FraProcesados.TabStop = False
        Me.FraProcesados.Text = "Procesados"
        '
        'TabProcesados
        '
        Me.TabProcesados.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabProcesados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabProcesados.Location = New System.Drawing.Point(3, 17)
        Me.TabProcesados.Name = "TabProcesados"
        Me.TabProcesados.Size = New System.Drawing.Size(867, 115)
        Me.TabProcesados.TabIndex = 0
        Me.TabProcesados.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageDiario, Me.TabPageCobros, Me.TabPagePagos, Me.TabPageRemesas})
        Me.TabProcesados.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Bottom
        Me.TabProcesados.UseThemes = True
        '
        'TabPageDiario
        '
        Me.TabPageDiario.Controls.Add(Me.TabClasifApuntes)
        Me.TabPageDiario.Key = "TabPageDiario"
        Me.TabPageDiario.Location = New System.Drawing.Point(22, 1)
        Me.TabPageDiario.Name = "TabPageDiario"
        Me.TabPageDiario.Size = New System.Drawing.Size(844, 113)
        Me.TabPageDiario.TabStop = True
        Me.TabPageDiario.Text = "Diario"
        '
        'TabClasifApuntes
        '
        Me.TabClasifApuntes.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabClasifApuntes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabClasifApuntes.Location = New System.Drawing.Point(0, 0)
        Me.TabClasifApuntes.Name = "TabClasifApuntes"
        Me.TabClasifApuntes.Size = New System.Drawing.Size(844, 113)
        Me.TabClasifApuntes.TabIndex = 2
        Me.TabClasifApuntes.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageApuntesConcil, Me.TabPageApuntesDudosos})
        Me.TabClasifApuntes.UseThemes = True
        '
        'TabPageApuntesConcil
        '
        Me.TabPageApuntesConcil.Controls.Add(Me.FraApuntesConciliados)
        Me.TabPageApuntesConcil.Key = "TabPageApuntesConcil"
        Me.TabPageApuntesConcil.Location = New System.Drawing.Point(1, 21)
        Me.TabPageApuntesConcil.Name = "TabPageApuntesConcil"
        Me.TabPageApuntesConcil.Size = New System.Drawing.Size(842, 91)
        Me.TabPageApuntesConcil.TabStop = True
        Me.TabPageApuntesConcil.Text = "Apuntes Conciliados"
        '
        'FraApuntesConciliados
        '
        Me.FraApuntesConciliados.Controls.Add(Me.GridDiarioContable)
        Me.FraApuntesConciliados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraApuntesConciliados.Location = New System.Drawing.Point(0, 0)
        Me.FraApuntesConciliados.Name = "FraApuntesConciliados"
        Me.FraApuntesConciliados.Size = New System.Drawing.Size(842, 91)
        Me.FraApuntesConciliados.TabIndex = 2
        Me.FraApuntesConciliados.TabStop = False
        '
        'GridDiarioContable
        '
        Me.GridDiarioContable.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDiarioContable.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDiarioContable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridDiarioContable_DesignTimeLayout.LayoutString = resources.GetString("GridDiarioContable_DesignTimeLayout.LayoutString")
        Me.GridDiarioContable.DesignTimeLayout = GridDiarioContable_DesignTimeLayout
        Me.GridDiarioContable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDiarioContable.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.Default
        Me.GridDiarioContable.EntityName = "DiarioContable"
        Me.GridDiarioContable.Location = New System.Drawing.Point(3, 17)
        Me.GridDiarioContable.Name = "GridDiarioContable"
        Me.GridDiarioContable.PrimaryDataFields = Nothing
        Me.GridDiarioContable.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridDiarioContable.RequeryManually = True
        Me.GridDiarioContable.SecondaryDataFields = Nothing
        Me.GridDiarioContable.Size = New System.Drawing.Size(836, 71)
        Me.GridDiarioContable.TabIndex = 0
        Me.GridDiarioContable.ViewName = "vCtlCIDiarioCont"
        '
        'TabPageApuntesDudosos
        '
        Me.TabPageApuntesDudosos.Controls.Add(Me.FraApuntesDudosos)
        Me.TabPageApuntesDudosos.Key = "TabPageApuntesDudosos"
        Me.TabPageApuntesDudosos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageApuntesDudosos.Name = "TabPageApuntesDudosos"
        Me.TabPageApuntesDudosos.Size = New System.Drawing.Size(842, 156)
        Me.TabPageApuntesDudosos.TabStop = True
        Me.TabPageApuntesDudosos.Text = "Apuntes Dudosos"
        '
        'FraApuntesDudosos
        '
        Me.FraApuntesDudosos.Controls.Add(Me.GridApuntesDudosos)
        Me.FraApuntesDudosos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraApuntesDudosos.Location = New System.Drawing.Point(0, 0)
        Me.FraApuntesDudosos.Name = "FraApuntesDudosos"
        Me.FraApuntesDudosos.Size = New System.Drawing.Size(842, 156)
        Me.FraApuntesDudosos.TabIndex = 0
        Me.FraApuntesDudosos.TabStop = False
        '
        'GridApuntesDudosos
        '
        Me.GridApuntesDudosos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridApuntesDudosos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridApuntesDudosos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridApuntesDudosos_DesignTimeLayout.LayoutString = resources.GetString("GridApuntesDudosos_DesignTimeLayout.LayoutString")
        Me.GridApuntesDudosos.DesignTimeLayout = GridApuntesDudosos_DesignTimeLayout
        Me.GridApuntesDudosos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridApuntesDudosos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.Default
        Me.GridApuntesDudosos.EntityName = "DiarioContable"
        Me.GridApuntesDudosos.Location = New System.Drawing.Point(3, 17)
        Me.GridApuntesDudosos.Name = "GridApuntesDudosos"
        Me.GridApuntesDudosos.PrimaryDataFields = Nothing
        Me.GridApuntesDudosos.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridApuntesDudosos.RequeryManually = True
        Me.GridApuntesDudosos.SecondaryDataFields = Nothing
        Me.GridApuntesDudosos.Size = New System.Drawing.Size(836, 136)
        Me.GridApuntesDudosos.TabIndex = 1
        Me.GridApuntesDudosos.ViewName = "vCtlCIDiarioCont"
        '
        'TabPageCobros
        '
        Me.TabPageCobros.Controls.Add(Me.GridCobros)
        Me.TabPageCobros.Key = "TabPageCobros"
        Me.TabPageCobros.Location = New System.Drawing.Point(22, 1)
        Me.TabPageCobros.Name = "TabPageCobros"
        Me.TabPageCobros.Size = New System.Drawing.Size(844, 178)
        Me.TabPageCobros.TabStop = True
        Me.TabPageCobros.Text = "Cobros"
        '
        'GridCobros
        '
        Me.GridCobros.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridCobros.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridCobros.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridCobros_DesignTimeLayout.LayoutString = resources.GetString("GridCobros_DesignTimeLayout.LayoutString")
        Me.GridCobros.DesignTimeLayout = GridCobros_DesignTimeLayout
        Me.GridCobros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCobros.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.Default
        Me.GridCobros.EntityName = "Cobro"
        Me.GridCobros.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridCobros.Location = New System.Drawing.Point(0, 0)
        Me.GridCobros.Name = "GridCobros"
        Me.GridCobros.PrimaryDataFields = Nothing
        Me.GridCobros.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridCobros.RequeryManually = True
        Me.GridCobros.SecondaryDataFields = Nothing
        Me.GridCobros.Size = New System.Drawing.Size(844, 178)
        Me.GridCobros.TabIndex = 0
        Me.GridCobros.ViewName = "frmCobros"
        '
        'TabPagePagos
        '
        Me.TabPagePagos.Controls.Add(Me.GridPagos)
        Me.TabPagePagos.Key = "TabPagePagos"
        Me.TabPagePagos.Location = New System.Drawing.Point(22, 1)
        Me.TabPagePagos.Name = "TabPagePagos"
        Me.TabPagePagos.Size = New System.Drawing.Size(844, 178)
        Me.TabPagePagos.TabStop = True
        Me.TabPagePagos.Text = "Pagos"
        '
        'GridPagos
        '
        Me.GridPagos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridPagos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridPagos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridPagos_DesignTimeLayout.LayoutString = resources.GetString("GridPagos_DesignTimeLayout.LayoutString")
        Me.GridPagos.DesignTimeLayout = GridPagos_DesignTimeLayout
        Me.GridPagos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPagos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.Default
        Me.GridPagos.EntityName = "Pago"
        Me.GridPagos.Location = New System.Drawing.Point(0, 0)
        Me.GridPagos.Name = "GridPagos"
        Me.GridPagos.PrimaryDataFields = Nothing
        Me.GridPagos.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridPagos.RequeryManually = True
        Me.GridPagos.SecondaryDataFields = Nothing
        Me.GridPagos.Size = New System.Drawing.Size(844, 178)
        Me.GridPagos.TabIndex = 0
        Me.GridPagos.ViewName = "frmPagos"
        '
        'TabPageRemesas
        '
        Me.TabPageRemesas.Controls.Add(Me.GridCobrosRemesas)
        Me.TabPageRemesas.Controls.Add(Me.pnlRemesa)
        Me.TabPageRemesas.Key = "TabPageRemesas"
        Me.TabPageRemesas.Location = New System.Drawing.Point(22, 1)
        Me.TabPageRemesas.Name = "TabPageRemesas"
        Me.TabPageRemesas.Size = New System.Drawing.Size(844, 178)
        Me.TabPageRemesas.TabStop = True
        Me.TabPageRemesas.Text = "Remesas"
        '
        'GridCobrosRemesas
        '
        Me.GridCobrosRemesas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridCobrosRemesas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridCobrosRemesas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridCobrosRemesas_DesignTimeLayout.LayoutString = resources.GetString("GridCobrosRemesas_DesignTimeLayout.LayoutString")
        Me.GridCobrosRemesas.DesignTimeLayout = GridCobrosRemesas_DesignTimeLayout
        Me.GridCobrosRemesas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCobrosRemesas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.Default
        Me.GridCobrosRemesas.EntityName = "Cobro"
        Me.GridCobrosRemesas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridCobrosRemesas.Location = New System.Drawing.Point(0, 77)
        Me.GridCobrosRemesas.Name = "GridCobrosRemesas"
        Me.GridCobrosRemesas.PrimaryDataFields = Nothing
        Me.GridCobrosRemesas.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridCobrosRemesas.RequeryManually = True
        Me.GridCobrosRemesas.SecondaryDataFields = Nothing
        Me.GridCobrosRemesas.Size = New System.Drawing.Size(844, 101)
        Me.GridCobrosRemesas.TabIndex = 1
        Me.GridCobrosRemesas.ViewName = "frmCobros"
        '
        'pnlRemesa
        '
        Me.pnlRemesa.Controls.Add(Me.FraDatosRemesa)
        Me.pnlRemesa.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlRemesa.Location = New System.Drawing.Point(0, 0)
        Me.pnlRemesa.Name = "pnlRemesa"
        Me.pnlRemesa.Size = New System.Drawing.Size(844, 77)
        Me.pnlRemesa.TabIndex = 2
        '
        'FraDatosRemesa
        '
        Me.FraDatosRemesa.Controls.Add(Me.cbxFechaCargo)
        Me.FraDatosRemesa.Controls.Add(Me.cbxFechaNegociacion)
        Me.FraDatosRemesa.Controls.Add(Me.lblFechaCargo)
        Me.FraDatosRemesa.Controls.Add(Me.lblFechaNegociacion)
        Me.FraDatosRemesa.Controls.Add(Me.txtRuta)
        Me.FraDatosRemesa.Controls.Add(Me.lblRuta)
        Me.FraDatosRemesa.Controls.Add(Me.txtTipoNegociacion)
        Me.FraDatosRemesa.Controls.Add(Me.lblTipoNegociacion)
        Me.FraDatosRemesa.Controls.Add(Me.txtBancoPropio)
        Me.FraDatosRemesa.Controls.Add(Me.lblBancoPropio)
        Me.FraDatosRemesa.Controls.Add(Me.txtRemesa)
        Me.FraDatosRemesa.Controls.Add(Me.lblRemesa)
        Me.FraDatosRemesa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraDatosRemesa.Location = New System.Drawing.Point(0, 0)
        Me.FraDatosRemesa.Name = "FraDatosRemesa"
        Me.FraDatosRemesa.Size = New System.Drawing.Size(844, 77)
        Me.FraDatosRemesa.TabIndex = 0
        Me.FraDatosRemesa.TabStop = False
        Me.FraDatosRemesa.Text = "Datos Remesa"
        '
        'cbxFechaCargo
        '
        Me.cbxFechaCargo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaCargo.Enabled = False
        Me.cbxFechaCargo.Location = New System.Drawing.Point(735, 21)
        Me.cbxFechaCargo.Name = "cbxFechaCargo"
        Me.cbxFechaCargo.Size = New System.Drawing.Size(98, 21)
        Me.cbxFechaCargo.TabIndex = 11
        '
        'cbxFechaNegociacion
        '
        Me.cbxFechaNegociacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaNegociacion.Enabled = False
        Me.cbxFechaNegociacion.Location = New System.Drawing.Point(564, 21)
        Me.cbxFechaNegociacion.Name = "cbxFechaNegociacion"
        Me.cbxFechaNegociacion.Size = New System.Drawing.Size(98, 21)
        Me.cbxFechaNegociacion.TabIndex = 10
        '
        'lblFechaCargo
        '
        Me.lblFechaCargo.Location = New System.Drawing.Point(678, 25)
        Me.lblFechaCargo.Name = "lblFechaCargo"
        Me.lblFechaCargo.Size = New System.Drawing.Size(54, 13)
        Me.lblFechaCargo.TabIndex = 9
        Me.lblFechaCargo.Text = "F. Cargo"
        '
        'lblFechaNegociacion
        '
        Me.lblFechaNegociacion.Location = New System.Drawing.Point(474, 25)
        Me.lblFechaNegociacion.Name = "lblFechaNegociacion"
        Me.lblFechaNegociacion.Size = New System.Drawing.Size(87, 13)
        Me.lblFechaNegociacion.TabIndex = 8
        Me.lblFechaNegociacion.Text = "F. Negociación"
        '
        'txtRuta
        '
        Me.txtRuta.DisabledBackColor = System.Drawing.Color.White
        Me.txtRuta.Enabled = False
        Me.txtRuta.Location = New System.Drawing.Point(332, 48)
        Me.txtRuta.Name = "txtRuta"
        Me.txtRuta.Size = New System.Drawing.Size(501, 21)
        Me.txtRuta.TabIndex = 7
        '
        'lblRuta
        '
        Me.lblRuta.Location = New System.Drawing.Point(227, 52)
        Me.lblRuta.Name = "lblRuta"
        Me.lblRuta.Size = New System.Drawing.Size(33, 13)
        Me.lblRuta.TabIndex = 6
        Me.lblRuta.Text = "Ruta"
        '
        'txtTipoNegociacion
        '
        Me.txtTipoNegociacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtTipoNegociacion.Enabled = False
        Me.txtTipoNegociacion.Location = New System.Drawing.Point(332, 21)
        Me.txtTipoNegociacion.Name = "txtTipoNegociacion"
        Me.txtTipoNegociacion.Size = New System.Drawing.Size(125, 21)
        Me.txtTipoNegociacion.TabIndex = 5
        '
        'lblTipoNegociacion
        '
        Me.lblTipoNegociacion.Location = New System.Drawing.Point(227, 25)
        Me.lblTipoNegociacion.Name = "lblTipoNegociacion"
        Me.lblTipoNegociacion.Size = New System.Drawing.Size(103, 13)
        Me.lblTipoNegociacion.TabIndex = 4
        Me.lblTipoNegociacion.Text = "Tipo Negociación"
        '
        'txtBancoPropio
        '
        Me.txtBancoPropio.DisabledBackColor = System.Drawing.Color.White
        Me.txtBancoPropio.Enabled = False
        Me.txtBancoPropio.Location = New System.Drawing.Point(113, 48)
        Me.txtBancoPropio.Name = "txtBancoPropio"
        Me.txtBancoPropio.Size = New System.Drawing.Size(100, 21)
        Me.txtBancoPropio.TabIndex = 3
        '
        'lblBancoPropio
        '
        Me.lblBancoPropio.Location = New System.Drawing.Point(20, 52)
        Me.lblBancoPropio.Name = "lblBancoPropio"
        Me.lblBancoPropio.Size = New System.Drawing.Size(82, 13)
        Me.lblBancoPropio.TabIndex = 2
        Me.lblBancoPropio.Text = "Banco Propio"
        '
        'txtRemesa
        '
        Me.txtRemesa.DisabledBackColor = System.Drawing.Color.White
        Me.txtRemesa.Enabled = False
        Me.txtRemesa.Location = New System.Drawing.Point(113, 21)
        Me.txtRemesa.Name = "txtRemesa"
        Me.txtRemesa.Size = New System.Drawing.Size(100, 21)
        Me.txtRemesa.TabIndex = 1
        '
        'lblRemesa
        '
        Me.lblRemesa.Location = New System.Drawing.Point(20, 26)
        Me.lblRemesa.Name = "lblRemesa"
        Me.lblRemesa.Size = New System.Drawing.Size(53, 13)
        Me.lblRemesa.TabIndex = 0
        Me.lblRemesa.Text = "Remesa"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 89)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.FraMovimientos)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.FraProcesados)
        Me.SplitContainer1.Size = New System.Drawing.Size(873, 390)
        Me.SplitContainer1.SplitterDistance = 251
        Me.SplitContainer1.TabIndex = 3
        Me.SplitContainer1.TabStop = False
        '
        'MntoConciliacionBancaria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(881, 567)
        Me.EntityName = "Banco"
        Me.Name = "MntoConciliacionBancaria"
        Me.Text = "Conciliación Bancaria"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FraMovimientos.ResumeLayout(False)
        CType(Me.GridMovimientos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExtractoBottom.ResumeLayout(False)
        Me.FraFiltros.ResumeLayout(False)
        Me.FraFiltros.PerformLayout()
        CType(Me.cboConciliados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraImporte.ResumeLayout(False)
        Me.FraImporte.PerformLayout()
        Me.FraFechaValor.ResumeLayout(False)
        Me.FraFechaValor.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.cboProcesados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExtractoTop.ResumeLayout(False)
        Me.pnlExtractoTop.PerformLayout()
        Me.FraUbicacionFicheros.ResumeLayout(False)
        Me.FraUbicacionFicheros.PerformLayout()
        Me.pnlTopLeft.ResumeLayout(False)
        Me.pnlTopLeft.PerformLayout()
        CType(Me.cboCuentaBancaria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraProcesados.ResumeLayout(False)
        CType(Me.TabProcesados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabProcesados.ResumeLayout(False)
        Me.TabPageDiario.ResumeLayout(False)
        CType(Me.TabClasifApuntes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabClasifApuntes.ResumeLayout(False)
        Me.TabPageApuntesConcil.ResumeLayout(False)
        Me.FraApuntesConciliados.ResumeLayout(False)
        CType(Me.GridDiarioContable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageApuntesDudosos.ResumeLayout(False)
        Me.FraApuntesDudosos.ResumeLayout(False)
        CType(Me.GridApuntesDudosos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageCobros.ResumeLayout(False)
        CType(Me.GridCobros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePagos.ResumeLayout(False)
        CType(Me.GridPagos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageRemesas.ResumeLayout(False)
        CType(Me.GridCobrosRemesas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRemesa.ResumeLayout(False)
        Me.FraDatosRemesa.ResumeLayout(False)
        Me.FraDatosRemesa.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
