Partial Public Class MntoEquiposContro
    Inherits Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
    Friend WithEvents PCabecera As Engine.UI.Panel
    Friend WithEvents PGrid As System.Windows.Forms.Panel
    Friend WithEvents jsGridCalibracionInforme As Engine.UI.Grid
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout8 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoEquiposContro))
        Me.PCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FwIProxima = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FwIActivo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblFwiIDCalibracionFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIDCalibracionFamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIDCalibracionFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiFabricante = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFabricante = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiIDProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIDProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiFechaCompra = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaCompra = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiImpCompraA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiRangoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiRangoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiApreciacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDUdMedida = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIDUdMedida = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIDUdMedida = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiEntradaFuncionamiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiEntradaFuncionamiento = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiPeriodoCalibracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiPeriodoCalibracion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiUbicacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiUbicacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwIProcedimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIProcedimiento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwIProxima = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiDescCalibracionEquipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiDescCalibracionEquipo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiIDCalibracionEquipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDCalibracionEquipo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiRangoDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FwiRangoHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FwiApreciacion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FwiImpCompraA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.PGrid = New System.Windows.Forms.Panel
        Me.jsGridCalibracionInforme = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PCabecera.suspendlayout()
        Me.PGrid.SuspendLayout()
        CType(Me.jsGridCalibracionInforme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PGrid)
        Me.MainPanel.Controls.Add(Me.PCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(800, 572)
        '
        'PCabecera
        '
        Me.PCabecera.Controls.Add(Me.FwIProxima)
        Me.PCabecera.Controls.Add(Me.FwIActivo)
        Me.PCabecera.Controls.Add(Me.lblFwiIDCalibracionFamilia)
        Me.PCabecera.Controls.Add(Me.lblcFwiIDCalibracionFamilia)
        Me.PCabecera.Controls.Add(Me.FwiIDCalibracionFamilia)
        Me.PCabecera.Controls.Add(Me.lblFwiFabricante)
        Me.PCabecera.Controls.Add(Me.FwiFabricante)
        Me.PCabecera.Controls.Add(Me.lblFwiIDProveedor)
        Me.PCabecera.Controls.Add(Me.lblcFwiIDProveedor)
        Me.PCabecera.Controls.Add(Me.FwiIDProveedor)
        Me.PCabecera.Controls.Add(Me.lblFwiFechaCompra)
        Me.PCabecera.Controls.Add(Me.FwiFechaCompra)
        Me.PCabecera.Controls.Add(Me.lblFwiImpCompraA)
        Me.PCabecera.Controls.Add(Me.lblFwiRangoDesde)
        Me.PCabecera.Controls.Add(Me.lblFwiRangoHasta)
        Me.PCabecera.Controls.Add(Me.lblFwiApreciacion)
        Me.PCabecera.Controls.Add(Me.lblFwiIDUdMedida)
        Me.PCabecera.Controls.Add(Me.lblcFwiIDUdMedida)
        Me.PCabecera.Controls.Add(Me.FwiIDUdMedida)
        Me.PCabecera.Controls.Add(Me.lblFwiEntradaFuncionamiento)
        Me.PCabecera.Controls.Add(Me.FwiEntradaFuncionamiento)
        Me.PCabecera.Controls.Add(Me.lblFwiPeriodoCalibracion)
        Me.PCabecera.Controls.Add(Me.FwiPeriodoCalibracion)
        Me.PCabecera.Controls.Add(Me.lblFwiUbicacion)
        Me.PCabecera.Controls.Add(Me.FwiUbicacion)
        Me.PCabecera.Controls.Add(Me.lblFwIProcedimiento)
        Me.PCabecera.Controls.Add(Me.FwIProcedimiento)
        Me.PCabecera.Controls.Add(Me.lblFwIProxima)
        Me.PCabecera.Controls.Add(Me.lblFwiDescCalibracionEquipo)
        Me.PCabecera.Controls.Add(Me.FwiDescCalibracionEquipo)
        Me.PCabecera.Controls.Add(Me.lblFwiIDCalibracionEquipo)
        Me.PCabecera.Controls.Add(Me.FwiIDCalibracionEquipo)
        Me.PCabecera.Controls.Add(Me.FwiRangoDesde)
        Me.PCabecera.Controls.Add(Me.FwiRangoHasta)
        Me.PCabecera.Controls.Add(Me.FwiApreciacion)
        Me.PCabecera.Controls.Add(Me.FwiImpCompraA)
        Me.PCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PCabecera.Name = "PCabecera"
        Me.PCabecera.Size = New System.Drawing.Size(800, 216)
        Me.PCabecera.TabIndex = 18
        '
        'FwIProxima
        '
        Me.FwIProxima.DisabledBackColor = System.Drawing.Color.White
        Me.FwIProxima.Enabled = False
        Me.FwIProxima.Location = New System.Drawing.Point(668, 153)
        Me.FwIProxima.Name = "FwIProxima"
        Me.FwIProxima.Size = New System.Drawing.Size(104, 21)
        Me.FwIProxima.TabIndex = 222
        '
        'FwIActivo
        '
        Me.TryDataBinding(Me.FwIActivo, New System.Windows.Forms.Binding("BindableValue", Me, "Activo", True))
        Me.FwIActivo.Location = New System.Drawing.Point(668, 178)
        Me.FwIActivo.Name = "FwIActivo"
        Me.FwIActivo.Size = New System.Drawing.Size(80, 19)
        Me.FwIActivo.TabIndex = 202
        Me.FwIActivo.Text = "Activo"
        '
        'lblFwiIDCalibracionFamilia
        '
        Me.lblFwiIDCalibracionFamilia.Location = New System.Drawing.Point(24, 35)
        Me.lblFwiIDCalibracionFamilia.Name = "lblFwiIDCalibracionFamilia"
        Me.lblFwiIDCalibracionFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFwiIDCalibracionFamilia.TabIndex = 203
        Me.lblFwiIDCalibracionFamilia.Text = "Familia"
        '
        'lblcFwiIDCalibracionFamilia
        '
        Me.TryDataBinding(Me.lblcFwiIDCalibracionFamilia, New System.Windows.Forms.Binding("Text", Me.FwiIDCalibracionFamilia, "DescCalibracionFamilia", True))
        Me.lblcFwiIDCalibracionFamilia.Location = New System.Drawing.Point(206, 31)
        Me.lblcFwiIDCalibracionFamilia.Name = "lblcFwiIDCalibracionFamilia"
        Me.lblcFwiIDCalibracionFamilia.Size = New System.Drawing.Size(258, 21)
        Me.lblcFwiIDCalibracionFamilia.TabIndex = 204
        '
        'FwiIDCalibracionFamilia
        '
        Me.TryDataBinding(Me.FwiIDCalibracionFamilia, New System.Windows.Forms.Binding("Text", Me, "IDCalibracionFamilia", True))
        Me.FwiIDCalibracionFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDCalibracionFamilia.EntityName = "CalibracionFamilia"
        Me.FwiIDCalibracionFamilia.Location = New System.Drawing.Point(104, 30)
        Me.FwiIDCalibracionFamilia.Name = "FwiIDCalibracionFamilia"
        Me.FwiIDCalibracionFamilia.PrimaryDataFields = "IDCalibracionFamilia"
        Me.FwiIDCalibracionFamilia.SecondaryDataFields = "IDCalibracionFamilia"
        Me.FwiIDCalibracionFamilia.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDCalibracionFamilia.TabIndex = 189
        Me.FwiIDCalibracionFamilia.ViewName = "tbMaestroCalibracionFamilia"
        '
        'lblFwiFabricante
        '
        Me.lblFwiFabricante.Location = New System.Drawing.Point(24, 60)
        Me.lblFwiFabricante.Name = "lblFwiFabricante"
        Me.lblFwiFabricante.Size = New System.Drawing.Size(65, 13)
        Me.lblFwiFabricante.TabIndex = 205
        Me.lblFwiFabricante.Text = "Fabricante"
        '
        'FwiFabricante
        '
        Me.TryDataBinding(Me.FwiFabricante, New System.Windows.Forms.Binding("Text", Me, "Fabricante", True))
        Me.FwiFabricante.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFabricante.Location = New System.Drawing.Point(104, 56)
        Me.FwiFabricante.Name = "FwiFabricante"
        Me.FwiFabricante.Size = New System.Drawing.Size(360, 21)
        Me.FwiFabricante.TabIndex = 191
        '
        'lblFwiIDProveedor
        '
        Me.lblFwiIDProveedor.Location = New System.Drawing.Point(24, 85)
        Me.lblFwiIDProveedor.Name = "lblFwiIDProveedor"
        Me.lblFwiIDProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblFwiIDProveedor.TabIndex = 206
        Me.lblFwiIDProveedor.Text = "Proveedor"
        '
        'lblcFwiIDProveedor
        '
        Me.TryDataBinding(Me.lblcFwiIDProveedor, New System.Windows.Forms.Binding("Text", Me.FwiIDProveedor, "DescProveedor", True))
        Me.lblcFwiIDProveedor.Location = New System.Drawing.Point(206, 81)
        Me.lblcFwiIDProveedor.Name = "lblcFwiIDProveedor"
        Me.lblcFwiIDProveedor.Size = New System.Drawing.Size(258, 21)
        Me.lblcFwiIDProveedor.TabIndex = 207
        '
        'FwiIDProveedor
        '
        Me.TryDataBinding(Me.FwiIDProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor", True))
        Me.FwiIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedor.EntityName = "Proveedor"
        Me.FwiIDProveedor.Location = New System.Drawing.Point(104, 80)
        Me.FwiIDProveedor.Name = "FwiIDProveedor"
        Me.FwiIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedor.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDProveedor.TabIndex = 193
        Me.FwiIDProveedor.ViewName = "tbMaestroProveedor"
        '
        'lblFwiFechaCompra
        '
        Me.lblFwiFechaCompra.AutoSize = False
        Me.lblFwiFechaCompra.Location = New System.Drawing.Point(501, 34)
        Me.lblFwiFechaCompra.Name = "lblFwiFechaCompra"
        Me.lblFwiFechaCompra.Size = New System.Drawing.Size(160, 13)
        Me.lblFwiFechaCompra.TabIndex = 208
        Me.lblFwiFechaCompra.Text = "Fecha Compra"
        Me.lblFwiFechaCompra.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FwiFechaCompra
        '
        Me.TryDataBinding(Me.FwiFechaCompra, New System.Windows.Forms.Binding("BindableValue", Me, "FechaCompra", True))
        Me.FwiFechaCompra.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaCompra.Location = New System.Drawing.Point(668, 30)
        Me.FwiFechaCompra.Name = "FwiFechaCompra"
        Me.FwiFechaCompra.Size = New System.Drawing.Size(104, 21)
        Me.FwiFechaCompra.TabIndex = 192
        '
        'lblFwiImpCompraA
        '
        Me.lblFwiImpCompraA.AutoSize = False
        Me.lblFwiImpCompraA.Location = New System.Drawing.Point(501, 60)
        Me.lblFwiImpCompraA.Name = "lblFwiImpCompraA"
        Me.lblFwiImpCompraA.Size = New System.Drawing.Size(160, 13)
        Me.lblFwiImpCompraA.TabIndex = 209
        Me.lblFwiImpCompraA.Text = "Importe Compra"
        Me.lblFwiImpCompraA.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFwiRangoDesde
        '
        Me.lblFwiRangoDesde.Location = New System.Drawing.Point(24, 109)
        Me.lblFwiRangoDesde.Name = "lblFwiRangoDesde"
        Me.lblFwiRangoDesde.Size = New System.Drawing.Size(83, 13)
        Me.lblFwiRangoDesde.TabIndex = 210
        Me.lblFwiRangoDesde.Text = "Rango Desde"
        '
        'lblFwiRangoHasta
        '
        Me.lblFwiRangoHasta.Location = New System.Drawing.Point(24, 133)
        Me.lblFwiRangoHasta.Name = "lblFwiRangoHasta"
        Me.lblFwiRangoHasta.Size = New System.Drawing.Size(79, 13)
        Me.lblFwiRangoHasta.TabIndex = 211
        Me.lblFwiRangoHasta.Text = "Rango Hasta"
        '
        'lblFwiApreciacion
        '
        Me.lblFwiApreciacion.Location = New System.Drawing.Point(24, 157)
        Me.lblFwiApreciacion.Name = "lblFwiApreciacion"
        Me.lblFwiApreciacion.Size = New System.Drawing.Size(73, 13)
        Me.lblFwiApreciacion.TabIndex = 212
        Me.lblFwiApreciacion.Text = "Apreciación"
        '
        'lblFwiIDUdMedida
        '
        Me.lblFwiIDUdMedida.Location = New System.Drawing.Point(24, 182)
        Me.lblFwiIDUdMedida.Name = "lblFwiIDUdMedida"
        Me.lblFwiIDUdMedida.Size = New System.Drawing.Size(46, 13)
        Me.lblFwiIDUdMedida.TabIndex = 213
        Me.lblFwiIDUdMedida.Text = "Unidad"
        '
        'lblcFwiIDUdMedida
        '
        Me.TryDataBinding(Me.lblcFwiIDUdMedida, New System.Windows.Forms.Binding("Text", Me.FwiIDUdMedida, "DescUdMedida", True))
        Me.lblcFwiIDUdMedida.Location = New System.Drawing.Point(206, 178)
        Me.lblcFwiIDUdMedida.Name = "lblcFwiIDUdMedida"
        Me.lblcFwiIDUdMedida.Size = New System.Drawing.Size(258, 21)
        Me.lblcFwiIDUdMedida.TabIndex = 214
        '
        'FwiIDUdMedida
        '
        Me.TryDataBinding(Me.FwiIDUdMedida, New System.Windows.Forms.Binding("Text", Me, "IDUdMedida", True))
        Me.FwiIDUdMedida.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDUdMedida.EntityName = "UdMedida"
        Me.FwiIDUdMedida.Location = New System.Drawing.Point(104, 177)
        Me.FwiIDUdMedida.Name = "FwiIDUdMedida"
        Me.FwiIDUdMedida.PrimaryDataFields = "IDUdMedida"
        Me.FwiIDUdMedida.SecondaryDataFields = "IDUdMedida"
        Me.FwiIDUdMedida.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDUdMedida.TabIndex = 201
        Me.FwiIDUdMedida.ViewName = "tbMaestroUdMedida"
        '
        'lblFwiEntradaFuncionamiento
        '
        Me.lblFwiEntradaFuncionamiento.AutoSize = False
        Me.lblFwiEntradaFuncionamiento.Location = New System.Drawing.Point(501, 84)
        Me.lblFwiEntradaFuncionamiento.Name = "lblFwiEntradaFuncionamiento"
        Me.lblFwiEntradaFuncionamiento.Size = New System.Drawing.Size(160, 13)
        Me.lblFwiEntradaFuncionamiento.TabIndex = 215
        Me.lblFwiEntradaFuncionamiento.Text = "Entrada Funcionamiento"
        Me.lblFwiEntradaFuncionamiento.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FwiEntradaFuncionamiento
        '
        Me.TryDataBinding(Me.FwiEntradaFuncionamiento, New System.Windows.Forms.Binding("BindableValue", Me, "EntradaFuncionamiento", True))
        Me.FwiEntradaFuncionamiento.DisabledBackColor = System.Drawing.Color.White
        Me.FwiEntradaFuncionamiento.Location = New System.Drawing.Point(668, 80)
        Me.FwiEntradaFuncionamiento.Name = "FwiEntradaFuncionamiento"
        Me.FwiEntradaFuncionamiento.Size = New System.Drawing.Size(104, 21)
        Me.FwiEntradaFuncionamiento.TabIndex = 196
        '
        'lblFwiPeriodoCalibracion
        '
        Me.lblFwiPeriodoCalibracion.AutoSize = False
        Me.lblFwiPeriodoCalibracion.Location = New System.Drawing.Point(501, 109)
        Me.lblFwiPeriodoCalibracion.Name = "lblFwiPeriodoCalibracion"
        Me.lblFwiPeriodoCalibracion.Size = New System.Drawing.Size(160, 13)
        Me.lblFwiPeriodoCalibracion.TabIndex = 216
        Me.lblFwiPeriodoCalibracion.Text = "Periodo Calibración (Meses)"
        Me.lblFwiPeriodoCalibracion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FwiPeriodoCalibracion
        '
        Me.TryDataBinding(Me.FwiPeriodoCalibracion, New System.Windows.Forms.Binding("Text", Me, "PeriodoCalibracion", True))
        Me.FwiPeriodoCalibracion.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPeriodoCalibracion.Location = New System.Drawing.Point(668, 105)
        Me.FwiPeriodoCalibracion.Name = "FwiPeriodoCalibracion"
        Me.FwiPeriodoCalibracion.Size = New System.Drawing.Size(104, 21)
        Me.FwiPeriodoCalibracion.TabIndex = 198
        '
        'lblFwiUbicacion
        '
        Me.lblFwiUbicacion.AutoSize = False
        Me.lblFwiUbicacion.Location = New System.Drawing.Point(501, 133)
        Me.lblFwiUbicacion.Name = "lblFwiUbicacion"
        Me.lblFwiUbicacion.Size = New System.Drawing.Size(160, 13)
        Me.lblFwiUbicacion.TabIndex = 217
        Me.lblFwiUbicacion.Text = "Ubicación"
        Me.lblFwiUbicacion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FwiUbicacion
        '
        Me.TryDataBinding(Me.FwiUbicacion, New System.Windows.Forms.Binding("Text", Me, "Ubicacion", True))
        Me.FwiUbicacion.DisabledBackColor = System.Drawing.Color.White
        Me.FwiUbicacion.Location = New System.Drawing.Point(668, 129)
        Me.FwiUbicacion.Name = "FwiUbicacion"
        Me.FwiUbicacion.Size = New System.Drawing.Size(104, 21)
        Me.FwiUbicacion.TabIndex = 200
        '
        'lblFwIProcedimiento
        '
        Me.lblFwIProcedimiento.AutoSize = False
        Me.lblFwIProcedimiento.Location = New System.Drawing.Point(501, 10)
        Me.lblFwIProcedimiento.Name = "lblFwIProcedimiento"
        Me.lblFwIProcedimiento.Size = New System.Drawing.Size(160, 13)
        Me.lblFwIProcedimiento.TabIndex = 218
        Me.lblFwIProcedimiento.Text = " Procedimiento Calibración"
        Me.lblFwIProcedimiento.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FwIProcedimiento
        '
        Me.TryDataBinding(Me.FwIProcedimiento, New System.Windows.Forms.Binding("Text", Me, "Procedimiento", True))
        Me.FwIProcedimiento.DisabledBackColor = System.Drawing.Color.White
        Me.FwIProcedimiento.Location = New System.Drawing.Point(668, 6)
        Me.FwIProcedimiento.Name = "FwIProcedimiento"
        Me.FwIProcedimiento.Size = New System.Drawing.Size(104, 21)
        Me.FwIProcedimiento.TabIndex = 190
        '
        'lblFwIProxima
        '
        Me.lblFwIProxima.AutoSize = False
        Me.lblFwIProxima.Location = New System.Drawing.Point(501, 157)
        Me.lblFwIProxima.Name = "lblFwIProxima"
        Me.lblFwIProxima.Size = New System.Drawing.Size(160, 13)
        Me.lblFwIProxima.TabIndex = 219
        Me.lblFwIProxima.Text = "Próxima Calibración"
        Me.lblFwIProxima.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFwiDescCalibracionEquipo
        '
        Me.lblFwiDescCalibracionEquipo.Location = New System.Drawing.Point(268, 16)
        Me.lblFwiDescCalibracionEquipo.Name = "lblFwiDescCalibracionEquipo"
        Me.lblFwiDescCalibracionEquipo.Size = New System.Drawing.Size(0, 13)
        Me.lblFwiDescCalibracionEquipo.TabIndex = 220
        '
        'FwiDescCalibracionEquipo
        '
        Me.TryDataBinding(Me.FwiDescCalibracionEquipo, New System.Windows.Forms.Binding("Text", Me, "DescCalibracionEquipo", True))
        Me.FwiDescCalibracionEquipo.DisabledBackColor = System.Drawing.Color.White
        Me.FwiDescCalibracionEquipo.Location = New System.Drawing.Point(206, 6)
        Me.FwiDescCalibracionEquipo.Name = "FwiDescCalibracionEquipo"
        Me.FwiDescCalibracionEquipo.Size = New System.Drawing.Size(258, 21)
        Me.FwiDescCalibracionEquipo.TabIndex = 188
        '
        'lblFwiIDCalibracionEquipo
        '
        Me.lblFwiIDCalibracionEquipo.Location = New System.Drawing.Point(24, 10)
        Me.lblFwiIDCalibracionEquipo.Name = "lblFwiIDCalibracionEquipo"
        Me.lblFwiIDCalibracionEquipo.Size = New System.Drawing.Size(72, 13)
        Me.lblFwiIDCalibracionEquipo.TabIndex = 221
        Me.lblFwiIDCalibracionEquipo.Text = "Cód.Equipo"
        '
        'FwiIDCalibracionEquipo
        '
        Me.TryDataBinding(Me.FwiIDCalibracionEquipo, New System.Windows.Forms.Binding("Text", Me, "IDCalibracionEquipo", True))
        Me.FwiIDCalibracionEquipo.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDCalibracionEquipo.Location = New System.Drawing.Point(104, 6)
        Me.FwiIDCalibracionEquipo.Name = "FwiIDCalibracionEquipo"
        Me.FwiIDCalibracionEquipo.Size = New System.Drawing.Size(96, 21)
        Me.FwiIDCalibracionEquipo.TabIndex = 187
        '
        'FwiRangoDesde
        '
        Me.TryDataBinding(Me.FwiRangoDesde, New System.Windows.Forms.Binding("Value", Me, "RangoDesde", True))
        Me.FwiRangoDesde.DecimalDigits = 4
        Me.FwiRangoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiRangoDesde.Location = New System.Drawing.Point(104, 105)
        Me.FwiRangoDesde.Name = "FwiRangoDesde"
        Me.FwiRangoDesde.Size = New System.Drawing.Size(96, 21)
        Me.FwiRangoDesde.TabIndex = 224
        '
        'FwiRangoHasta
        '
        Me.TryDataBinding(Me.FwiRangoHasta, New System.Windows.Forms.Binding("Value", Me, "RangoHasta", True))
        Me.FwiRangoHasta.DecimalDigits = 4
        Me.FwiRangoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiRangoHasta.Location = New System.Drawing.Point(104, 129)
        Me.FwiRangoHasta.Name = "FwiRangoHasta"
        Me.FwiRangoHasta.Size = New System.Drawing.Size(96, 21)
        Me.FwiRangoHasta.TabIndex = 226
        '
        'FwiApreciacion
        '
        Me.TryDataBinding(Me.FwiApreciacion, New System.Windows.Forms.Binding("Value", Me, "Apreciacion", True))
        Me.FwiApreciacion.DecimalDigits = 4
        Me.FwiApreciacion.DisabledBackColor = System.Drawing.Color.White
        Me.FwiApreciacion.Location = New System.Drawing.Point(104, 153)
        Me.FwiApreciacion.Name = "FwiApreciacion"
        Me.FwiApreciacion.Size = New System.Drawing.Size(96, 21)
        Me.FwiApreciacion.TabIndex = 228
        '
        'FwiImpCompraA
        '
        Me.TryDataBinding(Me.FwiImpCompraA, New System.Windows.Forms.Binding("Value", Me, "ImpCompraA", True))
        Me.FwiImpCompraA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiImpCompraA.Location = New System.Drawing.Point(668, 56)
        Me.FwiImpCompraA.Name = "FwiImpCompraA"
        Me.FwiImpCompraA.Size = New System.Drawing.Size(104, 21)
        Me.FwiImpCompraA.TabIndex = 230
        '
        'PGrid
        '
        Me.PGrid.Controls.Add(Me.jsGridCalibracionInforme)
        Me.PGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PGrid.Location = New System.Drawing.Point(0, 216)
        Me.PGrid.Name = "PGrid"
        Me.PGrid.Size = New System.Drawing.Size(800, 356)
        Me.PGrid.TabIndex = 19
        '
        'jsGridCalibracionInforme
        '
        Me.jsGridCalibracionInforme.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CalibradoPor", "Operario", "IDOperario", "tbMaestroOperario")})
        GridEXLayout8.LayoutString = resources.GetString("jsGridCalibracionInforme_DesignTimeLayout.LayoutString")
        Me.jsGridCalibracionInforme.DesignTimeLayout = GridEXLayout8
        Me.jsGridCalibracionInforme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsGridCalibracionInforme.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jsGridCalibracionInforme.EntityName = "CalibracionInforme"
        Me.jsGridCalibracionInforme.Location = New System.Drawing.Point(0, 0)
        Me.jsGridCalibracionInforme.Name = "jsGridCalibracionInforme"
        Me.jsGridCalibracionInforme.PrimaryDataFields = "IDCalibracionEquipo"
        Me.jsGridCalibracionInforme.SecondaryDataFields = "IDCalibracionEquipo"
        Me.jsGridCalibracionInforme.Size = New System.Drawing.Size(800, 356)
        Me.jsGridCalibracionInforme.TabIndex = 21
        Me.jsGridCalibracionInforme.ViewName = "tbCalibracionInforme"
        '
        'MntoEquiposContro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(808, 645)
        Me.EntityName = "CalibracionEquipo"
        Me.Name = "MntoEquiposContro"
        Me.NavigationFields = "IDCalibracionEquipo"
        Me.ViewName = "tbCalibracionEquipo"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PCabecera.ResumeLayout(False)
        Me.PCabecera.PerformLayout()
        Me.PGrid.ResumeLayout(False)
        CType(Me.jsGridCalibracionInforme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FwIProxima As Engine.UI.CalendarBox
    Friend WithEvents FwIActivo As Engine.UI.CheckBox
    Friend WithEvents lblFwiIDCalibracionFamilia As Engine.UI.Label
    Friend WithEvents lblcFwiIDCalibracionFamilia As Engine.UI.UnderLineLabel
    Friend WithEvents FwiIDCalibracionFamilia As Engine.UI.AdvSearch
    Friend WithEvents lblFwiFabricante As Engine.UI.Label
    Friend WithEvents FwiFabricante As Engine.UI.TextBox
    Friend WithEvents lblFwiIDProveedor As Engine.UI.Label
    Friend WithEvents lblcFwiIDProveedor As Engine.UI.UnderLineLabel
    Friend WithEvents FwiIDProveedor As Engine.UI.AdvSearch
    Friend WithEvents lblFwiFechaCompra As Engine.UI.Label
    Friend WithEvents FwiFechaCompra As Engine.UI.CalendarBox
    Friend WithEvents lblFwiImpCompraA As Engine.UI.Label
    Friend WithEvents lblFwiRangoDesde As Engine.UI.Label
    Friend WithEvents lblFwiRangoHasta As Engine.UI.Label
    Friend WithEvents lblFwiApreciacion As Engine.UI.Label
    Friend WithEvents lblFwiIDUdMedida As Engine.UI.Label
    Friend WithEvents lblcFwiIDUdMedida As Engine.UI.UnderLineLabel
    Friend WithEvents FwiIDUdMedida As Engine.UI.AdvSearch
    Friend WithEvents lblFwiEntradaFuncionamiento As Engine.UI.Label
    Friend WithEvents FwiEntradaFuncionamiento As Engine.UI.CalendarBox
    Friend WithEvents lblFwiPeriodoCalibracion As Engine.UI.Label
    Friend WithEvents FwiPeriodoCalibracion As Engine.UI.TextBox
    Friend WithEvents lblFwiUbicacion As Engine.UI.Label
    Friend WithEvents FwiUbicacion As Engine.UI.TextBox
    Friend WithEvents lblFwIProcedimiento As Engine.UI.Label
    Friend WithEvents FwIProcedimiento As Engine.UI.TextBox
    Friend WithEvents lblFwIProxima As Engine.UI.Label
    Friend WithEvents lblFwiDescCalibracionEquipo As Engine.UI.Label
    Friend WithEvents FwiDescCalibracionEquipo As Engine.UI.TextBox
    Friend WithEvents lblFwiIDCalibracionEquipo As Engine.UI.Label
    Friend WithEvents FwiIDCalibracionEquipo As Engine.UI.TextBox
    Friend WithEvents FwiRangoDesde As Engine.UI.NumericTextBox
    Friend WithEvents FwiRangoHasta As Engine.UI.NumericTextBox
    Friend WithEvents FwiApreciacion As Engine.UI.NumericTextBox
    Friend WithEvents FwiImpCompraA As Engine.UI.NumericTextBox

End Class
