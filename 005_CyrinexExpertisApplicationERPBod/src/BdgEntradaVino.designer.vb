Partial Public Class BdgEntradaVino
   Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

   'NOTE: The following procedure is required by the Windows Form Designer
   'It can be modified using the Windows Form Designer.  
   'Do not modify it using the code editor.
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container
      Dim GridDepositos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgEntradaVino))
      Dim GridAnadas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim GridFincas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim GridVariedades_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim GridAnalisis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim cmbTipoPrecio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
      Me.ulblDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
      Me.txtIDUDInterna = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.ulblDescProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
      Me.lblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
      Me.nbxCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblCantidad = New Cyrinex.Expertis.Engine.UI.Label
      Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.clbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
      Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
      Me.ctbNEntrada = New Cyrinex.Expertis.Engine.UI.CounterTextBox
      Me.lblNEntrada = New Cyrinex.Expertis.Engine.UI.Label
      Me.advIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
      Me.lblIDProveedor = New Cyrinex.Expertis.Engine.UI.Label
      Me.tspEntrada = New Cyrinex.Expertis.Engine.UI.Tab
      Me.TabPagepicDepositos = New Janus.Windows.UI.Tab.UITabPage
      Me.GridDepositos = New Cyrinex.Expertis.Engine.UI.Grid
      Me.FraDeposito = New Cyrinex.Expertis.Engine.UI.Frame
      Me.lblEstadoVino = New Cyrinex.Expertis.Engine.UI.Label
      Me.AdvEstadoVino = New Cyrinex.Expertis.Engine.UI.AdvSearch
      Me.lblDiasDeposito = New Cyrinex.Expertis.Engine.UI.Label
      Me.DiasBarrica = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblGrado = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblDiasBarrica = New Cyrinex.Expertis.Engine.UI.Label
      Me.ntbGrado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.DiasDeposito = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.DiasBotella = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblDiasBotella = New Cyrinex.Expertis.Engine.UI.Label
      Me.TabPagepicAnadas = New Janus.Windows.UI.Tab.UITabPage
      Me.GridAnadas = New Cyrinex.Expertis.Engine.UI.Grid
      Me.GridFincas = New Cyrinex.Expertis.Engine.UI.Grid
      Me.GridVariedades = New Cyrinex.Expertis.Engine.UI.Grid
      Me.TabPagepicAnalisis = New Janus.Windows.UI.Tab.UITabPage
      Me.lblInfo = New System.Windows.Forms.Label
      Me.GridAnalisis = New Cyrinex.Expertis.Engine.UI.Grid
      Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
      Me.TabPagepicObservaciones = New Janus.Windows.UI.Tab.UITabPage
      Me.FraObservaciones = New Cyrinex.Expertis.Engine.UI.Frame
      Me.lblIDContratoLinea = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblTipoPrecio = New Cyrinex.Expertis.Engine.UI.Label
      Me.cmbTipoPrecio = New Cyrinex.Expertis.Engine.UI.ComboBox
      Me.ulbTipoPrecio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
      Me.lblPrecio = New Cyrinex.Expertis.Engine.UI.Label
      Me.nbxPrecio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblImporte = New Cyrinex.Expertis.Engine.UI.Label
      Me.nbxImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblPrecioPorte = New Cyrinex.Expertis.Engine.UI.Label
      Me.nbxPrecioPorte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblImportePorte = New Cyrinex.Expertis.Engine.UI.Label
      Me.nbxImportePorte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblFacturado = New Cyrinex.Expertis.Engine.UI.Label
      Me.chkFacturado = New Cyrinex.Expertis.Engine.UI.CheckBox
      Me.btnSelContrato = New Cyrinex.Expertis.Engine.UI.Button
      Me.txtNContrato = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.LblMatricula = New Cyrinex.Expertis.Engine.UI.Label
      Me.txtMatricula = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.lblUnidadInterna = New Cyrinex.Expertis.Engine.UI.Label
      Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
      Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
      Me.FraPrecios = New Cyrinex.Expertis.Engine.UI.Frame
      Me.pnlCabFill = New Cyrinex.Expertis.Engine.UI.Panel
      Me.FraProveedor = New Cyrinex.Expertis.Engine.UI.Frame
      Me.LblAlbaran = New Cyrinex.Expertis.Engine.UI.Label
      Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label
      Me.TxtAlbaran = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.btnVaciarContrato = New Cyrinex.Expertis.Engine.UI.Button
      Me.txtAnada = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.LblAniada = New Cyrinex.Expertis.Engine.UI.Label
      Me.FraEntrada = New Cyrinex.Expertis.Engine.UI.Frame
      Me.pnlCabRigth = New Cyrinex.Expertis.Engine.UI.Panel
      Me.FraEMCS = New Cyrinex.Expertis.Engine.UI.Frame
      Me.txtNDAA = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.lblNDAA = New Cyrinex.Expertis.Engine.UI.Label
      Me.AdvSYNOLORExpedidor = New Cyrinex.Expertis.Engine.UI.AdvSearch
      Me.TxtARC = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.lblSYNOLOR = New Cyrinex.Expertis.Engine.UI.Label
      Me.LblARC = New Cyrinex.Expertis.Engine.UI.Label
      Me.SplitContainerTrazabilidad = New System.Windows.Forms.SplitContainer
      Me.SplitContainerTrazabilidadDos = New System.Windows.Forms.SplitContainer
      CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.MainPanel.SuspendLayout()
      CType(Me.tspEntrada, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.tspEntrada.SuspendLayout()
      Me.TabPagepicDepositos.SuspendLayout()
      CType(Me.GridDepositos, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.FraDeposito.SuspendLayout()
      Me.TabPagepicAnadas.SuspendLayout()
      CType(Me.GridAnadas, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.GridFincas, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.GridVariedades, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.TabPagepicAnalisis.SuspendLayout()
      CType(Me.GridAnalisis, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.TabPagepicObservaciones.SuspendLayout()
      Me.FraObservaciones.SuspendLayout()
      CType(Me.cmbTipoPrecio, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.PnlCabecera.SuspendLayout()
      Me.pnlBottom.SuspendLayout()
      Me.FraPrecios.SuspendLayout()
      Me.pnlCabFill.SuspendLayout()
      Me.FraProveedor.SuspendLayout()
      Me.FraEntrada.SuspendLayout()
      Me.pnlCabRigth.SuspendLayout()
      Me.FraEMCS.SuspendLayout()
      Me.SplitContainerTrazabilidad.Panel1.SuspendLayout()
      Me.SplitContainerTrazabilidad.Panel2.SuspendLayout()
      Me.SplitContainerTrazabilidad.SuspendLayout()
      Me.SplitContainerTrazabilidadDos.Panel1.SuspendLayout()
      Me.SplitContainerTrazabilidadDos.Panel2.SuspendLayout()
      Me.SplitContainerTrazabilidadDos.SuspendLayout()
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
      'MainPanel
      '
      Me.MainPanel.Controls.Add(Me.tspEntrada)
      Me.MainPanel.Controls.Add(Me.PnlCabecera)
      Me.MainPanel.Size = New System.Drawing.Size(857, 540)
      '
      'advIDArticulo
      '
      Me.TryDataBinding(Me.advIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
      Me.advIDArticulo.EntityName = "Articulo"
      Me.advIDArticulo.Location = New System.Drawing.Point(75, 44)
      Me.advIDArticulo.Name = "advIDArticulo"
      Me.advIDArticulo.PrimaryDataFields = "IDArticulo"
      Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
      Me.advIDArticulo.Size = New System.Drawing.Size(97, 23)
      Me.advIDArticulo.TabIndex = 1
      Me.advIDArticulo.ViewName = "advArticulo"
      '
      'ulblDescArticulo
      '
      Me.TryDataBinding(Me.ulblDescArticulo, New System.Windows.Forms.Binding("Text", Me.advIDArticulo, "DescArticulo", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.ulblDescArticulo.Location = New System.Drawing.Point(178, 45)
      Me.ulblDescArticulo.Name = "ulblDescArticulo"
      Me.ulblDescArticulo.Size = New System.Drawing.Size(305, 21)
      Me.ulblDescArticulo.TabIndex = 51
      Me.ulblDescArticulo.UseMnemonic = False
      '
      'txtIDUDInterna
      '
      Me.TryDataBinding(Me.txtIDUDInterna, New System.Windows.Forms.Binding("Text", Me.advIDArticulo, "IDUDInterna", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.txtIDUDInterna.DisabledBackColor = System.Drawing.Color.White
      Me.txtIDUDInterna.Enabled = False
      Me.txtIDUDInterna.Location = New System.Drawing.Point(240, 37)
      Me.txtIDUDInterna.Name = "txtIDUDInterna"
      Me.txtIDUDInterna.ReadOnly = True
      Me.txtIDUDInterna.Size = New System.Drawing.Size(40, 21)
      Me.txtIDUDInterna.TabIndex = 2
      '
      'ulblDescProveedor
      '
      Me.TryDataBinding(Me.ulblDescProveedor, New System.Windows.Forms.Binding("Text", Me.advIDProveedor, "DescProveedor", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.ulblDescProveedor.Location = New System.Drawing.Point(179, 18)
      Me.ulblDescProveedor.Name = "ulblDescProveedor"
      Me.ulblDescProveedor.Size = New System.Drawing.Size(305, 21)
      Me.ulblDescProveedor.TabIndex = 8
      Me.ulblDescProveedor.UseMnemonic = False
      '
      'lblIDArticulo
      '
      Me.lblIDArticulo.Location = New System.Drawing.Point(8, 49)
      Me.lblIDArticulo.Name = "lblIDArticulo"
      Me.lblIDArticulo.Size = New System.Drawing.Size(50, 13)
      Me.lblIDArticulo.TabIndex = 12
      Me.lblIDArticulo.Text = "Artículo"
      '
      'nbxCantidad
      '
      Me.TryDataBinding(Me.nbxCantidad, New System.Windows.Forms.Binding("Value", Me, "Cantidad", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.nbxCantidad.DisabledBackColor = System.Drawing.Color.White
      Me.nbxCantidad.Location = New System.Drawing.Point(160, 37)
      Me.nbxCantidad.Name = "nbxCantidad"
      Me.nbxCantidad.Size = New System.Drawing.Size(72, 21)
      Me.nbxCantidad.TabIndex = 1
      '
      'lblCantidad
      '
      Me.lblCantidad.Location = New System.Drawing.Point(160, 15)
      Me.lblCantidad.Name = "lblCantidad"
      Me.lblCantidad.Size = New System.Drawing.Size(58, 13)
      Me.lblCantidad.TabIndex = 19
      Me.lblCantidad.Text = "Cantidad"
      '
      'txtTexto
      '
      Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.txtTexto.DisabledBackColor = System.Drawing.Color.White
      Me.txtTexto.Dock = System.Windows.Forms.DockStyle.Fill
      Me.txtTexto.Location = New System.Drawing.Point(3, 17)
      Me.txtTexto.Multiline = True
      Me.txtTexto.Name = "txtTexto"
      Me.txtTexto.Size = New System.Drawing.Size(849, 267)
      Me.txtTexto.TabIndex = 11
      '
      'clbFecha
      '
      Me.TryDataBinding(Me.clbFecha, New System.Windows.Forms.Binding("BindableValue", Me, "Fecha", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.clbFecha.DisabledBackColor = System.Drawing.Color.White
      Me.clbFecha.Location = New System.Drawing.Point(248, 17)
      Me.clbFecha.Name = "clbFecha"
      Me.clbFecha.Size = New System.Drawing.Size(96, 21)
      Me.clbFecha.TabIndex = 1
      '
      'lblFecha
      '
      Me.lblFecha.Location = New System.Drawing.Point(208, 21)
      Me.lblFecha.Name = "lblFecha"
      Me.lblFecha.Size = New System.Drawing.Size(40, 13)
      Me.lblFecha.TabIndex = 2
      Me.lblFecha.Text = "Fecha"
      '
      'ctbNEntrada
      '
      Me.TryDataBinding(Me.ctbNEntrada, New System.Windows.Forms.Binding("Text", Me, "NEntrada", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.ctbNEntrada.DisabledBackColor = System.Drawing.Color.White
      Me.ctbNEntrada.Location = New System.Drawing.Point(75, 16)
      Me.ctbNEntrada.Name = "ctbNEntrada"
      Me.ctbNEntrada.Size = New System.Drawing.Size(96, 23)
      Me.ctbNEntrada.TabIndex = 0
      '
      'lblNEntrada
      '
      Me.lblNEntrada.Location = New System.Drawing.Point(8, 21)
      Me.lblNEntrada.Name = "lblNEntrada"
      Me.lblNEntrada.Size = New System.Drawing.Size(69, 13)
      Me.lblNEntrada.TabIndex = 0
      Me.lblNEntrada.Text = "Nº Entrada"
      '
      'advIDProveedor
      '
      Me.TryDataBinding(Me.advIDProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.advIDProveedor.DisabledBackColor = System.Drawing.Color.White
      Me.advIDProveedor.EntityName = "Proveedor"
      Me.advIDProveedor.Location = New System.Drawing.Point(75, 17)
      Me.advIDProveedor.Name = "advIDProveedor"
      Me.advIDProveedor.PrimaryDataFields = "IDProveedor"
      Me.advIDProveedor.SecondaryDataFields = "IDProveedor"
      Me.advIDProveedor.Size = New System.Drawing.Size(97, 23)
      Me.advIDProveedor.TabIndex = 0
      Me.advIDProveedor.ViewName = "tbMaestroProveedor"
      '
      'lblIDProveedor
      '
      Me.lblIDProveedor.Location = New System.Drawing.Point(8, 22)
      Me.lblIDProveedor.Name = "lblIDProveedor"
      Me.lblIDProveedor.Size = New System.Drawing.Size(66, 13)
      Me.lblIDProveedor.TabIndex = 6
      Me.lblIDProveedor.Text = "Proveedor"
      '
      'tspEntrada
      '
      Me.tspEntrada.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
      Me.tspEntrada.Dock = System.Windows.Forms.DockStyle.Fill
      Me.tspEntrada.Location = New System.Drawing.Point(0, 231)
      Me.tspEntrada.Name = "tspEntrada"
      Me.tspEntrada.Size = New System.Drawing.Size(857, 309)
      Me.tspEntrada.TabIndex = 0
      Me.tspEntrada.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagepicDepositos, Me.TabPagepicAnadas, Me.TabPagepicAnalisis, Me.TabPagepicObservaciones})
      Me.tspEntrada.Text = "Depósitos"
      Me.tspEntrada.UseThemes = True
      '
      'TabPagepicDepositos
      '
      Me.TabPagepicDepositos.Controls.Add(Me.GridDepositos)
      Me.TabPagepicDepositos.Controls.Add(Me.FraDeposito)
      Me.TabPagepicDepositos.Location = New System.Drawing.Point(1, 21)
      Me.TabPagepicDepositos.Name = "TabPagepicDepositos"
      Me.TabPagepicDepositos.Size = New System.Drawing.Size(855, 287)
      Me.TabPagepicDepositos.TabStop = True
      Me.TabPagepicDepositos.Text = "Depósitos"
      '
      'GridDepositos
      '
      Me.GridDepositos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDeposito", "BdgDeposito", "IDDeposito"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDEstadoVino", "BdgEstadoVino", "IDEstadoVino"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDBarrica", "BdgBarrica", "IDBarrica"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "advArticulo")})
      GridDepositos_DesignTimeLayout.LayoutString = resources.GetString("GridDepositos_DesignTimeLayout.LayoutString")
      Me.GridDepositos.DesignTimeLayout = GridDepositos_DesignTimeLayout
      Me.GridDepositos.Dock = System.Windows.Forms.DockStyle.Fill
      Me.GridDepositos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
      Me.GridDepositos.EntityName = "BdgEntradaVinoDeposito"
      Me.GridDepositos.Font = New System.Drawing.Font("Verdana", 8.25!)
      Me.GridDepositos.Location = New System.Drawing.Point(0, 43)
      Me.GridDepositos.Name = "GridDepositos"
      Me.GridDepositos.PrimaryDataFields = "NEntrada"
      Me.GridDepositos.SecondaryDataFields = "NEntrada"
      Me.GridDepositos.Size = New System.Drawing.Size(855, 244)
      Me.GridDepositos.TabIndex = 26
      Me.GridDepositos.ViewName = "frmBdgEntradaVinoDeposito"
      '
      'FraDeposito
      '
      Me.FraDeposito.Controls.Add(Me.lblEstadoVino)
      Me.FraDeposito.Controls.Add(Me.AdvEstadoVino)
      Me.FraDeposito.Controls.Add(Me.lblDiasDeposito)
      Me.FraDeposito.Controls.Add(Me.DiasBarrica)
      Me.FraDeposito.Controls.Add(Me.lblGrado)
      Me.FraDeposito.Controls.Add(Me.lblDiasBarrica)
      Me.FraDeposito.Controls.Add(Me.ntbGrado)
      Me.FraDeposito.Controls.Add(Me.DiasDeposito)
      Me.FraDeposito.Controls.Add(Me.DiasBotella)
      Me.FraDeposito.Controls.Add(Me.lblDiasBotella)
      Me.FraDeposito.Dock = System.Windows.Forms.DockStyle.Top
      Me.FraDeposito.Location = New System.Drawing.Point(0, 0)
      Me.FraDeposito.Name = "FraDeposito"
      Me.FraDeposito.Size = New System.Drawing.Size(855, 43)
      Me.FraDeposito.TabIndex = 0
      Me.FraDeposito.TabStop = False
      '
      'lblEstadoVino
      '
      Me.lblEstadoVino.Location = New System.Drawing.Point(678, 17)
      Me.lblEstadoVino.Name = "lblEstadoVino"
      Me.lblEstadoVino.Size = New System.Drawing.Size(74, 13)
      Me.lblEstadoVino.TabIndex = 52
      Me.lblEstadoVino.Text = "Estado Vino"
      '
      'AdvEstadoVino
      '
      Me.TryDataBinding(Me.AdvEstadoVino, New System.Windows.Forms.Binding("Text", Me, "IDEstadoVino", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.AdvEstadoVino.DisabledBackColor = System.Drawing.Color.White
      Me.AdvEstadoVino.EntityName = "BdgEstadoVino"
      Me.AdvEstadoVino.Location = New System.Drawing.Point(753, 13)
      Me.AdvEstadoVino.Name = "AdvEstadoVino"
      Me.AdvEstadoVino.PrimaryDataFields = "IDEstadoVino"
      Me.AdvEstadoVino.SecondaryDataFields = "IDEstadoVino"
      Me.AdvEstadoVino.Size = New System.Drawing.Size(97, 23)
      Me.AdvEstadoVino.TabIndex = 4
      Me.AdvEstadoVino.ViewName = "tbBdgEstadoVino"
      '
      'lblDiasDeposito
      '
      Me.lblDiasDeposito.Location = New System.Drawing.Point(11, 17)
      Me.lblDiasDeposito.Name = "lblDiasDeposito"
      Me.lblDiasDeposito.Size = New System.Drawing.Size(86, 13)
      Me.lblDiasDeposito.TabIndex = 45
      Me.lblDiasDeposito.Text = "Días Depósito"
      '
      'DiasBarrica
      '
      Me.TryDataBinding(Me.DiasBarrica, New System.Windows.Forms.Binding("Value", Me, "DiasBarrica", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.DiasBarrica.DecimalDigits = 0
      Me.DiasBarrica.DisabledBackColor = System.Drawing.Color.White
      Me.DiasBarrica.Location = New System.Drawing.Point(282, 13)
      Me.DiasBarrica.Name = "DiasBarrica"
      Me.DiasBarrica.Size = New System.Drawing.Size(84, 21)
      Me.DiasBarrica.TabIndex = 1
      '
      'lblGrado
      '
      Me.lblGrado.Location = New System.Drawing.Point(550, 17)
      Me.lblGrado.Name = "lblGrado"
      Me.lblGrado.Size = New System.Drawing.Size(42, 13)
      Me.lblGrado.TabIndex = 21
      Me.lblGrado.Text = "Grado"
      '
      'lblDiasBarrica
      '
      Me.lblDiasBarrica.Location = New System.Drawing.Point(199, 17)
      Me.lblDiasBarrica.Name = "lblDiasBarrica"
      Me.lblDiasBarrica.Size = New System.Drawing.Size(77, 13)
      Me.lblDiasBarrica.TabIndex = 39
      Me.lblDiasBarrica.Text = "Días Barrica"
      '
      'ntbGrado
      '
      Me.TryDataBinding(Me.ntbGrado, New System.Windows.Forms.Binding("Value", Me, "Grado", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.ntbGrado.DisabledBackColor = System.Drawing.Color.White
      Me.ntbGrado.Location = New System.Drawing.Point(598, 13)
      Me.ntbGrado.Name = "ntbGrado"
      Me.ntbGrado.Size = New System.Drawing.Size(72, 21)
      Me.ntbGrado.TabIndex = 3
      '
      'DiasDeposito
      '
      Me.TryDataBinding(Me.DiasDeposito, New System.Windows.Forms.Binding("Value", Me, "DiasDeposito", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.DiasDeposito.DecimalDigits = 0
      Me.DiasDeposito.DisabledBackColor = System.Drawing.Color.White
      Me.DiasDeposito.Location = New System.Drawing.Point(101, 13)
      Me.DiasDeposito.Name = "DiasDeposito"
      Me.DiasDeposito.Size = New System.Drawing.Size(86, 21)
      Me.DiasDeposito.TabIndex = 0
      '
      'DiasBotella
      '
      Me.TryDataBinding(Me.DiasBotella, New System.Windows.Forms.Binding("Value", Me, "DiasBotella", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.DiasBotella.DecimalDigits = 0
      Me.DiasBotella.DisabledBackColor = System.Drawing.Color.White
      Me.DiasBotella.Location = New System.Drawing.Point(455, 13)
      Me.DiasBotella.Name = "DiasBotella"
      Me.DiasBotella.Size = New System.Drawing.Size(81, 21)
      Me.DiasBotella.TabIndex = 2
      '
      'lblDiasBotella
      '
      Me.lblDiasBotella.Location = New System.Drawing.Point(372, 17)
      Me.lblDiasBotella.Name = "lblDiasBotella"
      Me.lblDiasBotella.Size = New System.Drawing.Size(75, 13)
      Me.lblDiasBotella.TabIndex = 47
      Me.lblDiasBotella.Text = "Días Botella"
      '
      'TabPagepicAnadas
      '
      Me.TabPagepicAnadas.Controls.Add(Me.SplitContainerTrazabilidad)
      Me.TabPagepicAnadas.Key = "tpAnadas"
      Me.TabPagepicAnadas.Location = New System.Drawing.Point(1, 21)
      Me.TabPagepicAnadas.Name = "TabPagepicAnadas"
      Me.TabPagepicAnadas.Size = New System.Drawing.Size(855, 287)
      Me.TabPagepicAnadas.TabStop = True
      Me.TabPagepicAnadas.Text = "Trazabilidad"
      '
      'GridAnadas
      '
      Me.GridAnadas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAnada", "BdgAnada", "IDAnada")})
      GridAnadas_DesignTimeLayout.LayoutString = resources.GetString("GridAnadas_DesignTimeLayout.LayoutString")
      Me.GridAnadas.DesignTimeLayout = GridAnadas_DesignTimeLayout
      Me.GridAnadas.Dock = System.Windows.Forms.DockStyle.Fill
      Me.GridAnadas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
      Me.GridAnadas.EntityName = "BdgEntradaVinoAnada"
      Me.GridAnadas.Font = New System.Drawing.Font("Verdana", 8.25!)
      Me.GridAnadas.Location = New System.Drawing.Point(0, 0)
      Me.GridAnadas.Name = "GridAnadas"
      Me.GridAnadas.PrimaryDataFields = "NEntrada"
      Me.GridAnadas.SecondaryDataFields = "NEntrada"
      Me.GridAnadas.Size = New System.Drawing.Size(372, 287)
      Me.GridAnadas.TabIndex = 28
      Me.GridAnadas.ViewName = "tbBdgEntradaVinoAnada"
      '
      'GridFincas
      '
      Me.GridFincas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFinca"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFinca", "DescFinca")}))})
      GridFincas_DesignTimeLayout.LayoutString = resources.GetString("GridFincas_DesignTimeLayout.LayoutString")
      Me.GridFincas.DesignTimeLayout = GridFincas_DesignTimeLayout
      Me.GridFincas.Dock = System.Windows.Forms.DockStyle.Fill
      Me.GridFincas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
      Me.GridFincas.EntityName = "BdgEntradaVinoFinca"
      Me.GridFincas.Location = New System.Drawing.Point(0, 0)
      Me.GridFincas.Name = "GridFincas"
      Me.GridFincas.PrimaryDataFields = "NEntrada"
      Me.GridFincas.SecondaryDataFields = "NEntrada"
      Me.GridFincas.Size = New System.Drawing.Size(479, 143)
      Me.GridFincas.TabIndex = 27
      Me.GridFincas.ViewName = "frmBdgEntradaVinoFinca"
      '
      'GridVariedades
      '
      Me.GridVariedades.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDVariedad", "BdgVariedad", "IDVariedad", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescVariedad", "DescVariedad")}))})
      GridVariedades_DesignTimeLayout.LayoutString = resources.GetString("GridVariedades_DesignTimeLayout.LayoutString")
      Me.GridVariedades.DesignTimeLayout = GridVariedades_DesignTimeLayout
      Me.GridVariedades.Dock = System.Windows.Forms.DockStyle.Fill
      Me.GridVariedades.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
      Me.GridVariedades.EntityName = "BdgEntradaVinoVariedad"
      Me.GridVariedades.Location = New System.Drawing.Point(0, 0)
      Me.GridVariedades.Name = "GridVariedades"
      Me.GridVariedades.PrimaryDataFields = "NEntrada"
      Me.GridVariedades.SecondaryDataFields = "NEntrada"
      Me.GridVariedades.Size = New System.Drawing.Size(479, 140)
      Me.GridVariedades.TabIndex = 28
      Me.GridVariedades.ViewName = "frmBdgEntradaVinoVariedad"
      '
      'TabPagepicAnalisis
      '
      Me.TabPagepicAnalisis.Controls.Add(Me.lblInfo)
      Me.TabPagepicAnalisis.Controls.Add(Me.GridAnalisis)
      Me.TabPagepicAnalisis.Location = New System.Drawing.Point(1, 21)
      Me.TabPagepicAnalisis.Name = "TabPagepicAnalisis"
      Me.TabPagepicAnalisis.Size = New System.Drawing.Size(855, 287)
      Me.TabPagepicAnalisis.TabStop = True
      Me.TabPagepicAnalisis.Text = "Análisis"
      '
      'lblInfo
      '
      Me.lblInfo.BackColor = System.Drawing.SystemColors.Info
      Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.lblInfo.Location = New System.Drawing.Point(345, 107)
      Me.lblInfo.Name = "lblInfo"
      Me.lblInfo.Size = New System.Drawing.Size(165, 73)
      Me.lblInfo.TabIndex = 30
      Me.lblInfo.Text = "<info>"
      Me.lblInfo.Visible = False
      '
      'GridAnalisis
      '
      Me.GridAnalisis.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDVariable", "BdgVariable", "IDVariable")})
      GridAnalisis_DesignTimeLayout.LayoutString = resources.GetString("GridAnalisis_DesignTimeLayout.LayoutString")
      Me.GridAnalisis.DesignTimeLayout = GridAnalisis_DesignTimeLayout
      Me.GridAnalisis.Dock = System.Windows.Forms.DockStyle.Fill
      Me.GridAnalisis.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Office2003
      Me.GridAnalisis.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
      Me.GridAnalisis.EntityName = "BdgEntradaVinoAnalisis"
      Me.GridAnalisis.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.GridAnalisis.ImageList = Me.ImageList1
      Me.GridAnalisis.Location = New System.Drawing.Point(0, 0)
      Me.GridAnalisis.Name = "GridAnalisis"
      Me.GridAnalisis.PrimaryDataFields = "NEntrada"
      Me.GridAnalisis.SecondaryDataFields = "NEntrada"
      Me.GridAnalisis.Size = New System.Drawing.Size(855, 287)
      Me.GridAnalisis.TabIndex = 29
      Me.GridAnalisis.ViewName = "frmBdgEntradaVinoAnalisis"
      '
      'ImageList1
      '
      Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
      Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
      Me.ImageList1.Images.SetKeyName(0, "")
      Me.ImageList1.Images.SetKeyName(1, "folder_view.ico")
      '
      'TabPagepicObservaciones
      '
      Me.TabPagepicObservaciones.Controls.Add(Me.FraObservaciones)
      Me.TabPagepicObservaciones.Location = New System.Drawing.Point(1, 21)
      Me.TabPagepicObservaciones.Name = "TabPagepicObservaciones"
      Me.TabPagepicObservaciones.Size = New System.Drawing.Size(855, 287)
      Me.TabPagepicObservaciones.TabStop = True
      Me.TabPagepicObservaciones.Text = "Observaciones"
      '
      'FraObservaciones
      '
      Me.FraObservaciones.Controls.Add(Me.txtTexto)
      Me.FraObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
      Me.FraObservaciones.Location = New System.Drawing.Point(0, 0)
      Me.FraObservaciones.Name = "FraObservaciones"
      Me.FraObservaciones.Size = New System.Drawing.Size(855, 287)
      Me.FraObservaciones.TabIndex = 0
      Me.FraObservaciones.TabStop = False
      '
      'lblIDContratoLinea
      '
      Me.lblIDContratoLinea.Location = New System.Drawing.Point(179, 75)
      Me.lblIDContratoLinea.Name = "lblIDContratoLinea"
      Me.lblIDContratoLinea.Size = New System.Drawing.Size(57, 13)
      Me.lblIDContratoLinea.TabIndex = 9
      Me.lblIDContratoLinea.Text = "Contrato"
      '
      'lblTipoPrecio
      '
      Me.lblTipoPrecio.Location = New System.Drawing.Point(24, 15)
      Me.lblTipoPrecio.Name = "lblTipoPrecio"
      Me.lblTipoPrecio.Size = New System.Drawing.Size(66, 13)
      Me.lblTipoPrecio.TabIndex = 17
      Me.lblTipoPrecio.Text = "TipoPrecio"
      '
      'cmbTipoPrecio
      '
      Me.TryDataBinding(Me.cmbTipoPrecio, New System.Windows.Forms.Binding("Value", Me, "TipoPrecio", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      cmbTipoPrecio_DesignTimeLayout.LayoutString = resources.GetString("cmbTipoPrecio_DesignTimeLayout.LayoutString")
      Me.cmbTipoPrecio.DesignTimeLayout = cmbTipoPrecio_DesignTimeLayout
      Me.cmbTipoPrecio.DisabledBackColor = System.Drawing.Color.White
      Me.cmbTipoPrecio.Location = New System.Drawing.Point(24, 37)
      Me.cmbTipoPrecio.Name = "cmbTipoPrecio"
      Me.cmbTipoPrecio.SelectedIndex = -1
      Me.cmbTipoPrecio.SelectedItem = Nothing
      Me.cmbTipoPrecio.Size = New System.Drawing.Size(121, 21)
      Me.cmbTipoPrecio.TabIndex = 0
      '
      'ulbTipoPrecio
      '
      Me.TryDataBinding(Me.ulbTipoPrecio, New System.Windows.Forms.Binding("Text", Me.cmbTipoPrecio, "TipoPrecio", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.ulbTipoPrecio.Location = New System.Drawing.Point(644, 10)
      Me.ulbTipoPrecio.Name = "ulbTipoPrecio"
      Me.ulbTipoPrecio.Size = New System.Drawing.Size(300, 23)
      Me.ulbTipoPrecio.TabIndex = 3
      Me.ulbTipoPrecio.UseMnemonic = False
      '
      'lblPrecio
      '
      Me.lblPrecio.Location = New System.Drawing.Point(294, 15)
      Me.lblPrecio.Name = "lblPrecio"
      Me.lblPrecio.Size = New System.Drawing.Size(42, 13)
      Me.lblPrecio.TabIndex = 23
      Me.lblPrecio.Text = "Precio"
      '
      'nbxPrecio
      '
      Me.TryDataBinding(Me.nbxPrecio, New System.Windows.Forms.Binding("Value", Me, "Precio", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.nbxPrecio.DisabledBackColor = System.Drawing.Color.White
      Me.nbxPrecio.FormatString = "0.000000"
      Me.nbxPrecio.Location = New System.Drawing.Point(294, 37)
      Me.nbxPrecio.Name = "nbxPrecio"
      Me.nbxPrecio.Size = New System.Drawing.Size(72, 21)
      Me.nbxPrecio.TabIndex = 3
      '
      'lblImporte
      '
      Me.lblImporte.Location = New System.Drawing.Point(390, 15)
      Me.lblImporte.Name = "lblImporte"
      Me.lblImporte.Size = New System.Drawing.Size(53, 13)
      Me.lblImporte.TabIndex = 27
      Me.lblImporte.Text = "Importe"
      '
      'nbxImporte
      '
      Me.TryDataBinding(Me.nbxImporte, New System.Windows.Forms.Binding("Value", Me, "Importe", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.nbxImporte.DisabledBackColor = System.Drawing.Color.White
      Me.nbxImporte.Enabled = False
      Me.nbxImporte.FormatString = "0.000000"
      Me.nbxImporte.Location = New System.Drawing.Point(390, 37)
      Me.nbxImporte.Name = "nbxImporte"
      Me.nbxImporte.ReadOnly = True
      Me.nbxImporte.Size = New System.Drawing.Size(72, 21)
      Me.nbxImporte.TabIndex = 4
      '
      'lblPrecioPorte
      '
      Me.lblPrecioPorte.Location = New System.Drawing.Point(475, 15)
      Me.lblPrecioPorte.Name = "lblPrecioPorte"
      Me.lblPrecioPorte.Size = New System.Drawing.Size(76, 13)
      Me.lblPrecioPorte.TabIndex = 25
      Me.lblPrecioPorte.Text = "Precio Porte"
      '
      'nbxPrecioPorte
      '
      Me.TryDataBinding(Me.nbxPrecioPorte, New System.Windows.Forms.Binding("Value", Me, "PrecioPorte", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.nbxPrecioPorte.DisabledBackColor = System.Drawing.Color.White
      Me.nbxPrecioPorte.FormatString = "0.000000"
      Me.nbxPrecioPorte.Location = New System.Drawing.Point(478, 37)
      Me.nbxPrecioPorte.Name = "nbxPrecioPorte"
      Me.nbxPrecioPorte.Size = New System.Drawing.Size(72, 21)
      Me.nbxPrecioPorte.TabIndex = 5
      '
      'lblImportePorte
      '
      Me.lblImportePorte.Location = New System.Drawing.Point(578, 15)
      Me.lblImportePorte.Name = "lblImportePorte"
      Me.lblImportePorte.Size = New System.Drawing.Size(87, 13)
      Me.lblImportePorte.TabIndex = 29
      Me.lblImportePorte.Text = "Importe Porte"
      '
      'nbxImportePorte
      '
      Me.TryDataBinding(Me.nbxImportePorte, New System.Windows.Forms.Binding("Value", Me, "ImportePorte", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.nbxImportePorte.DisabledBackColor = System.Drawing.Color.White
      Me.nbxImportePorte.FormatString = "0.000000"
      Me.nbxImportePorte.Location = New System.Drawing.Point(577, 38)
      Me.nbxImportePorte.Name = "nbxImportePorte"
      Me.nbxImportePorte.Size = New System.Drawing.Size(72, 21)
      Me.nbxImportePorte.TabIndex = 6
      '
      'lblFacturado
      '
      Me.lblFacturado.Location = New System.Drawing.Point(8, 102)
      Me.lblFacturado.Name = "lblFacturado"
      Me.lblFacturado.Size = New System.Drawing.Size(62, 13)
      Me.lblFacturado.TabIndex = 13
      Me.lblFacturado.Text = "Facturado"
      '
      'chkFacturado
      '
      Me.TryDataBinding(Me.chkFacturado, New System.Windows.Forms.Binding("BindableValue", Me, "Facturado", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.chkFacturado.Location = New System.Drawing.Point(75, 97)
      Me.chkFacturado.Name = "chkFacturado"
      Me.chkFacturado.Size = New System.Drawing.Size(16, 23)
      Me.chkFacturado.TabIndex = 8
      '
      'btnSelContrato
      '
      Me.btnSelContrato.Location = New System.Drawing.Point(445, 70)
      Me.btnSelContrato.Name = "btnSelContrato"
      Me.btnSelContrato.Size = New System.Drawing.Size(22, 22)
      Me.btnSelContrato.TabIndex = 5
      Me.btnSelContrato.TabStop = False
      Me.btnSelContrato.Text = "..."
      '
      'txtNContrato
      '
      Me.TryDataBinding(Me.txtNContrato, New System.Windows.Forms.Binding("Text", Me, "NContrato", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.txtNContrato.DisabledBackColor = System.Drawing.Color.White
      Me.txtNContrato.Location = New System.Drawing.Point(240, 71)
      Me.txtNContrato.Name = "txtNContrato"
      Me.txtNContrato.ReadOnly = True
      Me.txtNContrato.Size = New System.Drawing.Size(203, 21)
      Me.txtNContrato.TabIndex = 4
      '
      'LblMatricula
      '
      Me.LblMatricula.Location = New System.Drawing.Point(179, 102)
      Me.LblMatricula.Name = "LblMatricula"
      Me.LblMatricula.Size = New System.Drawing.Size(58, 13)
      Me.LblMatricula.TabIndex = 34
      Me.LblMatricula.Text = "Matrícula"
      '
      'txtMatricula
      '
      Me.TryDataBinding(Me.txtMatricula, New System.Windows.Forms.Binding("Text", Me, "Matricula", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.txtMatricula.DisabledBackColor = System.Drawing.Color.White
      Me.txtMatricula.Location = New System.Drawing.Point(240, 98)
      Me.txtMatricula.Name = "txtMatricula"
      Me.txtMatricula.Size = New System.Drawing.Size(96, 21)
      Me.txtMatricula.TabIndex = 9
      '
      'lblUnidadInterna
      '
      Me.lblUnidadInterna.Location = New System.Drawing.Point(240, 15)
      Me.lblUnidadInterna.Name = "lblUnidadInterna"
      Me.lblUnidadInterna.Size = New System.Drawing.Size(32, 13)
      Me.lblUnidadInterna.TabIndex = 42
      Me.lblUnidadInterna.Text = "U.M."
      '
      'PnlCabecera
      '
      Me.PnlCabecera.Controls.Add(Me.pnlBottom)
      Me.PnlCabecera.Controls.Add(Me.pnlCabFill)
      Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
      Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
      Me.PnlCabecera.Name = "PnlCabecera"
      Me.PnlCabecera.Size = New System.Drawing.Size(857, 231)
      Me.PnlCabecera.TabIndex = 48
      '
      'pnlBottom
      '
      Me.pnlBottom.Controls.Add(Me.FraPrecios)
      Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
      Me.pnlBottom.Location = New System.Drawing.Point(0, 169)
      Me.pnlBottom.Name = "pnlBottom"
      Me.pnlBottom.Size = New System.Drawing.Size(857, 62)
      Me.pnlBottom.TabIndex = 2
      '
      'FraPrecios
      '
      Me.FraPrecios.Controls.Add(Me.lblPrecio)
      Me.FraPrecios.Controls.Add(Me.lblPrecioPorte)
      Me.FraPrecios.Controls.Add(Me.lblImporte)
      Me.FraPrecios.Controls.Add(Me.txtIDUDInterna)
      Me.FraPrecios.Controls.Add(Me.nbxImportePorte)
      Me.FraPrecios.Controls.Add(Me.lblUnidadInterna)
      Me.FraPrecios.Controls.Add(Me.lblImportePorte)
      Me.FraPrecios.Controls.Add(Me.cmbTipoPrecio)
      Me.FraPrecios.Controls.Add(Me.nbxPrecioPorte)
      Me.FraPrecios.Controls.Add(Me.lblCantidad)
      Me.FraPrecios.Controls.Add(Me.nbxPrecio)
      Me.FraPrecios.Controls.Add(Me.nbxCantidad)
      Me.FraPrecios.Controls.Add(Me.nbxImporte)
      Me.FraPrecios.Controls.Add(Me.lblTipoPrecio)
      Me.FraPrecios.Dock = System.Windows.Forms.DockStyle.Fill
      Me.FraPrecios.Location = New System.Drawing.Point(0, 0)
      Me.FraPrecios.Name = "FraPrecios"
      Me.FraPrecios.Size = New System.Drawing.Size(857, 62)
      Me.FraPrecios.TabIndex = 0
      Me.FraPrecios.TabStop = False
      Me.FraPrecios.Text = "Precios"
      '
      'pnlCabFill
      '
      Me.pnlCabFill.Controls.Add(Me.FraProveedor)
      Me.pnlCabFill.Controls.Add(Me.FraEntrada)
      Me.pnlCabFill.Controls.Add(Me.pnlCabRigth)
      Me.pnlCabFill.Dock = System.Windows.Forms.DockStyle.Fill
      Me.pnlCabFill.Location = New System.Drawing.Point(0, 0)
      Me.pnlCabFill.Name = "pnlCabFill"
      Me.pnlCabFill.Size = New System.Drawing.Size(857, 231)
      Me.pnlCabFill.TabIndex = 63
      '
      'FraProveedor
      '
      Me.FraProveedor.Controls.Add(Me.ulblDescArticulo)
      Me.FraProveedor.Controls.Add(Me.LblAlbaran)
      Me.FraProveedor.Controls.Add(Me.txtLote)
      Me.FraProveedor.Controls.Add(Me.lblLote)
      Me.FraProveedor.Controls.Add(Me.lblIDProveedor)
      Me.FraProveedor.Controls.Add(Me.TxtAlbaran)
      Me.FraProveedor.Controls.Add(Me.lblIDContratoLinea)
      Me.FraProveedor.Controls.Add(Me.txtNContrato)
      Me.FraProveedor.Controls.Add(Me.btnVaciarContrato)
      Me.FraProveedor.Controls.Add(Me.advIDArticulo)
      Me.FraProveedor.Controls.Add(Me.btnSelContrato)
      Me.FraProveedor.Controls.Add(Me.lblIDArticulo)
      Me.FraProveedor.Controls.Add(Me.txtAnada)
      Me.FraProveedor.Controls.Add(Me.ulblDescProveedor)
      Me.FraProveedor.Controls.Add(Me.LblAniada)
      Me.FraProveedor.Controls.Add(Me.chkFacturado)
      Me.FraProveedor.Controls.Add(Me.advIDProveedor)
      Me.FraProveedor.Controls.Add(Me.lblFacturado)
      Me.FraProveedor.Controls.Add(Me.LblMatricula)
      Me.FraProveedor.Controls.Add(Me.txtMatricula)
      Me.FraProveedor.Dock = System.Windows.Forms.DockStyle.Top
      Me.FraProveedor.Location = New System.Drawing.Point(0, 42)
      Me.FraProveedor.Name = "FraProveedor"
      Me.FraProveedor.Size = New System.Drawing.Size(681, 123)
      Me.FraProveedor.TabIndex = 1
      Me.FraProveedor.TabStop = False
      '
      'LblAlbaran
      '
      Me.LblAlbaran.Location = New System.Drawing.Point(496, 75)
      Me.LblAlbaran.Name = "LblAlbaran"
      Me.LblAlbaran.Size = New System.Drawing.Size(101, 13)
      Me.LblAlbaran.TabIndex = 49
      Me.LblAlbaran.Text = "Albarán Compra"
      '
      'txtLote
      '
      Me.TryDataBinding(Me.txtLote, New System.Windows.Forms.Binding("Text", Me, "Lote", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.txtLote.DisabledBackColor = System.Drawing.Color.White
      Me.txtLote.Location = New System.Drawing.Point(75, 71)
      Me.txtLote.Name = "txtLote"
      Me.txtLote.Size = New System.Drawing.Size(97, 21)
      Me.txtLote.TabIndex = 3
      '
      'lblLote
      '
      Me.lblLote.Location = New System.Drawing.Point(8, 75)
      Me.lblLote.Name = "lblLote"
      Me.lblLote.Size = New System.Drawing.Size(31, 13)
      Me.lblLote.TabIndex = 41
      Me.lblLote.Text = "Lote"
      '
      'TxtAlbaran
      '
      Me.TryDataBinding(Me.TxtAlbaran, New System.Windows.Forms.Binding("Text", Me, "NAlbaran", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.TxtAlbaran.DisabledBackColor = System.Drawing.Color.White
      Me.TxtAlbaran.Enabled = False
      Me.TxtAlbaran.Location = New System.Drawing.Point(590, 71)
      Me.TxtAlbaran.Name = "TxtAlbaran"
      Me.TxtAlbaran.ReadOnly = True
      Me.TxtAlbaran.Size = New System.Drawing.Size(84, 21)
      Me.TxtAlbaran.TabIndex = 7
      '
      'btnVaciarContrato
      '
      Me.btnVaciarContrato.Location = New System.Drawing.Point(469, 70)
      Me.btnVaciarContrato.Name = "btnVaciarContrato"
      Me.btnVaciarContrato.Size = New System.Drawing.Size(22, 22)
      Me.btnVaciarContrato.TabIndex = 6
      Me.btnVaciarContrato.TabStop = False
      Me.btnVaciarContrato.Text = "X"
      '
      'txtAnada
      '
      Me.TryDataBinding(Me.txtAnada, New System.Windows.Forms.Binding("Text", Me.advIDArticulo, "IDAnada", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.txtAnada.DisabledBackColor = System.Drawing.Color.White
      Me.txtAnada.Enabled = False
      Me.txtAnada.Location = New System.Drawing.Point(590, 45)
      Me.txtAnada.Name = "txtAnada"
      Me.txtAnada.Size = New System.Drawing.Size(84, 21)
      Me.txtAnada.TabIndex = 2
      '
      'LblAniada
      '
      Me.LblAniada.Location = New System.Drawing.Point(496, 49)
      Me.LblAniada.Name = "LblAniada"
      Me.LblAniada.Size = New System.Drawing.Size(43, 13)
      Me.LblAniada.TabIndex = 50
      Me.LblAniada.Text = "Añada"
      '
      'FraEntrada
      '
      Me.FraEntrada.Controls.Add(Me.ctbNEntrada)
      Me.FraEntrada.Controls.Add(Me.lblFecha)
      Me.FraEntrada.Controls.Add(Me.clbFecha)
      Me.FraEntrada.Controls.Add(Me.lblNEntrada)
      Me.FraEntrada.Dock = System.Windows.Forms.DockStyle.Top
      Me.FraEntrada.Location = New System.Drawing.Point(0, 0)
      Me.FraEntrada.Name = "FraEntrada"
      Me.FraEntrada.Size = New System.Drawing.Size(681, 42)
      Me.FraEntrada.TabIndex = 0
      Me.FraEntrada.TabStop = False
      Me.FraEntrada.Text = "Datos Entrada"
      '
      'pnlCabRigth
      '
      Me.pnlCabRigth.Controls.Add(Me.FraEMCS)
      Me.pnlCabRigth.Dock = System.Windows.Forms.DockStyle.Right
      Me.pnlCabRigth.Location = New System.Drawing.Point(681, 0)
      Me.pnlCabRigth.Name = "pnlCabRigth"
      Me.pnlCabRigth.Size = New System.Drawing.Size(176, 231)
      Me.pnlCabRigth.TabIndex = 62
      '
      'FraEMCS
      '
      Me.FraEMCS.Controls.Add(Me.txtNDAA)
      Me.FraEMCS.Controls.Add(Me.lblNDAA)
      Me.FraEMCS.Controls.Add(Me.AdvSYNOLORExpedidor)
      Me.FraEMCS.Controls.Add(Me.TxtARC)
      Me.FraEMCS.Controls.Add(Me.lblSYNOLOR)
      Me.FraEMCS.Controls.Add(Me.LblARC)
      Me.FraEMCS.Dock = System.Windows.Forms.DockStyle.Top
      Me.FraEMCS.Location = New System.Drawing.Point(0, 0)
      Me.FraEMCS.Name = "FraEMCS"
      Me.FraEMCS.Size = New System.Drawing.Size(176, 164)
      Me.FraEMCS.TabIndex = 0
      Me.FraEMCS.TabStop = False
      Me.FraEMCS.Text = "EMCS"
      '
      'txtNDAA
      '
      Me.TryDataBinding(Me.txtNDAA, New System.Windows.Forms.Binding("Text", Me, "NDAA", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.txtNDAA.DisabledBackColor = System.Drawing.Color.White
      Me.txtNDAA.Location = New System.Drawing.Point(41, 32)
      Me.txtNDAA.Name = "txtNDAA"
      Me.txtNDAA.Size = New System.Drawing.Size(128, 21)
      Me.txtNDAA.TabIndex = 0
      '
      'lblNDAA
      '
      Me.lblNDAA.Location = New System.Drawing.Point(9, 36)
      Me.lblNDAA.Name = "lblNDAA"
      Me.lblNDAA.Size = New System.Drawing.Size(32, 13)
      Me.lblNDAA.TabIndex = 37
      Me.lblNDAA.Text = "DAA"
      '
      'AdvSYNOLORExpedidor
      '
      Me.TryDataBinding(Me.AdvSYNOLORExpedidor, New System.Windows.Forms.Binding("Text", Me, "SYNOLORReceptor", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.AdvSYNOLORExpedidor.DisabledBackColor = System.Drawing.Color.White
      Me.AdvSYNOLORExpedidor.DisplayField = "IDCodigo"
      Me.AdvSYNOLORExpedidor.EntityName = "EMCSCodigos"
      Me.AdvSYNOLORExpedidor.Location = New System.Drawing.Point(41, 97)
      Me.AdvSYNOLORExpedidor.Name = "AdvSYNOLORExpedidor"
      Me.AdvSYNOLORExpedidor.PrimaryDataFields = "IDCodigo"
      Me.AdvSYNOLORExpedidor.SecondaryDataFields = "IDCodigo"
      Me.AdvSYNOLORExpedidor.Size = New System.Drawing.Size(128, 23)
      Me.AdvSYNOLORExpedidor.TabIndex = 2
      '
      'TxtARC
      '
      Me.TryDataBinding(Me.TxtARC, New System.Windows.Forms.Binding("Text", Me, "AadReferenceCode", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing))
      Me.TxtARC.DisabledBackColor = System.Drawing.Color.White
      Me.TxtARC.Location = New System.Drawing.Point(41, 66)
      Me.TxtARC.Name = "TxtARC"
      Me.TxtARC.Size = New System.Drawing.Size(128, 21)
      Me.TxtARC.TabIndex = 1
      '
      'lblSYNOLOR
      '
      Me.lblSYNOLOR.Location = New System.Drawing.Point(9, 104)
      Me.lblSYNOLOR.Name = "lblSYNOLOR"
      Me.lblSYNOLOR.Size = New System.Drawing.Size(31, 13)
      Me.lblSYNOLOR.TabIndex = 54
      Me.lblSYNOLOR.Text = "SYNOLOR"
      Me.lblSYNOLOR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'LblARC
      '
      Me.LblARC.Location = New System.Drawing.Point(9, 70)
      Me.LblARC.Name = "LblARC"
      Me.LblARC.Size = New System.Drawing.Size(32, 13)
      Me.LblARC.TabIndex = 53
      Me.LblARC.Text = "ARC"
      '
      'SplitContainerTrazabilidad
      '
      Me.SplitContainerTrazabilidad.Dock = System.Windows.Forms.DockStyle.Fill
      Me.SplitContainerTrazabilidad.Location = New System.Drawing.Point(0, 0)
      Me.SplitContainerTrazabilidad.Name = "SplitContainerTrazabilidad"
      '
      'SplitContainerTrazabilidad.Panel1
      '
      Me.SplitContainerTrazabilidad.Panel1.Controls.Add(Me.SplitContainerTrazabilidadDos)
      '
      'SplitContainerTrazabilidad.Panel2
      '
      Me.SplitContainerTrazabilidad.Panel2.Controls.Add(Me.GridAnadas)
      Me.SplitContainerTrazabilidad.Size = New System.Drawing.Size(855, 287)
      Me.SplitContainerTrazabilidad.SplitterDistance = 479
      Me.SplitContainerTrazabilidad.TabIndex = 29
      '
      'SplitContainerTrazabilidadDos
      '
      Me.SplitContainerTrazabilidadDos.Dock = System.Windows.Forms.DockStyle.Fill
      Me.SplitContainerTrazabilidadDos.Location = New System.Drawing.Point(0, 0)
      Me.SplitContainerTrazabilidadDos.Name = "SplitContainerTrazabilidadDos"
      Me.SplitContainerTrazabilidadDos.Orientation = System.Windows.Forms.Orientation.Horizontal
      '
      'SplitContainerTrazabilidadDos.Panel1
      '
      Me.SplitContainerTrazabilidadDos.Panel1.Controls.Add(Me.GridVariedades)
      '
      'SplitContainerTrazabilidadDos.Panel2
      '
      Me.SplitContainerTrazabilidadDos.Panel2.Controls.Add(Me.GridFincas)
      Me.SplitContainerTrazabilidadDos.Size = New System.Drawing.Size(479, 287)
      Me.SplitContainerTrazabilidadDos.SplitterDistance = 140
      Me.SplitContainerTrazabilidadDos.TabIndex = 29
      '
      'BdgEntradaVino
      '
      Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
      Me.ClientSize = New System.Drawing.Size(865, 613)
      Me.CreateTransaction = True
      Me.EntityName = "BdgEntradaVino"
      Me.Name = "BdgEntradaVino"
      Me.NavigationFields = "NEntrada"
      Me.ViewName = "frmBdgEntradaVino"
      CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
      Me.MainPanel.ResumeLayout(False)
      CType(Me.tspEntrada, System.ComponentModel.ISupportInitialize).EndInit()
      Me.tspEntrada.ResumeLayout(False)
      Me.TabPagepicDepositos.ResumeLayout(False)
      CType(Me.GridDepositos, System.ComponentModel.ISupportInitialize).EndInit()
      Me.FraDeposito.ResumeLayout(False)
      Me.FraDeposito.PerformLayout()
      Me.TabPagepicAnadas.ResumeLayout(False)
      CType(Me.GridAnadas, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.GridFincas, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.GridVariedades, System.ComponentModel.ISupportInitialize).EndInit()
      Me.TabPagepicAnalisis.ResumeLayout(False)
      CType(Me.GridAnalisis, System.ComponentModel.ISupportInitialize).EndInit()
      Me.TabPagepicObservaciones.ResumeLayout(False)
      Me.FraObservaciones.ResumeLayout(False)
      Me.FraObservaciones.PerformLayout()
      CType(Me.cmbTipoPrecio, System.ComponentModel.ISupportInitialize).EndInit()
      Me.PnlCabecera.ResumeLayout(False)
      Me.pnlBottom.ResumeLayout(False)
      Me.FraPrecios.ResumeLayout(False)
      Me.FraPrecios.PerformLayout()
      Me.pnlCabFill.ResumeLayout(False)
      Me.FraProveedor.ResumeLayout(False)
      Me.FraProveedor.PerformLayout()
      Me.FraEntrada.ResumeLayout(False)
      Me.FraEntrada.PerformLayout()
      Me.pnlCabRigth.ResumeLayout(False)
      Me.FraEMCS.ResumeLayout(False)
      Me.FraEMCS.PerformLayout()
      Me.SplitContainerTrazabilidad.Panel1.ResumeLayout(False)
      Me.SplitContainerTrazabilidad.Panel2.ResumeLayout(False)
      Me.SplitContainerTrazabilidad.ResumeLayout(False)
      Me.SplitContainerTrazabilidadDos.Panel1.ResumeLayout(False)
      Me.SplitContainerTrazabilidadDos.Panel2.ResumeLayout(False)
      Me.SplitContainerTrazabilidadDos.ResumeLayout(False)
      Me.ResumeLayout(False)

   End Sub

End Class
