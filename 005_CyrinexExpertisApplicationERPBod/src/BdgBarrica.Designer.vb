Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgBarrica
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label10 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ctbIDBarrica As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents txtDescBarrica As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ntbCapacidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents advProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cboMadera As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboTostado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboOrigen As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboEstructura As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ntbUtilizadas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label13 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents panelTop As System.Windows.Forms.Panel
    Friend WithEvents panelBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Label12 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UnderLineLabel1 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents UnderLineLabel2 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents UnderLineLabel3 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents UnderLineLabel4 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents UnderLineLabel5 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents cboAñoCompra As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents pnllblTexto As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlTexto As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtTexto As Cyrinex.Expertis.Engine.UI.TextBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cboMadera_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboTostado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboOrigen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboEstructura_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboAñoCompra_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgBarrica))
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label10 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ctbIDBarrica = New Cyrinex.Expertis.Engine.UI.CounterTextBox()
        Me.txtDescBarrica = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ntbCapacidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.advProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.cboMadera = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cboTostado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cboOrigen = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cboEstructura = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ntbUtilizadas = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label13 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.panelTop = New System.Windows.Forms.Panel()
        Me.cboAñoCompra = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.UnderLineLabel5 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.UnderLineLabel4 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.UnderLineLabel3 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.UnderLineLabel2 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.UnderLineLabel1 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.panelBottom = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.pnlTexto = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.pnllblTexto = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.cboMadera, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTostado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEstructura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelTop.SuspendLayout()
        CType(Me.cboAñoCompra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelBottom.SuspendLayout()
        Me.pnlTexto.SuspendLayout()
        Me.pnllblTexto.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(640, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.panelBottom)
        Me.MainPanel.Controls.Add(Me.panelTop)
        Me.MainPanel.Size = New System.Drawing.Size(632, 372)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Barrica"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Capacidad"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Desc. Barrica"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Proveedor"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Año compra"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 132)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Madera"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 157)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Tostado"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 182)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Origen"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 207)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Estructura"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(6, 257)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Utilizadas"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 232)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Lote Compra"
        '
        'ctbIDBarrica
        '
        Me.TryDataBinding(Me.ctbIDBarrica, New System.Windows.Forms.Binding("Text", Me, "IDBarrica", True))
        Me.ctbIDBarrica.DisabledBackColor = System.Drawing.Color.White
        Me.ctbIDBarrica.Location = New System.Drawing.Point(90, 7)
        Me.ctbIDBarrica.Name = "ctbIDBarrica"
        Me.ctbIDBarrica.Size = New System.Drawing.Size(129, 23)
        Me.ctbIDBarrica.TabIndex = 0
        '
        'txtDescBarrica
        '
        Me.txtDescBarrica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.txtDescBarrica, New System.Windows.Forms.Binding("Text", Me, "DescBarrica", True))
        Me.txtDescBarrica.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescBarrica.Location = New System.Drawing.Point(90, 32)
        Me.txtDescBarrica.Name = "txtDescBarrica"
        Me.txtDescBarrica.Size = New System.Drawing.Size(536, 21)
        Me.txtDescBarrica.TabIndex = 1
        '
        'ntbCapacidad
        '
        Me.TryDataBinding(Me.ntbCapacidad, New System.Windows.Forms.Binding("Value", Me, "Capacidad", True))
        Me.ntbCapacidad.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCapacidad.Location = New System.Drawing.Point(90, 57)
        Me.ntbCapacidad.Name = "ntbCapacidad"
        Me.ntbCapacidad.Size = New System.Drawing.Size(107, 21)
        Me.ntbCapacidad.TabIndex = 2
        '
        'advProveedor
        '
        Me.TryDataBinding(Me.advProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor", True))
        Me.advProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advProveedor.EntityName = "Proveedor"
        Me.advProveedor.Location = New System.Drawing.Point(90, 82)
        Me.advProveedor.Name = "advProveedor"
        Me.advProveedor.PrimaryDataFields = "IDProveedor"
        Me.advProveedor.SecondaryDataFields = "IDProveedor"
        Me.advProveedor.Size = New System.Drawing.Size(107, 23)
        Me.advProveedor.TabIndex = 3
        '
        'cboMadera
        '
        Me.TryDataBinding(Me.cboMadera, New System.Windows.Forms.Binding("Value", Me, "IDMadera", True))
        cboMadera_DesignTimeLayout.LayoutString = resources.GetString("cboMadera_DesignTimeLayout.LayoutString")
        Me.cboMadera.DesignTimeLayout = cboMadera_DesignTimeLayout
        Me.cboMadera.DisabledBackColor = System.Drawing.Color.White
        Me.cboMadera.DisplayMember = "IDMadera"
        Me.cboMadera.EntityName = "BdgMadera"
        Me.cboMadera.Location = New System.Drawing.Point(90, 132)
        Me.cboMadera.Name = "cboMadera"
        Me.cboMadera.PrimaryDataFields = "IDMadera"
        Me.cboMadera.SecondaryDataFields = "IDMadera"
        Me.cboMadera.SelectedIndex = -1
        Me.cboMadera.SelectedItem = Nothing
        Me.cboMadera.Size = New System.Drawing.Size(107, 21)
        Me.cboMadera.TabIndex = 5
        Me.cboMadera.ValueMember = "IDMadera"
        '
        'cboTostado
        '
        Me.TryDataBinding(Me.cboTostado, New System.Windows.Forms.Binding("Value", Me, "IDTostado", True))
        cboTostado_DesignTimeLayout.LayoutString = resources.GetString("cboTostado_DesignTimeLayout.LayoutString")
        Me.cboTostado.DesignTimeLayout = cboTostado_DesignTimeLayout
        Me.cboTostado.DisabledBackColor = System.Drawing.Color.White
        Me.cboTostado.DisplayMember = "DescTostado"
        Me.cboTostado.EntityName = "BdgTostado"
        Me.cboTostado.Location = New System.Drawing.Point(90, 157)
        Me.cboTostado.Name = "cboTostado"
        Me.cboTostado.PrimaryDataFields = "IDTostado"
        Me.cboTostado.SecondaryDataFields = "IDTostado"
        Me.cboTostado.SelectedIndex = -1
        Me.cboTostado.SelectedItem = Nothing
        Me.cboTostado.Size = New System.Drawing.Size(107, 21)
        Me.cboTostado.TabIndex = 6
        Me.cboTostado.ValueMember = "IDTostado"
        '
        'cboOrigen
        '
        Me.TryDataBinding(Me.cboOrigen, New System.Windows.Forms.Binding("Value", Me, "IDOrigen", True))
        cboOrigen_DesignTimeLayout.LayoutString = resources.GetString("cboOrigen_DesignTimeLayout.LayoutString")
        Me.cboOrigen.DesignTimeLayout = cboOrigen_DesignTimeLayout
        Me.cboOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.cboOrigen.DisplayMember = "IDOrigen"
        Me.cboOrigen.EntityName = "BdgOrigenBarrica"
        Me.cboOrigen.Location = New System.Drawing.Point(90, 182)
        Me.cboOrigen.Name = "cboOrigen"
        Me.cboOrigen.PrimaryDataFields = "IDOrigen"
        Me.cboOrigen.SecondaryDataFields = "IDOrigen"
        Me.cboOrigen.SelectedIndex = -1
        Me.cboOrigen.SelectedItem = Nothing
        Me.cboOrigen.Size = New System.Drawing.Size(107, 21)
        Me.cboOrigen.TabIndex = 7
        Me.cboOrigen.ValueMember = "IDOrigen"
        '
        'cboEstructura
        '
        Me.TryDataBinding(Me.cboEstructura, New System.Windows.Forms.Binding("Value", Me, "IDEstructura", True))
        cboEstructura_DesignTimeLayout.LayoutString = resources.GetString("cboEstructura_DesignTimeLayout.LayoutString")
        Me.cboEstructura.DesignTimeLayout = cboEstructura_DesignTimeLayout
        Me.cboEstructura.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstructura.DisplayMember = "IDEstructura"
        Me.cboEstructura.EntityName = "BdgEstructuraBarrica"
        Me.cboEstructura.Location = New System.Drawing.Point(90, 207)
        Me.cboEstructura.Name = "cboEstructura"
        Me.cboEstructura.PrimaryDataFields = "IDEstructura"
        Me.cboEstructura.SecondaryDataFields = "IDEstructura"
        Me.cboEstructura.SelectedIndex = -1
        Me.cboEstructura.SelectedItem = Nothing
        Me.cboEstructura.Size = New System.Drawing.Size(107, 21)
        Me.cboEstructura.TabIndex = 8
        Me.cboEstructura.ValueMember = "IDEstructura"
        '
        'txtLote
        '
        Me.TryDataBinding(Me.txtLote, New System.Windows.Forms.Binding("Text", Me, "Lote", True))
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Location = New System.Drawing.Point(90, 232)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(236, 21)
        Me.txtLote.TabIndex = 9
        '
        'ntbUtilizadas
        '
        Me.TryDataBinding(Me.ntbUtilizadas, New System.Windows.Forms.Binding("Value", Me, "Utilizadas", True))
        Me.ntbUtilizadas.DisabledBackColor = System.Drawing.Color.White
        Me.ntbUtilizadas.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.ntbUtilizadas.Location = New System.Drawing.Point(90, 257)
        Me.ntbUtilizadas.Name = "ntbUtilizadas"
        Me.ntbUtilizadas.Size = New System.Drawing.Size(107, 21)
        Me.ntbUtilizadas.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(204, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 13)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "(Litros)"
        '
        'panelTop
        '
        Me.panelTop.Controls.Add(Me.cboAñoCompra)
        Me.panelTop.Controls.Add(Me.UnderLineLabel5)
        Me.panelTop.Controls.Add(Me.UnderLineLabel4)
        Me.panelTop.Controls.Add(Me.UnderLineLabel3)
        Me.panelTop.Controls.Add(Me.UnderLineLabel2)
        Me.panelTop.Controls.Add(Me.UnderLineLabel1)
        Me.panelTop.Controls.Add(Me.advProveedor)
        Me.panelTop.Controls.Add(Me.Label9)
        Me.panelTop.Controls.Add(Me.Label8)
        Me.panelTop.Controls.Add(Me.Label7)
        Me.panelTop.Controls.Add(Me.cboMadera)
        Me.panelTop.Controls.Add(Me.Label5)
        Me.panelTop.Controls.Add(Me.Label4)
        Me.panelTop.Controls.Add(Me.txtLote)
        Me.panelTop.Controls.Add(Me.cboTostado)
        Me.panelTop.Controls.Add(Me.Label2)
        Me.panelTop.Controls.Add(Me.Label1)
        Me.panelTop.Controls.Add(Me.cboOrigen)
        Me.panelTop.Controls.Add(Me.cboEstructura)
        Me.panelTop.Controls.Add(Me.Label10)
        Me.panelTop.Controls.Add(Me.ntbUtilizadas)
        Me.panelTop.Controls.Add(Me.Label11)
        Me.panelTop.Controls.Add(Me.Label13)
        Me.panelTop.Controls.Add(Me.Label3)
        Me.panelTop.Controls.Add(Me.ctbIDBarrica)
        Me.panelTop.Controls.Add(Me.txtDescBarrica)
        Me.panelTop.Controls.Add(Me.ntbCapacidad)
        Me.panelTop.Controls.Add(Me.Label6)
        Me.panelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelTop.Location = New System.Drawing.Point(0, 0)
        Me.panelTop.Name = "panelTop"
        Me.panelTop.Size = New System.Drawing.Size(632, 283)
        Me.panelTop.TabIndex = 24
        '
        'cboAñoCompra
        '
        Me.TryDataBinding(Me.cboAñoCompra, New System.Windows.Forms.Binding("Value", Me, "AñoCompra", True))
        cboAñoCompra_DesignTimeLayout.LayoutString = resources.GetString("cboAñoCompra_DesignTimeLayout.LayoutString")
        Me.cboAñoCompra.DesignTimeLayout = cboAñoCompra_DesignTimeLayout
        Me.cboAñoCompra.DisabledBackColor = System.Drawing.Color.White
        Me.cboAñoCompra.DisplayMember = "Año"
        Me.cboAñoCompra.Location = New System.Drawing.Point(90, 107)
        Me.cboAñoCompra.MaxLength = 4
        Me.cboAñoCompra.Name = "cboAñoCompra"
        Me.cboAñoCompra.SelectedIndex = -1
        Me.cboAñoCompra.SelectedItem = Nothing
        Me.cboAñoCompra.Size = New System.Drawing.Size(107, 21)
        Me.cboAñoCompra.TabIndex = 4
        Me.cboAñoCompra.ValueMember = "Año"
        '
        'UnderLineLabel5
        '
        Me.UnderLineLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.UnderLineLabel5, New System.Windows.Forms.Binding("Text", Me.cboEstructura, "DescEstructura", True))
        Me.UnderLineLabel5.Location = New System.Drawing.Point(202, 207)
        Me.UnderLineLabel5.Name = "UnderLineLabel5"
        Me.UnderLineLabel5.Size = New System.Drawing.Size(422, 21)
        Me.UnderLineLabel5.TabIndex = 28
        Me.UnderLineLabel5.UseMnemonic = False
        '
        'UnderLineLabel4
        '
        Me.UnderLineLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.UnderLineLabel4, New System.Windows.Forms.Binding("Text", Me.cboOrigen, "DescOrigen", True))
        Me.UnderLineLabel4.Location = New System.Drawing.Point(202, 182)
        Me.UnderLineLabel4.Name = "UnderLineLabel4"
        Me.UnderLineLabel4.Size = New System.Drawing.Size(422, 21)
        Me.UnderLineLabel4.TabIndex = 27
        Me.UnderLineLabel4.UseMnemonic = False
        '
        'UnderLineLabel3
        '
        Me.UnderLineLabel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.UnderLineLabel3, New System.Windows.Forms.Binding("Text", Me.cboTostado, "DescTostado", True))
        Me.UnderLineLabel3.Location = New System.Drawing.Point(202, 157)
        Me.UnderLineLabel3.Name = "UnderLineLabel3"
        Me.UnderLineLabel3.Size = New System.Drawing.Size(422, 21)
        Me.UnderLineLabel3.TabIndex = 26
        Me.UnderLineLabel3.UseMnemonic = False
        '
        'UnderLineLabel2
        '
        Me.UnderLineLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.UnderLineLabel2, New System.Windows.Forms.Binding("Text", Me.cboMadera, "DescMadera", True))
        Me.UnderLineLabel2.Location = New System.Drawing.Point(202, 132)
        Me.UnderLineLabel2.Name = "UnderLineLabel2"
        Me.UnderLineLabel2.Size = New System.Drawing.Size(422, 21)
        Me.UnderLineLabel2.TabIndex = 25
        Me.UnderLineLabel2.UseMnemonic = False
        '
        'UnderLineLabel1
        '
        Me.UnderLineLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.UnderLineLabel1, New System.Windows.Forms.Binding("Text", Me.advProveedor, "DescProveedor", True))
        Me.UnderLineLabel1.Location = New System.Drawing.Point(202, 82)
        Me.UnderLineLabel1.Name = "UnderLineLabel1"
        Me.UnderLineLabel1.Size = New System.Drawing.Size(422, 21)
        Me.UnderLineLabel1.TabIndex = 24
        Me.UnderLineLabel1.UseMnemonic = False
        '
        'panelBottom
        '
        Me.panelBottom.Controls.Add(Me.pnlTexto)
        Me.panelBottom.Controls.Add(Me.pnllblTexto)
        Me.panelBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelBottom.Location = New System.Drawing.Point(0, 283)
        Me.panelBottom.Name = "panelBottom"
        Me.panelBottom.Size = New System.Drawing.Size(632, 89)
        Me.panelBottom.TabIndex = 26
        '
        'pnlTexto
        '
        Me.pnlTexto.Controls.Add(Me.txtTexto)
        Me.pnlTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTexto.Location = New System.Drawing.Point(0, 27)
        Me.pnlTexto.Name = "pnlTexto"
        Me.pnlTexto.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.pnlTexto.Size = New System.Drawing.Size(632, 62)
        Me.pnlTexto.TabIndex = 13
        '
        'txtTexto
        '
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.txtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTexto.Location = New System.Drawing.Point(5, 0)
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(622, 57)
        Me.txtTexto.TabIndex = 14
        '
        'pnllblTexto
        '
        Me.pnllblTexto.Controls.Add(Me.Label12)
        Me.pnllblTexto.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnllblTexto.Location = New System.Drawing.Point(0, 0)
        Me.pnllblTexto.Name = "pnllblTexto"
        Me.pnllblTexto.Size = New System.Drawing.Size(632, 27)
        Me.pnllblTexto.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(2, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Observaciones"
        '
        'BdgBarrica
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(640, 445)
        Me.EntityName = "BdgBarrica"
        Me.Name = "BdgBarrica"
        Me.NavigationFields = "IDBarrica"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.ctbIDBarrica})
        Me.ViewName = "tbBdgBarrica"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.cboMadera, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTostado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEstructura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelTop.ResumeLayout(False)
        Me.panelTop.PerformLayout()
        CType(Me.cboAñoCompra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelBottom.ResumeLayout(False)
        Me.pnlTexto.ResumeLayout(False)
        Me.pnlTexto.PerformLayout()
        Me.pnllblTexto.ResumeLayout(False)
        Me.pnllblTexto.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
