Partial Public Class MntoOfertaCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltimosPrecios_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column2.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoOfertaCompra))
        Dim JanusLayoutReference3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column4.ButtonImage")
        Dim JanusLayoutReference4 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column7.ButtonImage")
        Dim JanusLayoutReference5 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column8.ButtonImage")
        Dim JanusLayoutReference6 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column9.ButtonImage")
        Dim JanusLayoutReference7 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column17.ButtonImage")
        Dim JanusLayoutReference8 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column19.ButtonImage")
        Dim JanusLayoutReference9 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column28.ButtonImage")
        Dim JanusLayoutReference10 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column29.ButtonImage")
        Dim GridEEspecificaciones_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxCentroGestion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxOrigen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.TabOfertas = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagepicOfertaLinea = New Janus.Windows.UI.Tab.UITabPage
        Me.GridOfertas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlUltimoProveedor = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblPrecioUltimo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPrecioUltimo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtIDProveedor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblProveedorUltimo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagepicOfertaEspecificacion = New Janus.Windows.UI.Tab.UITabPage
        Me.GridEspecificaciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePicOfertaObservaciones = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlObservacionesInternas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtObservacionesInternas = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlLblObservacionesInternas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblObservacionesInternas = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pnlObservaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlLblObservaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblObservaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlCabecera = New System.Windows.Forms.Panel
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtQOfertaUDInterna = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ulbIDUdInterna = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FraSolicitante = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxCentroGestion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.AdvIDTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxOrigen = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FraFechas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaEntrega = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaEntrega = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaTopeResp = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaTopeResp = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaOferta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaOferta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFechaEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaEstado = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FraCondEnvio = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFormaEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescFormaEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDFormaEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCondicionEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescCondicionEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDCondicionEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FraCondEconomicas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblCondicionPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescCondicionPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDCondicionPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFormaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescFormaPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDFormaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDiaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescDiaPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDDiaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtDescOferta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAgrupOferta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.linea1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblAgrupOferta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblQOferta = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtQOferta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblUDCompra = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDUdCompra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDOferta = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDOferta = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        DirectCast(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        DirectCast(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        DirectCast(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        DirectCast(Me.TabOfertas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabOfertas.SuspendLayout()
        Me.TabPagepicOfertaLinea.SuspendLayout()
        DirectCast(Me.GridOfertas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlUltimoProveedor.SuspendLayout()
        Me.TabPagepicOfertaEspecificacion.SuspendLayout()
        DirectCast(Me.GridEspecificaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePicOfertaObservaciones.SuspendLayout()
        Me.pnlObservacionesInternas.SuspendLayout()
        Me.pnlLblObservacionesInternas.SuspendLayout()
        Me.pnlObservaciones.SuspendLayout()
        Me.pnlLblObservaciones.SuspendLayout()
        Me.pnlCabecera.SuspendLayout()
        Me.FraSolicitante.SuspendLayout()
        DirectCast(Me.cbxCentroGestion, System.ComponentModel.ISupportInitialize).BeginInit()
        DirectCast(Me.cbxOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraFechas.SuspendLayout()
        DirectCast(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraCondEnvio.SuspendLayout()
        Me.FraCondEconomicas.SuspendLayout()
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
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Ok
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabOfertas)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(784, 556)
        '
        'TabOfertas
        '
        Me.TabOfertas.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabOfertas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabOfertas.Location = New System.Drawing.Point(0, 384)
        Me.TabOfertas.Name = "TabOfertas"
        Me.TabOfertas.Size = New System.Drawing.Size(784, 172)
        Me.TabOfertas.TabIndex = 25
        Me.TabOfertas.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagepicOfertaLinea, Me.TabPagepicOfertaEspecificacion, Me.TabPagePicOfertaObservaciones})
        Me.TabOfertas.Text = "Observaciones"
        Me.TabOfertas.UseThemes = True
        '
        'TabPagepicOfertaLinea
        '
        Me.TabPagepicOfertaLinea.Controls.Add(Me.GridOfertas)
        Me.TabPagepicOfertaLinea.Controls.Add(Me.pnlUltimoProveedor)
        Me.TabPagepicOfertaLinea.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicOfertaLinea.Name = "TabPagepicOfertaLinea"
        Me.TabPagepicOfertaLinea.Size = New System.Drawing.Size(782, 150)
        Me.TabPagepicOfertaLinea.TabStop = True
        Me.TabPagepicOfertaLinea.Text = "Proveedores"
        '
        'GridOfertas
        '
        Me.GridOfertas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDMoneda", "IDMoneda"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescMoneda", "DescMoneda"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Fax", "Fax"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Email", "Email"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Telefono", "Telefono")}), "vProveedorMoneda"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdUdCompra", "UdMedida", "IdUdMedida", "tbMaestroUdMedida"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDEmpresa", "Empresa", "IDEmpresa", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescEmpresa", "DescEmpresa"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Telefono1", "Telefono"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Fax", "Fax"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Email", "Email")}), "tbMaestroEmpresa"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFormaPago", "FormaPago", "IDFormaPago", "tbMaestroFormaPago"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCondicionPago", "CondicionPago", "IDCondicionPago", "tbMaestroCondicionPago"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDiaPago", "DiaPago", "IDDiaPago", "tbMaestroDiaPago"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFormaEnvio", "FormaEnvio", "IDFormaEnvio", "tbMaestroFormaEnvio"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCondicionEnvio", "CondicionEnvio", "IDCondicionEnvio", "tbMaestroCondicionEnvio"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDRefProv", "ArticuloProveedor", "RefProveedor", "tbArticuloProveedor")})
        JanusLayoutReference1.Instance = CType(resources.GetObject("GridOfertas_DesignTimeLayout_Reference_0.Instance"), Object)
        JanusLayoutReference3.Instance = CType(resources.GetObject("GridOfertas_DesignTimeLayout_Reference_1.Instance"), Object)
        JanusLayoutReference4.Instance = CType(resources.GetObject("GridOfertas_DesignTimeLayout_Reference_2.Instance"), Object)
        JanusLayoutReference5.Instance = CType(resources.GetObject("GridOfertas_DesignTimeLayout_Reference_3.Instance"), Object)
        JanusLayoutReference6.Instance = CType(resources.GetObject("GridOfertas_DesignTimeLayout_Reference_4.Instance"), Object)
        JanusLayoutReference7.Instance = CType(resources.GetObject("GridOfertas_DesignTimeLayout_Reference_5.Instance"), Object)
        JanusLayoutReference8.Instance = CType(resources.GetObject("GridOfertas_DesignTimeLayout_Reference_6.Instance"), Object)
        JanusLayoutReference9.Instance = CType(resources.GetObject("GridOfertas_DesignTimeLayout_Reference_7.Instance"), Object)
        JanusLayoutReference10.Instance = CType(resources.GetObject("GridOfertas_DesignTimeLayout_Reference_8.Instance"), Object)
        UltimosPrecios_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1, JanusLayoutReference3, JanusLayoutReference4, JanusLayoutReference5, JanusLayoutReference6, JanusLayoutReference7, JanusLayoutReference8, JanusLayoutReference9, JanusLayoutReference10})
        UltimosPrecios_DesignTimeLayout.LayoutString = resources.GetString("GridOfertas_DesignTimeLayout.LayoutString")
        Me.GridOfertas.DesignTimeLayout = UltimosPrecios_DesignTimeLayout
        Me.GridOfertas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOfertas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridOfertas.EntityName = "OfertaLinea"
        Me.GridOfertas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridOfertas.FrozenColumns = 3
        Me.GridOfertas.Location = New System.Drawing.Point(0, 0)
        Me.GridOfertas.Name = "GridOfertas"
        Me.GridOfertas.PrimaryDataFields = "IdOferta"
        Me.GridOfertas.SecondaryDataFields = "IdOferta"
        Me.GridOfertas.Size = New System.Drawing.Size(782, 118)
        Me.GridOfertas.TabIndex = 26
        Me.GridOfertas.ViewName = "vctlMntoOfertaLinea"
        '
        'pnlUltimoProveedor
        '
        Me.pnlUltimoProveedor.Controls.Add(Me.lblPrecioUltimo)
        Me.pnlUltimoProveedor.Controls.Add(Me.txtPrecioUltimo)
        Me.pnlUltimoProveedor.Controls.Add(Me.txtIDProveedor)
        Me.pnlUltimoProveedor.Controls.Add(Me.lblProveedorUltimo)
        Me.pnlUltimoProveedor.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlUltimoProveedor.Location = New System.Drawing.Point(0, 118)
        Me.pnlUltimoProveedor.Name = "pnlUltimoProveedor"
        Me.pnlUltimoProveedor.Size = New System.Drawing.Size(782, 32)
        Me.pnlUltimoProveedor.TabIndex = 23
        '
        'lblPrecioUltimo
        '
        Me.lblPrecioUltimo.Location = New System.Drawing.Point(482, 8)
        Me.lblPrecioUltimo.Name = "lblPrecioUltimo"
        Me.lblPrecioUltimo.Size = New System.Drawing.Size(82, 13)
        Me.lblPrecioUltimo.TabIndex = 143
        Me.lblPrecioUltimo.Text = "Ultimo Precio"
        '
        'txtPrecioUltimo
        '
        Me.TryDataBinding(Me.txtPrecioUltimo, New System.Windows.Forms.Binding("Value", Me, "PrecioUltimo", True))
        Me.txtPrecioUltimo.DisabledBackColor = System.Drawing.Color.White
        Me.txtPrecioUltimo.Enabled = False
        Me.txtPrecioUltimo.Location = New System.Drawing.Point(568, 8)
        Me.txtPrecioUltimo.Name = "txtPrecioUltimo"
        Me.txtPrecioUltimo.Size = New System.Drawing.Size(106, 21)
        Me.txtPrecioUltimo.TabIndex = 142
        '
        'txtIDProveedor
        '
        Me.TryDataBinding(Me.txtIDProveedor, New System.Windows.Forms.Binding("Text", Me.AdvIDArticulo, "IDProveedorUltimaCompra", True))
        Me.txtIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDProveedor.Enabled = False
        Me.txtIDProveedor.Location = New System.Drawing.Point(328, 6)
        Me.txtIDProveedor.Name = "txtIDProveedor"
        Me.txtIDProveedor.Size = New System.Drawing.Size(144, 21)
        Me.txtIDProveedor.TabIndex = 141
        '
        'lblProveedorUltimo
        '
        Me.lblProveedorUltimo.Location = New System.Drawing.Point(216, 6)
        Me.lblProveedorUltimo.Name = "lblProveedorUltimo"
        Me.lblProveedorUltimo.Size = New System.Drawing.Size(106, 13)
        Me.lblProveedorUltimo.TabIndex = 140
        Me.lblProveedorUltimo.Text = "Ultimo Proveedor"
        '
        'TabPagepicOfertaEspecificacion
        '
        Me.TabPagepicOfertaEspecificacion.Controls.Add(Me.GridEspecificaciones)
        Me.TabPagepicOfertaEspecificacion.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicOfertaEspecificacion.Name = "TabPagepicOfertaEspecificacion"
        Me.TabPagepicOfertaEspecificacion.Size = New System.Drawing.Size(782, 150)
        Me.TabPagepicOfertaEspecificacion.TabStop = True
        Me.TabPagepicOfertaEspecificacion.Text = "Especificaciones Artículo"
        Me.TabPagepicOfertaEspecificacion.Visible = False
        '
        'GridEspecificaciones
        '
        Me.GridEspecificaciones.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridEspecificaciones.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        GridEEspecificaciones_DesignTimeLayout.LayoutString = resources.GetString("GridEspecificaciones_DesignTimeLayout.LayoutString")
        Me.GridEspecificaciones.DesignTimeLayout = GridEEspecificaciones_DesignTimeLayout
        Me.GridEspecificaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEspecificaciones.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEspecificaciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEspecificaciones.EntityName = "OfertaEspecificacion"
        Me.GridEspecificaciones.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridEspecificaciones.Location = New System.Drawing.Point(0, 0)
        Me.GridEspecificaciones.Name = "GridEspecificaciones"
        Me.GridEspecificaciones.PrimaryDataFields = "IdOferta"
        Me.GridEspecificaciones.SecondaryDataFields = "IdOferta"
        Me.GridEspecificaciones.Size = New System.Drawing.Size(782, 150)
        Me.GridEspecificaciones.TabIndex = 27
        Me.GridEspecificaciones.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridEspecificaciones.ViewName = "tbOfertaEspecificacion"
        '
        'TabPagePicOfertaObservaciones
        '
        Me.TabPagePicOfertaObservaciones.Controls.Add(Me.pnlObservacionesInternas)
        Me.TabPagePicOfertaObservaciones.Controls.Add(Me.Splitter1)
        Me.TabPagePicOfertaObservaciones.Controls.Add(Me.pnlObservaciones)
        Me.TabPagePicOfertaObservaciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicOfertaObservaciones.Name = "TabPagePicOfertaObservaciones"
        Me.TabPagePicOfertaObservaciones.Size = New System.Drawing.Size(782, 150)
        Me.TabPagePicOfertaObservaciones.TabStop = True
        Me.TabPagePicOfertaObservaciones.Text = "Observaciones"
        Me.TabPagePicOfertaObservaciones.Visible = False
        '
        'pnlObservacionesInternas
        '
        Me.pnlObservacionesInternas.Controls.Add(Me.txtObservacionesInternas)
        Me.pnlObservacionesInternas.Controls.Add(Me.pnlLblObservacionesInternas)
        Me.pnlObservacionesInternas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlObservacionesInternas.Location = New System.Drawing.Point(365, 0)
        Me.pnlObservacionesInternas.Name = "pnlObservacionesInternas"
        Me.pnlObservacionesInternas.Size = New System.Drawing.Size(417, 150)
        Me.pnlObservacionesInternas.TabIndex = 49
        '
        'txtObservacionesInternas
        '
        Me.TryDataBinding(Me.txtObservacionesInternas, New System.Windows.Forms.Binding("Text", Me, "ObservacionInterna", True))
        Me.txtObservacionesInternas.DisabledBackColor = System.Drawing.Color.White
        Me.txtObservacionesInternas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtObservacionesInternas.Location = New System.Drawing.Point(0, 24)
        Me.txtObservacionesInternas.Multiline = True
        Me.txtObservacionesInternas.Name = "txtObservacionesInternas"
        Me.txtObservacionesInternas.Size = New System.Drawing.Size(417, 126)
        Me.txtObservacionesInternas.TabIndex = 29
        '
        'pnlLblObservacionesInternas
        '
        Me.pnlLblObservacionesInternas.Controls.Add(Me.lblObservacionesInternas)
        Me.pnlLblObservacionesInternas.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblObservacionesInternas.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblObservacionesInternas.Name = "pnlLblObservacionesInternas"
        Me.pnlLblObservacionesInternas.Size = New System.Drawing.Size(417, 24)
        Me.pnlLblObservacionesInternas.TabIndex = 45
        '
        'lblObservacionesInternas
        '
        Me.lblObservacionesInternas.Location = New System.Drawing.Point(8, 4)
        Me.lblObservacionesInternas.Name = "lblObservacionesInternas"
        Me.lblObservacionesInternas.Size = New System.Drawing.Size(143, 13)
        Me.lblObservacionesInternas.TabIndex = 44
        Me.lblObservacionesInternas.Text = "Observaciones Internas"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(360, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 150)
        Me.Splitter1.TabIndex = 48
        Me.Splitter1.TabStop = False
        '
        'pnlObservaciones
        '
        Me.pnlObservaciones.Controls.Add(Me.txtObservaciones)
        Me.pnlObservaciones.Controls.Add(Me.pnlLblObservaciones)
        Me.pnlObservaciones.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlObservaciones.Location = New System.Drawing.Point(0, 0)
        Me.pnlObservaciones.Name = "pnlObservaciones"
        Me.pnlObservaciones.Size = New System.Drawing.Size(360, 150)
        Me.pnlObservaciones.TabIndex = 46
        '
        'txtObservaciones
        '
        Me.TryDataBinding(Me.txtObservaciones, New System.Windows.Forms.Binding("Text", Me, "Observaciones", True))
        Me.txtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtObservaciones.Location = New System.Drawing.Point(0, 24)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(360, 126)
        Me.txtObservaciones.TabIndex = 28
        '
        'pnlLblObservaciones
        '
        Me.pnlLblObservaciones.Controls.Add(Me.lblObservaciones)
        Me.pnlLblObservaciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblObservaciones.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblObservaciones.Name = "pnlLblObservaciones"
        Me.pnlLblObservaciones.Size = New System.Drawing.Size(360, 24)
        Me.pnlLblObservaciones.TabIndex = 48
        '
        'lblObservaciones
        '
        Me.lblObservaciones.Location = New System.Drawing.Point(8, 4)
        Me.lblObservaciones.Name = "lblObservaciones"
        Me.lblObservaciones.Size = New System.Drawing.Size(91, 13)
        Me.lblObservaciones.TabIndex = 48
        Me.lblObservaciones.Text = "Observaciones"
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.Label1)
        Me.pnlCabecera.Controls.Add(Me.txtQOfertaUDInterna)
        Me.pnlCabecera.Controls.Add(Me.ulbIDUdInterna)
        Me.pnlCabecera.Controls.Add(Me.FraSolicitante)
        Me.pnlCabecera.Controls.Add(Me.FraFechas)
        Me.pnlCabecera.Controls.Add(Me.FraCondEnvio)
        Me.pnlCabecera.Controls.Add(Me.FraCondEconomicas)
        Me.pnlCabecera.Controls.Add(Me.txtDescOferta)
        Me.pnlCabecera.Controls.Add(Me.txtAgrupOferta)
        Me.pnlCabecera.Controls.Add(Me.linea1)
        Me.pnlCabecera.Controls.Add(Me.lblAgrupOferta)
        Me.pnlCabecera.Controls.Add(Me.lblArticulo)
        Me.pnlCabecera.Controls.Add(Me.ulDescArticulo)
        Me.pnlCabecera.Controls.Add(Me.AdvIDArticulo)
        Me.pnlCabecera.Controls.Add(Me.lblQOferta)
        Me.pnlCabecera.Controls.Add(Me.txtQOferta)
        Me.pnlCabecera.Controls.Add(Me.lblUDCompra)
        Me.pnlCabecera.Controls.Add(Me.AdvIDUdCompra)
        Me.pnlCabecera.Controls.Add(Me.lblIDOferta)
        Me.pnlCabecera.Controls.Add(Me.txtIDOferta)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(784, 384)
        Me.pnlCabecera.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(450, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 13)
        Me.Label1.TabIndex = 133
        Me.Label1.Text = "Cant. Ud. Compra"
        '
        'txtQOfertaUDInterna
        '
        Me.txtQOfertaUDInterna.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.txtQOfertaUDInterna, New System.Windows.Forms.Binding("Value", Me, "QOfertaInterna", True))
        Me.txtQOfertaUDInterna.DisabledBackColor = System.Drawing.Color.White
        Me.txtQOfertaUDInterna.Enabled = False
        Me.txtQOfertaUDInterna.Location = New System.Drawing.Point(561, 67)
        Me.txtQOfertaUDInterna.Name = "txtQOfertaUDInterna"
        Me.txtQOfertaUDInterna.Size = New System.Drawing.Size(80, 21)
        Me.txtQOfertaUDInterna.TabIndex = 131
        '
        'ulbIDUdInterna
        '
        Me.TryDataBinding(Me.ulbIDUdInterna, New System.Windows.Forms.Binding("Text", Me.AdvIDArticulo, "IDUDInterna", True))
        Me.ulbIDUdInterna.Location = New System.Drawing.Point(412, 67)
        Me.ulbIDUdInterna.Name = "ulbIDUdInterna"
        Me.ulbIDUdInterna.Size = New System.Drawing.Size(101, 21)
        Me.ulbIDUdInterna.TabIndex = 130
        '
        'FraSolicitante
        '
        Me.FraSolicitante.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FraSolicitante.Controls.Add(Me.AdvOT)
        Me.FraSolicitante.Controls.Add(Me.lblOT)
        Me.FraSolicitante.Controls.Add(Me.ulbDescOperario)
        Me.FraSolicitante.Controls.Add(Me.lblCentroGestion)
        Me.FraSolicitante.Controls.Add(Me.cbxCentroGestion)
        Me.FraSolicitante.Controls.Add(Me.AdvIDTrabajo)
        Me.FraSolicitante.Controls.Add(Me.AdvIDObra)
        Me.FraSolicitante.Controls.Add(Me.lblObra)
        Me.FraSolicitante.Controls.Add(Me.lblTrabajo)
        Me.FraSolicitante.Controls.Add(Me.lblOperario)
        Me.FraSolicitante.Controls.Add(Me.AdvIDOperario)
        Me.FraSolicitante.Controls.Add(Me.lblOrigen)
        Me.FraSolicitante.Controls.Add(Me.cbxOrigen)
        Me.FraSolicitante.Location = New System.Drawing.Point(221, 93)
        Me.FraSolicitante.Name = "FraSolicitante"
        Me.FraSolicitante.Size = New System.Drawing.Size(559, 96)
        Me.FraSolicitante.TabIndex = 12
        Me.FraSolicitante.TabStop = False
        '
        'AdvOT
        '
        Me.TryDataBinding(Me.AdvOT, New System.Windows.Forms.Binding("Value", Me, "IDOT", True))
        Me.AdvOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOT.DisplayField = "NROT"
        Me.AdvOT.EntityName = "MntoOTPrevLinea"
        Me.AdvOT.Location = New System.Drawing.Point(447, 64)
        Me.AdvOT.Name = "AdvOT"
        Me.AdvOT.PrimaryDataFields = "IDOT"
        Me.AdvOT.SecondaryDataFields = "IDOT"
        Me.AdvOT.Size = New System.Drawing.Size(106, 23)
        Me.AdvOT.TabIndex = 256
        Me.AdvOT.ViewName = "advMntoPrev"
        '
        'lblOT
        '
        Me.lblOT.Location = New System.Drawing.Point(384, 69)
        Me.lblOT.Name = "lblOT"
        Me.lblOT.Size = New System.Drawing.Size(31, 13)
        Me.lblOT.TabIndex = 257
        Me.lblOT.Text = "O.T."
        '
        'ulbDescOperario
        '
        Me.TryDataBinding(Me.ulbDescOperario, New System.Windows.Forms.Binding("Text", Me.AdvIDOperario, "DescOperario", True))
        Me.ulbDescOperario.Location = New System.Drawing.Point(190, 14)
        Me.ulbDescOperario.Name = "ulbDescOperario"
        Me.ulbDescOperario.Size = New System.Drawing.Size(365, 23)
        Me.ulbDescOperario.TabIndex = 255
        '
        'lblCentroGestion
        '
        Me.lblCentroGestion.Location = New System.Drawing.Point(10, 44)
        Me.lblCentroGestion.Name = "lblCentroGestion"
        Me.lblCentroGestion.Size = New System.Drawing.Size(67, 13)
        Me.lblCentroGestion.TabIndex = 254
        Me.lblCentroGestion.Text = "C. Gestión"
        '
        'cbxCentroGestion
        '
        Me.TryDataBinding(Me.cbxCentroGestion, New System.Windows.Forms.Binding("Value", Me, "IDCentroGestion", True))
        cbxCentroGestion_DesignTimeLayout.LayoutString = resources.GetString("cbxCentroGestion_DesignTimeLayout.LayoutString")
        Me.cbxCentroGestion.DesignTimeLayout = cbxCentroGestion_DesignTimeLayout
        Me.cbxCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxCentroGestion.DisplayMember = "IDCentroGestion"
        Me.cbxCentroGestion.EntityName = "CentroGestion"
        Me.cbxCentroGestion.Location = New System.Drawing.Point(80, 40)
        Me.cbxCentroGestion.Name = "cbxCentroGestion"
        Me.cbxCentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.cbxCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.cbxCentroGestion.SelectedIndex = -1
        Me.cbxCentroGestion.SelectedItem = Nothing
        Me.cbxCentroGestion.Size = New System.Drawing.Size(103, 21)
        Me.cbxCentroGestion.TabIndex = 14
        '
        'AdvIDTrabajo
        '
        Me.TryDataBinding(Me.AdvIDTrabajo, New System.Windows.Forms.Binding("Value", Me, "IDTrabajo", True))
        Me.AdvIDTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTrabajo.DisplayField = "CodTrabajo"
        Me.AdvIDTrabajo.EntityName = "ObraTrabajo"
        Me.AdvIDTrabajo.Location = New System.Drawing.Point(256, 64)
        Me.AdvIDTrabajo.Name = "AdvIDTrabajo"
        Me.AdvIDTrabajo.PrimaryDataFields = "IDTrabajo"
        Me.AdvIDTrabajo.SecondaryDataFields = "IDTrabajo"
        Me.AdvIDTrabajo.Size = New System.Drawing.Size(106, 23)
        Me.AdvIDTrabajo.TabIndex = 17
        '
        'AdvIDObra
        '
        Me.TryDataBinding(Me.AdvIDObra, New System.Windows.Forms.Binding("Value", Me, "IDObra", True))
        Me.AdvIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDObra.DisplayField = "NObra"
        Me.AdvIDObra.EntityName = "obracabecera"
        Me.AdvIDObra.Location = New System.Drawing.Point(80, 64)
        Me.AdvIDObra.Name = "AdvIDObra"
        Me.AdvIDObra.PrimaryDataFields = "IDObra"
        Me.AdvIDObra.SecondaryDataFields = "IDObra"
        Me.AdvIDObra.Size = New System.Drawing.Size(103, 23)
        Me.AdvIDObra.TabIndex = 15
        '
        'lblObra
        '
        Me.lblObra.Location = New System.Drawing.Point(10, 69)
        Me.lblObra.Name = "lblObra"
        Me.lblObra.Size = New System.Drawing.Size(35, 13)
        Me.lblObra.TabIndex = 249
        Me.lblObra.Text = "Obra"
        '
        'lblTrabajo
        '
        Me.lblTrabajo.Location = New System.Drawing.Point(201, 69)
        Me.lblTrabajo.Name = "lblTrabajo"
        Me.lblTrabajo.Size = New System.Drawing.Size(51, 13)
        Me.lblTrabajo.TabIndex = 251
        Me.lblTrabajo.Text = "Trabajo"
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(10, 19)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(66, 13)
        Me.lblOperario.TabIndex = 246
        Me.lblOperario.Text = "Solicitante"
        '
        'AdvIDOperario
        '
        Me.TryDataBinding(Me.AdvIDOperario, New System.Windows.Forms.Binding("Text", Me, "IdOperario", True))
        Me.AdvIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOperario.EntityName = "Operario"
        Me.AdvIDOperario.Location = New System.Drawing.Point(80, 14)
        Me.AdvIDOperario.Name = "AdvIDOperario"
        Me.AdvIDOperario.PrimaryDataFields = "IdOperario"
        Me.AdvIDOperario.SecondaryDataFields = "IDOperario"
        Me.AdvIDOperario.Size = New System.Drawing.Size(103, 23)
        Me.AdvIDOperario.TabIndex = 13
        Me.AdvIDOperario.ViewName = "tbMaestroOperario"
        '
        'lblOrigen
        '
        Me.lblOrigen.Location = New System.Drawing.Point(384, 44)
        Me.lblOrigen.Name = "lblOrigen"
        Me.lblOrigen.Size = New System.Drawing.Size(45, 13)
        Me.lblOrigen.TabIndex = 248
        Me.lblOrigen.Text = "Origen"
        '
        'cbxOrigen
        '
        Me.TryDataBinding(Me.cbxOrigen, New System.Windows.Forms.Binding("Value", Me, "IdOrigenOferta", True))
        cbxOrigen_DesignTimeLayout.LayoutString = resources.GetString("cbxOrigen_DesignTimeLayout.LayoutString")
        Me.cbxOrigen.DesignTimeLayout = cbxOrigen_DesignTimeLayout
        Me.cbxOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.cbxOrigen.DisplayMember = "Text"
        Me.cbxOrigen.Enabled = False
        Me.cbxOrigen.Location = New System.Drawing.Point(447, 40)
        Me.cbxOrigen.Name = "cbxOrigen"
        Me.cbxOrigen.PrimaryDataFields = "IdOrigenOferta"
        Me.cbxOrigen.SecondaryDataFields = "Value"
        Me.cbxOrigen.SelectedIndex = -1
        Me.cbxOrigen.SelectedItem = Nothing
        Me.cbxOrigen.Size = New System.Drawing.Size(106, 21)
        Me.cbxOrigen.TabIndex = 16
        Me.cbxOrigen.ValueMember = "Value"
        '
        'FraFechas
        '
        Me.FraFechas.Controls.Add(Me.lblFechaEntrega)
        Me.FraFechas.Controls.Add(Me.cbxFechaEntrega)
        Me.FraFechas.Controls.Add(Me.lblFechaTopeResp)
        Me.FraFechas.Controls.Add(Me.cbxFechaTopeResp)
        Me.FraFechas.Controls.Add(Me.lblFechaOferta)
        Me.FraFechas.Controls.Add(Me.cbxFechaOferta)
        Me.FraFechas.Controls.Add(Me.lblEstado)
        Me.FraFechas.Controls.Add(Me.cbxEstado)
        Me.FraFechas.Controls.Add(Me.lblFechaEstado)
        Me.FraFechas.Controls.Add(Me.cbxFechaEstado)
        Me.FraFechas.Location = New System.Drawing.Point(4, 37)
        Me.FraFechas.Name = "FraFechas"
        Me.FraFechas.Size = New System.Drawing.Size(212, 152)
        Me.FraFechas.TabIndex = 3
        Me.FraFechas.TabStop = False
        Me.FraFechas.Text = "Fechas"
        '
        'lblFechaEntrega
        '
        Me.lblFechaEntrega.Location = New System.Drawing.Point(9, 119)
        Me.lblFechaEntrega.Name = "lblFechaEntrega"
        Me.lblFechaEntrega.Size = New System.Drawing.Size(88, 13)
        Me.lblFechaEntrega.TabIndex = 258
        Me.lblFechaEntrega.Text = "Fecha Entrega"
        '
        'cbxFechaEntrega
        '
        Me.TryDataBinding(Me.cbxFechaEntrega, New System.Windows.Forms.Binding("BindableValue", Me, "FechaEntrega", True))
        Me.cbxFechaEntrega.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaEntrega.Location = New System.Drawing.Point(97, 118)
        Me.cbxFechaEntrega.Name = "cbxFechaEntrega"
        Me.cbxFechaEntrega.Size = New System.Drawing.Size(106, 21)
        Me.cbxFechaEntrega.TabIndex = 8
        '
        'lblFechaTopeResp
        '
        Me.lblFechaTopeResp.AutoSize = False
        Me.lblFechaTopeResp.Location = New System.Drawing.Point(9, 90)
        Me.lblFechaTopeResp.Name = "lblFechaTopeResp"
        Me.lblFechaTopeResp.Size = New System.Drawing.Size(80, 24)
        Me.lblFechaTopeResp.TabIndex = 256
        Me.lblFechaTopeResp.Text = "Fecha Tope Respuesta"
        '
        'cbxFechaTopeResp
        '
        Me.TryDataBinding(Me.cbxFechaTopeResp, New System.Windows.Forms.Binding("BindableValue", Me, "FechaTopeResp", True))
        Me.cbxFechaTopeResp.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaTopeResp.Location = New System.Drawing.Point(97, 94)
        Me.cbxFechaTopeResp.Name = "cbxFechaTopeResp"
        Me.cbxFechaTopeResp.Size = New System.Drawing.Size(106, 21)
        Me.cbxFechaTopeResp.TabIndex = 7
        '
        'lblFechaOferta
        '
        Me.lblFechaOferta.Location = New System.Drawing.Point(9, 22)
        Me.lblFechaOferta.Name = "lblFechaOferta"
        Me.lblFechaOferta.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaOferta.TabIndex = 252
        Me.lblFechaOferta.Text = "Fecha Oferta"
        '
        'cbxFechaOferta
        '
        Me.TryDataBinding(Me.cbxFechaOferta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaOferta", True))
        Me.cbxFechaOferta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaOferta.Location = New System.Drawing.Point(97, 22)
        Me.cbxFechaOferta.Name = "cbxFechaOferta"
        Me.cbxFechaOferta.Size = New System.Drawing.Size(106, 21)
        Me.cbxFechaOferta.TabIndex = 4
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(9, 46)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 253
        Me.lblEstado.Text = "Estado"
        '
        'cbxEstado
        '
        Me.TryDataBinding(Me.cbxEstado, New System.Windows.Forms.Binding("Value", Me, "Estado", True))
        cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.DisplayMember = "Text"
        Me.cbxEstado.Enabled = False
        Me.cbxEstado.Location = New System.Drawing.Point(97, 46)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.PrimaryDataFields = "Estado"
        Me.cbxEstado.SecondaryDataFields = "Value"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(106, 21)
        Me.cbxEstado.TabIndex = 5
        Me.cbxEstado.ValueMember = "Value"
        '
        'lblFechaEstado
        '
        Me.lblFechaEstado.Location = New System.Drawing.Point(9, 70)
        Me.lblFechaEstado.Name = "lblFechaEstado"
        Me.lblFechaEstado.Size = New System.Drawing.Size(82, 13)
        Me.lblFechaEstado.TabIndex = 254
        Me.lblFechaEstado.Text = "Fecha Estado"
        '
        'cbxFechaEstado
        '
        Me.TryDataBinding(Me.cbxFechaEstado, New System.Windows.Forms.Binding("BindableValue", Me, "FechaEstado", True))
        Me.cbxFechaEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaEstado.Enabled = False
        Me.cbxFechaEstado.Location = New System.Drawing.Point(97, 70)
        Me.cbxFechaEstado.Name = "cbxFechaEstado"
        Me.cbxFechaEstado.Size = New System.Drawing.Size(106, 21)
        Me.cbxFechaEstado.TabIndex = 6
        '
        'FraCondEnvio
        '
        Me.FraCondEnvio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FraCondEnvio.Controls.Add(Me.lblFormaEnvio)
        Me.FraCondEnvio.Controls.Add(Me.ulDescFormaEnvio)
        Me.FraCondEnvio.Controls.Add(Me.AdvIDFormaEnvio)
        Me.FraCondEnvio.Controls.Add(Me.lblCondicionEnvio)
        Me.FraCondEnvio.Controls.Add(Me.ulDescCondicionEnvio)
        Me.FraCondEnvio.Controls.Add(Me.AdvIDCondicionEnvio)
        Me.FraCondEnvio.Location = New System.Drawing.Point(4, 301)
        Me.FraCondEnvio.Name = "FraCondEnvio"
        Me.FraCondEnvio.Size = New System.Drawing.Size(776, 80)
        Me.FraCondEnvio.TabIndex = 22
        Me.FraCondEnvio.TabStop = False
        Me.FraCondEnvio.Text = "Condiciones de Envio"
        '
        'lblFormaEnvio
        '
        Me.lblFormaEnvio.Location = New System.Drawing.Point(8, 29)
        Me.lblFormaEnvio.Name = "lblFormaEnvio"
        Me.lblFormaEnvio.Size = New System.Drawing.Size(78, 13)
        Me.lblFormaEnvio.TabIndex = 120
        Me.lblFormaEnvio.Text = "Forma Envio"
        '
        'ulDescFormaEnvio
        '
        Me.TryDataBinding(Me.ulDescFormaEnvio, New System.Windows.Forms.Binding("Text", Me.AdvIDFormaEnvio, "DescFormaEnvio", True))
        Me.ulDescFormaEnvio.Location = New System.Drawing.Point(200, 24)
        Me.ulDescFormaEnvio.Name = "ulDescFormaEnvio"
        Me.ulDescFormaEnvio.Size = New System.Drawing.Size(572, 23)
        Me.ulDescFormaEnvio.TabIndex = 121
        '
        'AdvIDFormaEnvio
        '
        Me.TryDataBinding(Me.AdvIDFormaEnvio, New System.Windows.Forms.Binding("Text", Me, "IDFormaEnvio", True))
        Me.AdvIDFormaEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDFormaEnvio.EntityName = "FormaEnvio"
        Me.AdvIDFormaEnvio.Location = New System.Drawing.Point(88, 24)
        Me.AdvIDFormaEnvio.Name = "AdvIDFormaEnvio"
        Me.AdvIDFormaEnvio.PrimaryDataFields = "IDFormaEnvio"
        Me.AdvIDFormaEnvio.SecondaryDataFields = "IDFormaEnvio"
        Me.AdvIDFormaEnvio.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDFormaEnvio.TabIndex = 23
        '
        'lblCondicionEnvio
        '
        Me.lblCondicionEnvio.Location = New System.Drawing.Point(8, 55)
        Me.lblCondicionEnvio.Name = "lblCondicionEnvio"
        Me.lblCondicionEnvio.Size = New System.Drawing.Size(76, 13)
        Me.lblCondicionEnvio.TabIndex = 122
        Me.lblCondicionEnvio.Text = "Cond. Envío"
        '
        'ulDescCondicionEnvio
        '
        Me.TryDataBinding(Me.ulDescCondicionEnvio, New System.Windows.Forms.Binding("Text", Me.AdvIDCondicionEnvio, "DescCondicionEnvio", True))
        Me.ulDescCondicionEnvio.Location = New System.Drawing.Point(200, 50)
        Me.ulDescCondicionEnvio.Name = "ulDescCondicionEnvio"
        Me.ulDescCondicionEnvio.Size = New System.Drawing.Size(572, 23)
        Me.ulDescCondicionEnvio.TabIndex = 123
        '
        'AdvIDCondicionEnvio
        '
        Me.TryDataBinding(Me.AdvIDCondicionEnvio, New System.Windows.Forms.Binding("Text", Me, "IDCondicionEnvio", True))
        Me.AdvIDCondicionEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCondicionEnvio.EntityName = "CondicionEnvio"
        Me.AdvIDCondicionEnvio.Location = New System.Drawing.Point(88, 50)
        Me.AdvIDCondicionEnvio.Name = "AdvIDCondicionEnvio"
        Me.AdvIDCondicionEnvio.PrimaryDataFields = "IDCondicionEnvio"
        Me.AdvIDCondicionEnvio.SecondaryDataFields = "IDCondicionEnvio"
        Me.AdvIDCondicionEnvio.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDCondicionEnvio.TabIndex = 24
        '
        'FraCondEconomicas
        '
        Me.FraCondEconomicas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FraCondEconomicas.Controls.Add(Me.lblCondicionPago)
        Me.FraCondEconomicas.Controls.Add(Me.ulDescCondicionPago)
        Me.FraCondEconomicas.Controls.Add(Me.AdvIDCondicionPago)
        Me.FraCondEconomicas.Controls.Add(Me.lblFormaPago)
        Me.FraCondEconomicas.Controls.Add(Me.ulDescFormaPago)
        Me.FraCondEconomicas.Controls.Add(Me.AdvIDFormaPago)
        Me.FraCondEconomicas.Controls.Add(Me.lblDiaPago)
        Me.FraCondEconomicas.Controls.Add(Me.ulDescDiaPago)
        Me.FraCondEconomicas.Controls.Add(Me.AdvIDDiaPago)
        Me.FraCondEconomicas.Location = New System.Drawing.Point(4, 192)
        Me.FraCondEconomicas.Name = "FraCondEconomicas"
        Me.FraCondEconomicas.Size = New System.Drawing.Size(776, 104)
        Me.FraCondEconomicas.TabIndex = 18
        Me.FraCondEconomicas.TabStop = False
        Me.FraCondEconomicas.Text = "Condiciones Económicas"
        '
        'lblCondicionPago
        '
        Me.lblCondicionPago.Location = New System.Drawing.Point(8, 52)
        Me.lblCondicionPago.Name = "lblCondicionPago"
        Me.lblCondicionPago.Size = New System.Drawing.Size(73, 13)
        Me.lblCondicionPago.TabIndex = 125
        Me.lblCondicionPago.Text = "Cond. Pago"
        '
        'ulDescCondicionPago
        '
        Me.TryDataBinding(Me.ulDescCondicionPago, New System.Windows.Forms.Binding("Text", Me.AdvIDCondicionPago, "DescCondicionPago", True))
        Me.ulDescCondicionPago.Location = New System.Drawing.Point(200, 47)
        Me.ulDescCondicionPago.Name = "ulDescCondicionPago"
        Me.ulDescCondicionPago.Size = New System.Drawing.Size(572, 23)
        Me.ulDescCondicionPago.TabIndex = 126
        '
        'AdvIDCondicionPago
        '
        Me.TryDataBinding(Me.AdvIDCondicionPago, New System.Windows.Forms.Binding("Text", Me, "IDCondicionPago", True))
        Me.AdvIDCondicionPago.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCondicionPago.EntityName = "CondicionPago"
        Me.AdvIDCondicionPago.Location = New System.Drawing.Point(88, 47)
        Me.AdvIDCondicionPago.Name = "AdvIDCondicionPago"
        Me.AdvIDCondicionPago.PrimaryDataFields = "IDCondicionPago"
        Me.AdvIDCondicionPago.SecondaryDataFields = "IDCondicionPago"
        Me.AdvIDCondicionPago.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDCondicionPago.TabIndex = 20
        '
        'lblFormaPago
        '
        Me.lblFormaPago.Location = New System.Drawing.Point(8, 26)
        Me.lblFormaPago.Name = "lblFormaPago"
        Me.lblFormaPago.Size = New System.Drawing.Size(75, 13)
        Me.lblFormaPago.TabIndex = 127
        Me.lblFormaPago.Text = "Forma Pago"
        '
        'ulDescFormaPago
        '
        Me.TryDataBinding(Me.ulDescFormaPago, New System.Windows.Forms.Binding("Text", Me.AdvIDFormaPago, "DescFormaPago", True))
        Me.ulDescFormaPago.Location = New System.Drawing.Point(200, 21)
        Me.ulDescFormaPago.Name = "ulDescFormaPago"
        Me.ulDescFormaPago.Size = New System.Drawing.Size(572, 23)
        Me.ulDescFormaPago.TabIndex = 128
        '
        'AdvIDFormaPago
        '
        Me.TryDataBinding(Me.AdvIDFormaPago, New System.Windows.Forms.Binding("Text", Me, "IDFormaPago", True))
        Me.AdvIDFormaPago.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDFormaPago.EntityName = "FormaPago"
        Me.AdvIDFormaPago.Location = New System.Drawing.Point(88, 21)
        Me.AdvIDFormaPago.Name = "AdvIDFormaPago"
        Me.AdvIDFormaPago.PrimaryDataFields = "IDFormaPago"
        Me.AdvIDFormaPago.SecondaryDataFields = "IDFormaPago"
        Me.AdvIDFormaPago.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDFormaPago.TabIndex = 19
        '
        'lblDiaPago
        '
        Me.lblDiaPago.Location = New System.Drawing.Point(8, 78)
        Me.lblDiaPago.Name = "lblDiaPago"
        Me.lblDiaPago.Size = New System.Drawing.Size(58, 13)
        Me.lblDiaPago.TabIndex = 129
        Me.lblDiaPago.Text = "Día Pago"
        '
        'ulDescDiaPago
        '
        Me.TryDataBinding(Me.ulDescDiaPago, New System.Windows.Forms.Binding("Text", Me.AdvIDDiaPago, "DescDiaPago", True))
        Me.ulDescDiaPago.Location = New System.Drawing.Point(200, 73)
        Me.ulDescDiaPago.Name = "ulDescDiaPago"
        Me.ulDescDiaPago.Size = New System.Drawing.Size(572, 23)
        Me.ulDescDiaPago.TabIndex = 130
        '
        'AdvIDDiaPago
        '
        Me.TryDataBinding(Me.AdvIDDiaPago, New System.Windows.Forms.Binding("Text", Me, "IDDiaPago", True))
        Me.AdvIDDiaPago.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDDiaPago.EntityName = "DiaPago"
        Me.AdvIDDiaPago.Location = New System.Drawing.Point(88, 73)
        Me.AdvIDDiaPago.Name = "AdvIDDiaPago"
        Me.AdvIDDiaPago.PrimaryDataFields = "IDDiaPago"
        Me.AdvIDDiaPago.SecondaryDataFields = "IDDiaPago"
        Me.AdvIDDiaPago.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDDiaPago.TabIndex = 21
        '
        'txtDescOferta
        '
        Me.txtDescOferta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.txtDescOferta, New System.Windows.Forms.Binding("Text", Me, "DescOferta", True))
        Me.txtDescOferta.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescOferta.Location = New System.Drawing.Point(212, 8)
        Me.txtDescOferta.Name = "txtDescOferta"
        Me.txtDescOferta.Size = New System.Drawing.Size(380, 21)
        Me.txtDescOferta.TabIndex = 1
        '
        'txtAgrupOferta
        '
        Me.txtAgrupOferta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.txtAgrupOferta, New System.Windows.Forms.Binding("Text", Me, "AgrupadorOferta", True))
        Me.txtAgrupOferta.DisabledBackColor = System.Drawing.Color.White
        Me.txtAgrupOferta.Location = New System.Drawing.Point(688, 8)
        Me.txtAgrupOferta.Name = "txtAgrupOferta"
        Me.txtAgrupOferta.Size = New System.Drawing.Size(90, 21)
        Me.txtAgrupOferta.TabIndex = 2
        '
        'linea1
        '
        Me.linea1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.linea1.Location = New System.Drawing.Point(0, 32)
        Me.linea1.Name = "linea1"
        Me.linea1.Size = New System.Drawing.Size(800, 3)
        Me.linea1.TabIndex = 102
        Me.linea1.TabStop = False
        '
        'lblAgrupOferta
        '
        Me.lblAgrupOferta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAgrupOferta.Location = New System.Drawing.Point(599, 8)
        Me.lblAgrupOferta.Name = "lblAgrupOferta"
        Me.lblAgrupOferta.Size = New System.Drawing.Size(85, 13)
        Me.lblAgrupOferta.TabIndex = 108
        Me.lblAgrupOferta.Text = "Agrup. Oferta"
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(222, 46)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 122
        Me.lblArticulo.Text = "Artículo"
        '
        'ulDescArticulo
        '
        Me.ulDescArticulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.ulDescArticulo, New System.Windows.Forms.Binding("Text", Me.AdvIDArticulo, "DescArticulo", True))
        Me.ulDescArticulo.Location = New System.Drawing.Point(459, 41)
        Me.ulDescArticulo.Name = "ulDescArticulo"
        Me.ulDescArticulo.Size = New System.Drawing.Size(317, 23)
        Me.ulDescArticulo.TabIndex = 123
        '
        'AdvIDArticulo
        '
        Me.TryDataBinding(Me.AdvIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(329, 41)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(128, 23)
        Me.AdvIDArticulo.TabIndex = 9
        Me.AdvIDArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblQOferta
        '
        Me.lblQOferta.Location = New System.Drawing.Point(222, 71)
        Me.lblQOferta.Name = "lblQOferta"
        Me.lblQOferta.Size = New System.Drawing.Size(107, 13)
        Me.lblQOferta.TabIndex = 124
        Me.lblQOferta.Text = "Cant. Ud. Interna"
        '
        'txtQOferta
        '
        Me.TryDataBinding(Me.txtQOferta, New System.Windows.Forms.Binding("Value", Me, "QOferta", True))
        Me.txtQOferta.DisabledBackColor = System.Drawing.Color.White
        Me.txtQOferta.Location = New System.Drawing.Point(329, 67)
        Me.txtQOferta.Name = "txtQOferta"
        Me.txtQOferta.Size = New System.Drawing.Size(83, 21)
        Me.txtQOferta.TabIndex = 10
        '
        'lblUDCompra
        '
        Me.lblUDCompra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUDCompra.Location = New System.Drawing.Point(643, 72)
        Me.lblUDCompra.Name = "lblUDCompra"
        Me.lblUDCompra.Size = New System.Drawing.Size(76, 13)
        Me.lblUDCompra.TabIndex = 125
        Me.lblUDCompra.Text = "Ud. Compra"
        '
        'AdvIDUdCompra
        '
        Me.AdvIDUdCompra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.AdvIDUdCompra, New System.Windows.Forms.Binding("Text", Me, "IDUdCompra", True))
        Me.AdvIDUdCompra.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDUdCompra.EntityName = "UdMedida"
        Me.AdvIDUdCompra.Location = New System.Drawing.Point(719, 67)
        Me.AdvIDUdCompra.Name = "AdvIDUdCompra"
        Me.AdvIDUdCompra.PrimaryDataFields = "IDUdCompra"
        Me.AdvIDUdCompra.SecondaryDataFields = "IDUdMedida"
        Me.AdvIDUdCompra.Size = New System.Drawing.Size(59, 23)
        Me.AdvIDUdCompra.TabIndex = 11
        Me.AdvIDUdCompra.ViewName = "tbMaestroUdMedida"
        '
        'lblIDOferta
        '
        Me.lblIDOferta.Location = New System.Drawing.Point(8, 8)
        Me.lblIDOferta.Name = "lblIDOferta"
        Me.lblIDOferta.Size = New System.Drawing.Size(65, 13)
        Me.lblIDOferta.TabIndex = 129
        Me.lblIDOferta.Text = "Nº. Oferta"
        '
        'txtIDOferta
        '
        Me.TryDataBinding(Me.txtIDOferta, New System.Windows.Forms.Binding("Text", Me, "IdOferta", True))
        Me.txtIDOferta.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDOferta.Location = New System.Drawing.Point(88, 8)
        Me.txtIDOferta.Name = "txtIDOferta"
        Me.txtIDOferta.Size = New System.Drawing.Size(120, 23)
        Me.txtIDOferta.TabIndex = 0
        '
        'MntoOfertaCompra
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 629)
        Me.CreateTransaction = True
        Me.EntityName = "OfertaCabecera"
        Me.Name = "MntoOfertaCompra"
        Me.NavigationFields = "IdOferta"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDOferta})
        Me.ViewName = "frmMntoOfertaCompra"
        DirectCast(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        DirectCast(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        DirectCast(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        DirectCast(Me.TabOfertas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabOfertas.ResumeLayout(False)
        Me.TabPagepicOfertaLinea.ResumeLayout(False)
        DirectCast(Me.GridOfertas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlUltimoProveedor.ResumeLayout(False)
        Me.pnlUltimoProveedor.PerformLayout()
        Me.TabPagepicOfertaEspecificacion.ResumeLayout(False)
        DirectCast(Me.GridEspecificaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicOfertaObservaciones.ResumeLayout(False)
        Me.pnlObservacionesInternas.ResumeLayout(False)
        Me.pnlObservacionesInternas.PerformLayout()
        Me.pnlLblObservacionesInternas.ResumeLayout(False)
        Me.pnlLblObservacionesInternas.PerformLayout()
        Me.pnlObservaciones.ResumeLayout(False)
        Me.pnlObservaciones.PerformLayout()
        Me.pnlLblObservaciones.ResumeLayout(False)
        Me.pnlLblObservaciones.PerformLayout()
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        Me.FraSolicitante.ResumeLayout(False)
        Me.FraSolicitante.PerformLayout()
        DirectCast(Me.cbxCentroGestion, System.ComponentModel.ISupportInitialize).EndInit()
        DirectCast(Me.cbxOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraFechas.ResumeLayout(False)
        Me.FraFechas.PerformLayout()
        DirectCast(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraCondEnvio.ResumeLayout(False)
        Me.FraCondEnvio.PerformLayout()
        Me.FraCondEconomicas.ResumeLayout(False)
        Me.FraCondEconomicas.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
