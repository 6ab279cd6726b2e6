Imports System.ComponentModel

Partial Class CIExtractos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiMoneda_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIExtractos))
        Me.fwiImporteHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiImporteHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIdEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcfwiIdEjercicio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiIdEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiImporteDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiImporteDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIdCuenta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcfwiIdCuenta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiIdCuenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiMoneda = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiDebeActual = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiHaberActual = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiSaldoActual = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiDebeAnterior = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiHaberAnterior = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiSaldoAnterior = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiSumaSaldos = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbPrimero = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAnterior = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbSiguiente = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbUltimo = New Cyrinex.Expertis.Engine.UI.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.AyudaConciliacion = New Janus.Windows.UI.CommandBars.UICommand("AyudaConciliacion")
        Me.fraTotales = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblSaldos = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiSumaSaldos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiDebeAnterior = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblEjerAnterior = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiHaberAnterior = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiSaldoAnterior = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiDebeActual = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblEjerActual = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiHaberActual = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiSaldoActual = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblcfwiMoneda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.fwiMoneda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraTotales.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblcfwiMoneda)
        Me.FilterPanel.Controls.Add(Me.fraTotales)
        Me.FilterPanel.Controls.Add(Me.cmbPrimero)
        Me.FilterPanel.Controls.Add(Me.cmbAnterior)
        Me.FilterPanel.Controls.Add(Me.cmbSiguiente)
        Me.FilterPanel.Controls.Add(Me.cmbUltimo)
        Me.FilterPanel.Controls.Add(Me.lblfwiImporteHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiIdEjercicio)
        Me.FilterPanel.Controls.Add(Me.lblfwiImporteDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiIdCuenta)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiMoneda)
        Me.FilterPanel.Controls.Add(Me.fwiImporteHasta)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblcfwiIdEjercicio)
        Me.FilterPanel.Controls.Add(Me.fwiIdEjercicio)
        Me.FilterPanel.Controls.Add(Me.fwiImporteDesde)
        Me.FilterPanel.Controls.Add(Me.lblcfwiIdCuenta)
        Me.FilterPanel.Controls.Add(Me.fwiIdCuenta)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiMoneda)
        Me.FilterPanel.Controls.Add(Me.lblfwiDebeActual)
        Me.FilterPanel.Controls.Add(Me.lblfwiHaberActual)
        Me.FilterPanel.Controls.Add(Me.lblfwiSaldoActual)
        Me.FilterPanel.Controls.Add(Me.lblfwiDebeAnterior)
        Me.FilterPanel.Controls.Add(Me.lblfwiHaberAnterior)
        Me.FilterPanel.Controls.Add(Me.lblfwiSaldoAnterior)
        Me.FilterPanel.Controls.Add(Me.lblfwiSumaSaldos)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 285)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 136)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 285)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.RequeryManually = True
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(688, 285)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.AyudaConciliacion})
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'fwiImporteHasta
        '
        Me.fwiImporteHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiImporteHasta.Location = New System.Drawing.Point(599, 111)
        Me.fwiImporteHasta.Name = "fwiImporteHasta"
        Me.fwiImporteHasta.Size = New System.Drawing.Size(86, 21)
        Me.fwiImporteHasta.TabIndex = 12
        '
        'lblfwiImporteHasta
        '
        Me.lblfwiImporteHasta.Location = New System.Drawing.Point(520, 111)
        Me.lblfwiImporteHasta.Name = "lblfwiImporteHasta"
        Me.lblfwiImporteHasta.Size = New System.Drawing.Size(75, 13)
        Me.lblfwiImporteHasta.TabIndex = 30
        Me.lblfwiImporteHasta.Text = "Importe <="
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(419, 111)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(85, 21)
        Me.fwiFechaHasta.TabIndex = 9
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(354, 111)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(62, 13)
        Me.lblfwiFechaHasta.TabIndex = 31
        Me.lblfwiFechaHasta.Text = "Fecha <="
        '
        'fwiIdEjercicio
        '
        Me.fwiIdEjercicio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEjercicio", Me.lblcfwiIdEjercicio)})
        Me.fwiIdEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdEjercicio.EntityName = "EjercicioContable"
        Me.fwiIdEjercicio.Location = New System.Drawing.Point(70, 87)
        Me.fwiIdEjercicio.Name = "fwiIdEjercicio"
        Me.fwiIdEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.fwiIdEjercicio.Size = New System.Drawing.Size(86, 23)
        Me.fwiIdEjercicio.TabIndex = 4
        '
        'lblcfwiIdEjercicio
        '
        Me.lblcfwiIdEjercicio.Location = New System.Drawing.Point(159, 87)
        Me.lblcfwiIdEjercicio.Name = "lblcfwiIdEjercicio"
        Me.lblcfwiIdEjercicio.Size = New System.Drawing.Size(187, 21)
        Me.lblcfwiIdEjercicio.TabIndex = 33
        '
        'lblfwiIdEjercicio
        '
        Me.lblfwiIdEjercicio.Location = New System.Drawing.Point(8, 87)
        Me.lblfwiIdEjercicio.Name = "lblfwiIdEjercicio"
        Me.lblfwiIdEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiIdEjercicio.TabIndex = 32
        Me.lblfwiIdEjercicio.Text = "Ejercicio"
        '
        'fwiImporteDesde
        '
        Me.fwiImporteDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiImporteDesde.Location = New System.Drawing.Point(599, 87)
        Me.fwiImporteDesde.Name = "fwiImporteDesde"
        Me.fwiImporteDesde.Size = New System.Drawing.Size(86, 21)
        Me.fwiImporteDesde.TabIndex = 11
        '
        'lblfwiImporteDesde
        '
        Me.lblfwiImporteDesde.Location = New System.Drawing.Point(520, 87)
        Me.lblfwiImporteDesde.Name = "lblfwiImporteDesde"
        Me.lblfwiImporteDesde.Size = New System.Drawing.Size(75, 13)
        Me.lblfwiImporteDesde.TabIndex = 34
        Me.lblfwiImporteDesde.Text = "Importe >="
        '
        'fwiIdCuenta
        '
        Me.fwiIdCuenta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.lblcfwiIdCuenta)})
        Me.fwiIdCuenta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdCuenta.EntityName = "PlanContable"
        Me.fwiIdCuenta.Location = New System.Drawing.Point(70, 111)
        Me.fwiIdCuenta.Name = "fwiIdCuenta"
        Me.fwiIdCuenta.SecondaryDataFields = "IDCContable"
        Me.fwiIdCuenta.Size = New System.Drawing.Size(86, 23)
        Me.fwiIdCuenta.TabIndex = 5
        Me.fwiIdCuenta.ViewName = "tbPlanContable"
        '
        'lblcfwiIdCuenta
        '
        Me.lblcfwiIdCuenta.Location = New System.Drawing.Point(159, 111)
        Me.lblcfwiIdCuenta.Name = "lblcfwiIdCuenta"
        Me.lblcfwiIdCuenta.Size = New System.Drawing.Size(187, 21)
        Me.lblcfwiIdCuenta.TabIndex = 36
        '
        'lblfwiIdCuenta
        '
        Me.lblfwiIdCuenta.Location = New System.Drawing.Point(8, 111)
        Me.lblfwiIdCuenta.Name = "lblfwiIdCuenta"
        Me.lblfwiIdCuenta.Size = New System.Drawing.Size(48, 13)
        Me.lblfwiIdCuenta.TabIndex = 35
        Me.lblfwiIdCuenta.Text = "Cuenta"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(419, 87)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(85, 21)
        Me.fwiFechaDesde.TabIndex = 8
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(354, 87)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(62, 13)
        Me.lblfwiFechaDesde.TabIndex = 37
        Me.lblfwiFechaDesde.Text = "Fecha >="
        '
        'fwiMoneda
        '
        fwiMoneda_DesignTimeLayout.LayoutString = resources.GetString("fwiMoneda_DesignTimeLayout.LayoutString")
        Me.fwiMoneda.DesignTimeLayout = fwiMoneda_DesignTimeLayout
        Me.fwiMoneda.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMoneda.DisplayMember = "MONEDA"
        Me.fwiMoneda.EntityName = "Moneda"
        Me.fwiMoneda.Location = New System.Drawing.Point(70, 63)
        Me.fwiMoneda.Name = "fwiMoneda"
        Me.fwiMoneda.SecondaryDataFields = "IDMoneda"
        Me.fwiMoneda.SelectedIndex = -1
        Me.fwiMoneda.SelectedItem = Nothing
        Me.fwiMoneda.Size = New System.Drawing.Size(48, 21)
        Me.fwiMoneda.TabIndex = 7
        Me.fwiMoneda.ValueMember = "MONEDA"
        Me.fwiMoneda.ViewName = "vMonedaSistema"
        '
        'lblfwiMoneda
        '
        Me.lblfwiMoneda.Location = New System.Drawing.Point(8, 63)
        Me.lblfwiMoneda.Name = "lblfwiMoneda"
        Me.lblfwiMoneda.Size = New System.Drawing.Size(51, 13)
        Me.lblfwiMoneda.TabIndex = 40
        Me.lblfwiMoneda.Text = "Moneda"
        '
        'lblfwiDebeActual
        '
        Me.lblfwiDebeActual.Location = New System.Drawing.Point(416, 8)
        Me.lblfwiDebeActual.Name = "lblfwiDebeActual"
        Me.lblfwiDebeActual.Size = New System.Drawing.Size(0, 13)
        Me.lblfwiDebeActual.TabIndex = 43
        '
        'lblfwiHaberActual
        '
        Me.lblfwiHaberActual.Location = New System.Drawing.Point(504, 8)
        Me.lblfwiHaberActual.Name = "lblfwiHaberActual"
        Me.lblfwiHaberActual.Size = New System.Drawing.Size(0, 13)
        Me.lblfwiHaberActual.TabIndex = 44
        '
        'lblfwiSaldoActual
        '
        Me.lblfwiSaldoActual.Location = New System.Drawing.Point(592, 8)
        Me.lblfwiSaldoActual.Name = "lblfwiSaldoActual"
        Me.lblfwiSaldoActual.Size = New System.Drawing.Size(0, 13)
        Me.lblfwiSaldoActual.TabIndex = 45
        '
        'lblfwiDebeAnterior
        '
        Me.lblfwiDebeAnterior.Location = New System.Drawing.Point(416, 32)
        Me.lblfwiDebeAnterior.Name = "lblfwiDebeAnterior"
        Me.lblfwiDebeAnterior.Size = New System.Drawing.Size(0, 13)
        Me.lblfwiDebeAnterior.TabIndex = 46
        '
        'lblfwiHaberAnterior
        '
        Me.lblfwiHaberAnterior.Location = New System.Drawing.Point(504, 32)
        Me.lblfwiHaberAnterior.Name = "lblfwiHaberAnterior"
        Me.lblfwiHaberAnterior.Size = New System.Drawing.Size(0, 13)
        Me.lblfwiHaberAnterior.TabIndex = 47
        '
        'lblfwiSaldoAnterior
        '
        Me.lblfwiSaldoAnterior.Location = New System.Drawing.Point(592, 32)
        Me.lblfwiSaldoAnterior.Name = "lblfwiSaldoAnterior"
        Me.lblfwiSaldoAnterior.Size = New System.Drawing.Size(0, 13)
        Me.lblfwiSaldoAnterior.TabIndex = 48
        '
        'lblfwiSumaSaldos
        '
        Me.lblfwiSumaSaldos.Location = New System.Drawing.Point(256, 48)
        Me.lblfwiSumaSaldos.Name = "lblfwiSumaSaldos"
        Me.lblfwiSumaSaldos.Size = New System.Drawing.Size(0, 13)
        Me.lblfwiSumaSaldos.TabIndex = 49
        '
        'cmbPrimero
        '
        Me.cmbPrimero.Image = CType(resources.GetObject("cmbPrimero.Image"), System.Drawing.Image)
        Me.cmbPrimero.Location = New System.Drawing.Point(16, 28)
        Me.cmbPrimero.Name = "cmbPrimero"
        Me.cmbPrimero.Size = New System.Drawing.Size(45, 19)
        Me.cmbPrimero.TabIndex = 52
        Me.cmbPrimero.TabStop = False
        '
        'cmbAnterior
        '
        Me.cmbAnterior.Image = CType(resources.GetObject("cmbAnterior.Image"), System.Drawing.Image)
        Me.cmbAnterior.Location = New System.Drawing.Point(61, 28)
        Me.cmbAnterior.Name = "cmbAnterior"
        Me.cmbAnterior.Size = New System.Drawing.Size(45, 19)
        Me.cmbAnterior.TabIndex = 53
        Me.cmbAnterior.TabStop = False
        '
        'cmbSiguiente
        '
        Me.cmbSiguiente.Image = CType(resources.GetObject("cmbSiguiente.Image"), System.Drawing.Image)
        Me.cmbSiguiente.Location = New System.Drawing.Point(106, 28)
        Me.cmbSiguiente.Name = "cmbSiguiente"
        Me.cmbSiguiente.Size = New System.Drawing.Size(45, 19)
        Me.cmbSiguiente.TabIndex = 54
        Me.cmbSiguiente.TabStop = False
        '
        'cmbUltimo
        '
        Me.cmbUltimo.Image = CType(resources.GetObject("cmbUltimo.Image"), System.Drawing.Image)
        Me.cmbUltimo.Location = New System.Drawing.Point(151, 28)
        Me.cmbUltimo.Name = "cmbUltimo"
        Me.cmbUltimo.Size = New System.Drawing.Size(45, 19)
        Me.cmbUltimo.TabIndex = 55
        Me.cmbUltimo.TabStop = False
        '
        'AyudaConciliacion
        '
        Me.AyudaConciliacion.Image = CType(resources.GetObject("AyudaConciliacion.Image"), System.Drawing.Image)
        Me.AyudaConciliacion.Key = "AyudaConciliacion"
        Me.AyudaConciliacion.Name = "AyudaConciliacion"
        Me.AyudaConciliacion.Text = "Ayuda Conciliación"
        Me.AyudaConciliacion.ToolTipText = "Ayuda Conciliación"
        '
        'fraTotales
        '
        Me.fraTotales.Controls.Add(Me.lblSaldos)
        Me.fraTotales.Controls.Add(Me.fwiSumaSaldos)
        Me.fraTotales.Controls.Add(Me.fwiDebeAnterior)
        Me.fraTotales.Controls.Add(Me.lblEjerAnterior)
        Me.fraTotales.Controls.Add(Me.fwiHaberAnterior)
        Me.fraTotales.Controls.Add(Me.fwiSaldoAnterior)
        Me.fraTotales.Controls.Add(Me.fwiDebeActual)
        Me.fraTotales.Controls.Add(Me.lblEjerActual)
        Me.fraTotales.Controls.Add(Me.fwiHaberActual)
        Me.fraTotales.Controls.Add(Me.fwiSaldoActual)
        Me.fraTotales.Location = New System.Drawing.Point(312, 0)
        Me.fraTotales.Name = "fraTotales"
        Me.fraTotales.Size = New System.Drawing.Size(384, 82)
        Me.fraTotales.TabIndex = 61
        Me.fraTotales.TabStop = False
        '
        'lblSaldos
        '
        Me.lblSaldos.Location = New System.Drawing.Point(111, 60)
        Me.lblSaldos.Name = "lblSaldos"
        Me.lblSaldos.Size = New System.Drawing.Size(175, 13)
        Me.lblSaldos.TabIndex = 76
        Me.lblSaldos.Text = "Saldo anterior + Saldo actual"
        '
        'fwiSumaSaldos
        '
        Me.fwiSumaSaldos.DisabledBackColor = System.Drawing.Color.White
        Me.fwiSumaSaldos.Enabled = False
        Me.fwiSumaSaldos.Location = New System.Drawing.Point(288, 57)
        Me.fwiSumaSaldos.Name = "fwiSumaSaldos"
        Me.fwiSumaSaldos.ReadOnly = True
        Me.fwiSumaSaldos.Size = New System.Drawing.Size(85, 21)
        Me.fwiSumaSaldos.TabIndex = 75
        '
        'fwiDebeAnterior
        '
        Me.fwiDebeAnterior.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDebeAnterior.Enabled = False
        Me.fwiDebeAnterior.Location = New System.Drawing.Point(113, 34)
        Me.fwiDebeAnterior.Name = "fwiDebeAnterior"
        Me.fwiDebeAnterior.ReadOnly = True
        Me.fwiDebeAnterior.Size = New System.Drawing.Size(85, 21)
        Me.fwiDebeAnterior.TabIndex = 73
        '
        'lblEjerAnterior
        '
        Me.lblEjerAnterior.Location = New System.Drawing.Point(9, 37)
        Me.lblEjerAnterior.Name = "lblEjerAnterior"
        Me.lblEjerAnterior.Size = New System.Drawing.Size(104, 13)
        Me.lblEjerAnterior.TabIndex = 74
        Me.lblEjerAnterior.Text = "Ejercicio anterior"
        '
        'fwiHaberAnterior
        '
        Me.fwiHaberAnterior.DisabledBackColor = System.Drawing.Color.White
        Me.fwiHaberAnterior.Enabled = False
        Me.fwiHaberAnterior.Location = New System.Drawing.Point(201, 34)
        Me.fwiHaberAnterior.Name = "fwiHaberAnterior"
        Me.fwiHaberAnterior.ReadOnly = True
        Me.fwiHaberAnterior.Size = New System.Drawing.Size(85, 21)
        Me.fwiHaberAnterior.TabIndex = 72
        '
        'fwiSaldoAnterior
        '
        Me.fwiSaldoAnterior.DisabledBackColor = System.Drawing.Color.White
        Me.fwiSaldoAnterior.Enabled = False
        Me.fwiSaldoAnterior.Location = New System.Drawing.Point(289, 34)
        Me.fwiSaldoAnterior.Name = "fwiSaldoAnterior"
        Me.fwiSaldoAnterior.ReadOnly = True
        Me.fwiSaldoAnterior.Size = New System.Drawing.Size(85, 21)
        Me.fwiSaldoAnterior.TabIndex = 71
        '
        'fwiDebeActual
        '
        Me.fwiDebeActual.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDebeActual.Enabled = False
        Me.fwiDebeActual.Location = New System.Drawing.Point(113, 11)
        Me.fwiDebeActual.Name = "fwiDebeActual"
        Me.fwiDebeActual.ReadOnly = True
        Me.fwiDebeActual.Size = New System.Drawing.Size(85, 21)
        Me.fwiDebeActual.TabIndex = 69
        '
        'lblEjerActual
        '
        Me.lblEjerActual.Location = New System.Drawing.Point(9, 15)
        Me.lblEjerActual.Name = "lblEjerActual"
        Me.lblEjerActual.Size = New System.Drawing.Size(93, 13)
        Me.lblEjerActual.TabIndex = 70
        Me.lblEjerActual.Text = "Ejercicio actual"
        '
        'fwiHaberActual
        '
        Me.fwiHaberActual.DisabledBackColor = System.Drawing.Color.White
        Me.fwiHaberActual.Enabled = False
        Me.fwiHaberActual.Location = New System.Drawing.Point(201, 11)
        Me.fwiHaberActual.Name = "fwiHaberActual"
        Me.fwiHaberActual.ReadOnly = True
        Me.fwiHaberActual.Size = New System.Drawing.Size(85, 21)
        Me.fwiHaberActual.TabIndex = 68
        '
        'fwiSaldoActual
        '
        Me.fwiSaldoActual.DisabledBackColor = System.Drawing.Color.White
        Me.fwiSaldoActual.Enabled = False
        Me.fwiSaldoActual.Location = New System.Drawing.Point(289, 11)
        Me.fwiSaldoActual.Name = "fwiSaldoActual"
        Me.fwiSaldoActual.ReadOnly = True
        Me.fwiSaldoActual.Size = New System.Drawing.Size(85, 21)
        Me.fwiSaldoActual.TabIndex = 67
        '
        'lblcfwiMoneda
        '
        Me.TryDataBinding(Me.lblcfwiMoneda, New System.Windows.Forms.Binding("Text", Me.fwiMoneda, "Abreviatura", True))
        Me.lblcfwiMoneda.Location = New System.Drawing.Point(120, 63)
        Me.lblcfwiMoneda.Name = "lblcfwiMoneda"
        Me.lblcfwiMoneda.Size = New System.Drawing.Size(48, 21)
        Me.lblcfwiMoneda.TabIndex = 62
        '
        'CIExtractos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = ""
        Me.KeyField = ""
        Me.Name = "CIExtractos"
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.fwiMoneda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraTotales.ResumeLayout(False)
        Me.fraTotales.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents fwiImporteHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiImporteHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIdEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIdEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiIdEjercicio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiImporteDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiImporteDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIdCuenta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIdCuenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiMoneda As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiMoneda As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiDebeActual As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiHaberActual As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiSaldoActual As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiDebeAnterior As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiHaberAnterior As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiSaldoAnterior As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiSumaSaldos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbPrimero As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAnterior As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbSiguiente As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbUltimo As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents AyudaConciliacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents fraTotales As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblSaldos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiSumaSaldos As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiDebeAnterior As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblEjerAnterior As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiHaberAnterior As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiSaldoAnterior As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiDebeActual As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblEjerActual As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiHaberActual As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiSaldoActual As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblcfwiMoneda As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiIdCuenta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
End Class
