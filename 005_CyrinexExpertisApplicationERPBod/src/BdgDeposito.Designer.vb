<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgDeposito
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

    Friend WithEvents lblIDDeposito As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents IDDeposito As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents TxtDescDeposito As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents BdgVinoOrigen1 As Cyrinex.Expertis.Application.ERP.Bodega.BdgOrigenVino
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Capacidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Ocupacion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TipoDeposito As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents SinLimite As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents TieneSub As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents MultiplesVinos As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CapacidadKg As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents frmBarricas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Base As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Altura As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Disposicion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents IDNave As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents BarrPnl As System.Windows.Forms.Panel
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Llenado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents NBars As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents IDUDMedida As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Orientacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents NoTrazar As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents NoRepresentar As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ULblDescUDMedida As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescNave As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescActivo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents SplMain As System.Windows.Forms.SplitContainer
    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents frameDeposito As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameCapacidad As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameOcupacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ULblDescUDMedidaOcup As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents frameGMAO As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameCoste As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents frameTrazabilidad As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraBotelleros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkRequerirJaulones As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblCima As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Cima As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents UsarBarricaComoLote As Cyrinex.Expertis.Engine.UI.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TipoDeposito_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Orientacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgDeposito))
        Dim Llenado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Disposicion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.lblIDDeposito = New Cyrinex.Expertis.Engine.UI.Label()
        Me.IDDeposito = New Cyrinex.Expertis.Engine.UI.CounterTextBox()
        Me.TxtDescDeposito = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.Capacidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Ocupacion = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.TipoDeposito = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.IDNave = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ULblDescNave = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.SinLimite = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.TieneSub = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.MultiplesVinos = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CapacidadKg = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.frmBarricas = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblCima = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Cima = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Orientacion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.NBars = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Llenado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.BarrPnl = New System.Windows.Forms.Panel()
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Disposicion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Altura = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Base = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.UsarBarricaComoLote = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.IDUDMedida = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ULblDescUDMedida = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ULblDescUDMedidaOcup = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.NoTrazar = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.NoRepresentar = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ULblDescActivo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.LblActivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.SplMain = New System.Windows.Forms.SplitContainer()
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FraBotelleros = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.chkRequerirJaulones = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.frameTrazabilidad = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.frameGMAO = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.frameCoste = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.frameOcupacion = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.frameCapacidad = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.frameDeposito = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.BdgVinoOrigen1 = New Cyrinex.Expertis.Application.ERP.Bodega.BdgOrigenVino()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.TipoDeposito, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmBarricas.SuspendLayout()
        CType(Me.Orientacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Llenado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Disposicion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplMain.Panel1.SuspendLayout()
        Me.SplMain.Panel2.SuspendLayout()
        Me.SplMain.SuspendLayout()
        Me.PnlCabecera.SuspendLayout()
        Me.FraBotelleros.SuspendLayout()
        Me.frameTrazabilidad.SuspendLayout()
        Me.frameGMAO.SuspendLayout()
        Me.frameCoste.SuspendLayout()
        Me.frameOcupacion.SuspendLayout()
        Me.frameCapacidad.SuspendLayout()
        Me.frameDeposito.SuspendLayout()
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
        Me.MainPanel.Controls.Add(Me.SplMain)
        Me.MainPanel.Size = New System.Drawing.Size(793, 663)
        '
        'lblIDDeposito
        '
        Me.lblIDDeposito.Location = New System.Drawing.Point(7, 21)
        Me.lblIDDeposito.Name = "lblIDDeposito"
        Me.lblIDDeposito.Size = New System.Drawing.Size(57, 13)
        Me.lblIDDeposito.TabIndex = 0
        Me.lblIDDeposito.Text = "Depósito"
        '
        'IDDeposito
        '
        Me.TryDataBinding(Me.IDDeposito, New System.Windows.Forms.Binding("Text", Me, "IDDeposito", True))
        Me.IDDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.IDDeposito.Location = New System.Drawing.Point(96, 16)
        Me.IDDeposito.Name = "IDDeposito"
        Me.IDDeposito.Size = New System.Drawing.Size(120, 23)
        Me.IDDeposito.TabIndex = 1
        '
        'TxtDescDeposito
        '
        Me.TryDataBinding(Me.TxtDescDeposito, New System.Windows.Forms.Binding("Text", Me, "DescDeposito", True))
        Me.TxtDescDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescDeposito.Location = New System.Drawing.Point(222, 17)
        Me.TxtDescDeposito.Name = "TxtDescDeposito"
        Me.TxtDescDeposito.Size = New System.Drawing.Size(303, 21)
        Me.TxtDescDeposito.TabIndex = 2
        '
        'Capacidad
        '
        Me.TryDataBinding(Me.Capacidad, New System.Windows.Forms.Binding("Value", Me, "Capacidad", True))
        Me.Capacidad.DisabledBackColor = System.Drawing.Color.White
        Me.Capacidad.Location = New System.Drawing.Point(17, 65)
        Me.Capacidad.Name = "Capacidad"
        Me.Capacidad.Size = New System.Drawing.Size(73, 21)
        Me.Capacidad.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(289, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Capacidad para Operaciones y Entradas de Vino:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Ocupación"
        '
        'Ocupacion
        '
        Me.TryDataBinding(Me.Ocupacion, New System.Windows.Forms.Binding("Value", Me, "Ocupacion", True))
        Me.Ocupacion.DisabledBackColor = System.Drawing.Color.White
        Me.Ocupacion.Location = New System.Drawing.Point(96, 16)
        Me.Ocupacion.Name = "Ocupacion"
        Me.Ocupacion.ReadOnly = True
        Me.Ocupacion.Size = New System.Drawing.Size(120, 21)
        Me.Ocupacion.TabIndex = 9
        '
        'TipoDeposito
        '
        Me.TipoDeposito.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.TipoDeposito, New System.Windows.Forms.Binding("Value", Me, "TipoDeposito", True))
        TipoDeposito_DesignTimeLayout.LayoutString = resources.GetString("TipoDeposito_DesignTimeLayout.LayoutString")
        Me.TipoDeposito.DesignTimeLayout = TipoDeposito_DesignTimeLayout
        Me.TipoDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.TipoDeposito.Location = New System.Drawing.Point(96, 46)
        Me.TipoDeposito.Name = "TipoDeposito"
        Me.TipoDeposito.SelectedIndex = -1
        Me.TipoDeposito.SelectedItem = Nothing
        Me.TipoDeposito.Size = New System.Drawing.Size(120, 21)
        Me.TipoDeposito.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(7, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Tipo Depósito"
        '
        'IDNave
        '
        Me.TryDataBinding(Me.IDNave, New System.Windows.Forms.Binding("Value", Me, "IDNave", True))
        Me.IDNave.DisabledBackColor = System.Drawing.Color.White
        Me.IDNave.EntityName = "BdgNave"
        Me.IDNave.Location = New System.Drawing.Point(96, 16)
        Me.IDNave.Name = "IDNave"
        Me.IDNave.PrimaryDataFields = "IDNave"
        Me.IDNave.SecondaryDataFields = "IDNave"
        Me.IDNave.Size = New System.Drawing.Size(120, 23)
        Me.IDNave.TabIndex = 11
        '
        'ULblDescNave
        '
        Me.TryDataBinding(Me.ULblDescNave, New System.Windows.Forms.Binding("Text", Me.IDNave, "DescNave", True))
        Me.ULblDescNave.Location = New System.Drawing.Point(219, 16)
        Me.ULblDescNave.Name = "ULblDescNave"
        Me.ULblDescNave.Size = New System.Drawing.Size(306, 23)
        Me.ULblDescNave.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(7, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Nave"
        '
        'SinLimite
        '
        Me.TryDataBinding(Me.SinLimite, New System.Windows.Forms.Binding("BindableValue", Me, "SinLimite", True))
        Me.SinLimite.Location = New System.Drawing.Point(7, 17)
        Me.SinLimite.Name = "SinLimite"
        Me.SinLimite.Size = New System.Drawing.Size(80, 24)
        Me.SinLimite.TabIndex = 7
        Me.SinLimite.Text = "Sin Límite"
        '
        'TieneSub
        '
        Me.TryDataBinding(Me.TieneSub, New System.Windows.Forms.Binding("BindableValue", Me, "TieneSub", True))
        Me.TieneSub.Location = New System.Drawing.Point(389, 17)
        Me.TieneSub.Name = "TieneSub"
        Me.TieneSub.Size = New System.Drawing.Size(136, 24)
        Me.TieneSub.TabIndex = 10
        Me.TieneSub.Text = "Tiene Subdepósitos"
        Me.TieneSub.Visible = False
        '
        'MultiplesVinos
        '
        Me.TryDataBinding(Me.MultiplesVinos, New System.Windows.Forms.Binding("BindableValue", Me, "MultiplesVinos", True))
        Me.MultiplesVinos.Location = New System.Drawing.Point(222, 46)
        Me.MultiplesVinos.Name = "MultiplesVinos"
        Me.MultiplesVinos.Size = New System.Drawing.Size(104, 24)
        Me.MultiplesVinos.TabIndex = 4
        Me.MultiplesVinos.Text = "Múltiples Vinos"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(7, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(247, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Capacidad en Kgs. para Entradas de Uva:"
        '
        'CapacidadKg
        '
        Me.TryDataBinding(Me.CapacidadKg, New System.Windows.Forms.Binding("Value", Me, "CapacidadKg", True))
        Me.CapacidadKg.DisabledBackColor = System.Drawing.Color.White
        Me.CapacidadKg.Location = New System.Drawing.Point(17, 113)
        Me.CapacidadKg.Name = "CapacidadKg"
        Me.CapacidadKg.Size = New System.Drawing.Size(73, 21)
        Me.CapacidadKg.TabIndex = 8
        '
        'frmBarricas
        '
        Me.frmBarricas.Controls.Add(Me.lblCima)
        Me.frmBarricas.Controls.Add(Me.Cima)
        Me.frmBarricas.Controls.Add(Me.Label11)
        Me.frmBarricas.Controls.Add(Me.Orientacion)
        Me.frmBarricas.Controls.Add(Me.NBars)
        Me.frmBarricas.Controls.Add(Me.Label9)
        Me.frmBarricas.Controls.Add(Me.Llenado)
        Me.frmBarricas.Controls.Add(Me.BarrPnl)
        Me.frmBarricas.Controls.Add(Me.Label8)
        Me.frmBarricas.Controls.Add(Me.Disposicion)
        Me.frmBarricas.Controls.Add(Me.Label7)
        Me.frmBarricas.Controls.Add(Me.Altura)
        Me.frmBarricas.Controls.Add(Me.Label6)
        Me.frmBarricas.Controls.Add(Me.Base)
        Me.frmBarricas.Controls.Add(Me.UsarBarricaComoLote)
        Me.frmBarricas.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmBarricas.Location = New System.Drawing.Point(0, 384)
        Me.frmBarricas.Name = "frmBarricas"
        Me.frmBarricas.Size = New System.Drawing.Size(531, 136)
        Me.frmBarricas.TabIndex = 15
        Me.frmBarricas.TabStop = False
        Me.frmBarricas.Text = "Barricas"
        '
        'lblCima
        '
        Me.lblCima.Location = New System.Drawing.Point(8, 84)
        Me.lblCima.Name = "lblCima"
        Me.lblCima.Size = New System.Drawing.Size(37, 13)
        Me.lblCima.TabIndex = 2
        Me.lblCima.Text = "Cima"
        '
        'Cima
        '
        Me.TryDataBinding(Me.Cima, New System.Windows.Forms.Binding("Value", Me, "Cima", True))
        Me.Cima.DecimalDigits = 0
        Me.Cima.DisabledBackColor = System.Drawing.Color.White
        Me.Cima.Location = New System.Drawing.Point(64, 80)
        Me.Cima.Name = "Cima"
        Me.Cima.Size = New System.Drawing.Size(56, 21)
        Me.Cima.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(136, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Orientación"
        '
        'Orientacion
        '
        Me.Orientacion.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.Orientacion, New System.Windows.Forms.Binding("Value", Me, "Orientacion", True))
        Orientacion_DesignTimeLayout.LayoutString = resources.GetString("Orientacion_DesignTimeLayout.LayoutString")
        Me.Orientacion.DesignTimeLayout = Orientacion_DesignTimeLayout
        Me.Orientacion.DisabledBackColor = System.Drawing.Color.White
        Me.Orientacion.Location = New System.Drawing.Point(216, 80)
        Me.Orientacion.Name = "Orientacion"
        Me.Orientacion.SelectedIndex = -1
        Me.Orientacion.SelectedItem = Nothing
        Me.Orientacion.Size = New System.Drawing.Size(96, 21)
        Me.Orientacion.TabIndex = 21
        '
        'NBars
        '
        Me.NBars.ForeColor = System.Drawing.Color.FromArgb(96, 96, 80)
        Me.NBars.Location = New System.Drawing.Point(320, 16)
        Me.NBars.Name = "NBars"
        Me.NBars.Size = New System.Drawing.Size(32, 16)
        Me.NBars.TabIndex = 18
        Me.NBars.Text = "0"
        Me.NBars.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(136, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Llenado"
        '
        'Llenado
        '
        Me.Llenado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.Llenado, New System.Windows.Forms.Binding("Value", Me, "Llenado", True))
        Llenado_DesignTimeLayout.LayoutString = resources.GetString("Llenado_DesignTimeLayout.LayoutString")
        Me.Llenado.DesignTimeLayout = Llenado_DesignTimeLayout
        Me.Llenado.DisabledBackColor = System.Drawing.Color.White
        Me.Llenado.Location = New System.Drawing.Point(216, 48)
        Me.Llenado.Name = "Llenado"
        Me.Llenado.SelectedIndex = -1
        Me.Llenado.SelectedItem = Nothing
        Me.Llenado.Size = New System.Drawing.Size(96, 21)
        Me.Llenado.TabIndex = 20
        '
        'BarrPnl
        '
        Me.BarrPnl.Enabled = False
        Me.BarrPnl.Location = New System.Drawing.Point(320, 32)
        Me.BarrPnl.Name = "BarrPnl"
        Me.BarrPnl.Size = New System.Drawing.Size(40, 40)
        Me.BarrPnl.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(136, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Disposición"
        '
        'Disposicion
        '
        Me.Disposicion.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.Disposicion, New System.Windows.Forms.Binding("Value", Me, "Disposicion", True))
        Disposicion_DesignTimeLayout.LayoutString = resources.GetString("Disposicion_DesignTimeLayout.LayoutString")
        Me.Disposicion.DesignTimeLayout = Disposicion_DesignTimeLayout
        Me.Disposicion.DisabledBackColor = System.Drawing.Color.White
        Me.Disposicion.Location = New System.Drawing.Point(216, 16)
        Me.Disposicion.Name = "Disposicion"
        Me.Disposicion.SelectedIndex = -1
        Me.Disposicion.SelectedItem = Nothing
        Me.Disposicion.Size = New System.Drawing.Size(96, 21)
        Me.Disposicion.TabIndex = 19
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Altura"
        '
        'Altura
        '
        Me.TryDataBinding(Me.Altura, New System.Windows.Forms.Binding("Value", Me, "Altura", True))
        Me.Altura.DecimalDigits = 0
        Me.Altura.DisabledBackColor = System.Drawing.Color.White
        Me.Altura.Location = New System.Drawing.Point(64, 48)
        Me.Altura.Name = "Altura"
        Me.Altura.Size = New System.Drawing.Size(56, 21)
        Me.Altura.TabIndex = 17
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Base"
        '
        'Base
        '
        Me.TryDataBinding(Me.Base, New System.Windows.Forms.Binding("Value", Me, "Base", True))
        Me.Base.DecimalDigits = 0
        Me.Base.DisabledBackColor = System.Drawing.Color.White
        Me.Base.Location = New System.Drawing.Point(64, 16)
        Me.Base.Name = "Base"
        Me.Base.Size = New System.Drawing.Size(56, 21)
        Me.Base.TabIndex = 16
        '
        'UsarBarricaComoLote
        '
        Me.TryDataBinding(Me.UsarBarricaComoLote, New System.Windows.Forms.Binding("BindableValue", Me, "UsarBarricaComoLote", True))
        Me.UsarBarricaComoLote.Location = New System.Drawing.Point(8, 112)
        Me.UsarBarricaComoLote.Name = "UsarBarricaComoLote"
        Me.UsarBarricaComoLote.Size = New System.Drawing.Size(336, 24)
        Me.UsarBarricaComoLote.TabIndex = 22
        Me.UsarBarricaComoLote.Text = "Usar Tipo de Barrica como Lote del Vino"
        '
        'IDUDMedida
        '
        Me.TryDataBinding(Me.IDUDMedida, New System.Windows.Forms.Binding("Value", Me, "IDUDMedida", True))
        Me.IDUDMedida.DisabledBackColor = System.Drawing.Color.White
        Me.IDUDMedida.EntityName = "UDMedida"
        Me.IDUDMedida.Location = New System.Drawing.Point(96, 64)
        Me.IDUDMedida.Name = "IDUDMedida"
        Me.IDUDMedida.PrimaryDataFields = "IDUDMedida"
        Me.IDUDMedida.SecondaryDataFields = "IDUDMedida"
        Me.IDUDMedida.Size = New System.Drawing.Size(61, 23)
        Me.IDUDMedida.TabIndex = 6
        '
        'ULblDescUDMedida
        '
        Me.TryDataBinding(Me.ULblDescUDMedida, New System.Windows.Forms.Binding("Text", Me.IDUDMedida, "DescUDMedida", True))
        Me.ULblDescUDMedida.Location = New System.Drawing.Point(163, 65)
        Me.ULblDescUDMedida.Name = "ULblDescUDMedida"
        Me.ULblDescUDMedida.Size = New System.Drawing.Size(362, 21)
        Me.ULblDescUDMedida.TabIndex = 21
        '
        'ULblDescUDMedidaOcup
        '
        Me.TryDataBinding(Me.ULblDescUDMedidaOcup, New System.Windows.Forms.Binding("Text", Me.IDUDMedida, "DescUDMedida", True))
        Me.ULblDescUDMedidaOcup.Location = New System.Drawing.Point(219, 16)
        Me.ULblDescUDMedidaOcup.Name = "ULblDescUDMedidaOcup"
        Me.ULblDescUDMedidaOcup.Size = New System.Drawing.Size(306, 21)
        Me.ULblDescUDMedidaOcup.TabIndex = 22
        '
        'NoTrazar
        '
        Me.TryDataBinding(Me.NoTrazar, New System.Windows.Forms.Binding("BindableValue", Me, "NoTrazar", True))
        Me.NoTrazar.Location = New System.Drawing.Point(7, 15)
        Me.NoTrazar.Name = "NoTrazar"
        Me.NoTrazar.Size = New System.Drawing.Size(81, 24)
        Me.NoTrazar.TabIndex = 13
        Me.NoTrazar.Text = "No Trazar"
        '
        'NoRepresentar
        '
        Me.TryDataBinding(Me.NoRepresentar, New System.Windows.Forms.Binding("BindableValue", Me, "NoRepresentar", True))
        Me.NoRepresentar.Location = New System.Drawing.Point(96, 15)
        Me.NoRepresentar.Name = "NoRepresentar"
        Me.NoRepresentar.Size = New System.Drawing.Size(112, 24)
        Me.NoRepresentar.TabIndex = 14
        Me.NoRepresentar.Text = "No Representar"
        '
        'ULblDescActivo
        '
        Me.TryDataBinding(Me.ULblDescActivo, New System.Windows.Forms.Binding("Text", Me.AdvActivo, "DescActivo", True))
        Me.ULblDescActivo.Location = New System.Drawing.Point(219, 15)
        Me.ULblDescActivo.Name = "ULblDescActivo"
        Me.ULblDescActivo.Size = New System.Drawing.Size(306, 23)
        Me.ULblDescActivo.TabIndex = 69
        '
        'LblActivo
        '
        Me.LblActivo.Location = New System.Drawing.Point(7, 20)
        Me.LblActivo.Name = "LblActivo"
        Me.LblActivo.Size = New System.Drawing.Size(42, 13)
        Me.LblActivo.TabIndex = 68
        Me.LblActivo.Text = "Activo"
        '
        'AdvActivo
        '
        Me.TryDataBinding(Me.AdvActivo, New System.Windows.Forms.Binding("Value", Me, "IDActivo", True))
        Me.AdvActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvActivo.EntityName = "Activo"
        Me.AdvActivo.Location = New System.Drawing.Point(96, 15)
        Me.AdvActivo.Name = "AdvActivo"
        Me.AdvActivo.PrimaryDataFields = "IDActivo"
        Me.AdvActivo.SecondaryDataFields = "IDActivo"
        Me.AdvActivo.Size = New System.Drawing.Size(120, 23)
        Me.AdvActivo.TabIndex = 12
        '
        'SplMain
        '
        Me.SplMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplMain.Location = New System.Drawing.Point(0, 0)
        Me.SplMain.Name = "SplMain"
        '
        'SplMain.Panel1
        '
        Me.SplMain.Panel1.Controls.Add(Me.PnlCabecera)
        '
        'SplMain.Panel2
        '
        Me.SplMain.Panel2.Controls.Add(Me.BdgVinoOrigen1)
        Me.SplMain.Size = New System.Drawing.Size(793, 663)
        Me.SplMain.SplitterDistance = 531
        Me.SplMain.TabIndex = 70
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.FraBotelleros)
        Me.PnlCabecera.Controls.Add(Me.frmBarricas)
        Me.PnlCabecera.Controls.Add(Me.frameTrazabilidad)
        Me.PnlCabecera.Controls.Add(Me.frameGMAO)
        Me.PnlCabecera.Controls.Add(Me.frameCoste)
        Me.PnlCabecera.Controls.Add(Me.frameOcupacion)
        Me.PnlCabecera.Controls.Add(Me.frameCapacidad)
        Me.PnlCabecera.Controls.Add(Me.frameDeposito)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(531, 663)
        Me.PnlCabecera.TabIndex = 70
        '
        'FraBotelleros
        '
        Me.FraBotelleros.Controls.Add(Me.chkRequerirJaulones)
        Me.FraBotelleros.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraBotelleros.Location = New System.Drawing.Point(0, 520)
        Me.FraBotelleros.Name = "FraBotelleros"
        Me.FraBotelleros.Size = New System.Drawing.Size(531, 50)
        Me.FraBotelleros.TabIndex = 76
        Me.FraBotelleros.TabStop = False
        Me.FraBotelleros.Text = "Botellero"
        Me.FraBotelleros.Visible = False
        '
        'chkRequerirJaulones
        '
        Me.TryDataBinding(Me.chkRequerirJaulones, New System.Windows.Forms.Binding("BindableValue", Me, "JaulonRequerido", True))
        Me.chkRequerirJaulones.Location = New System.Drawing.Point(8, 20)
        Me.chkRequerirJaulones.Name = "chkRequerirJaulones"
        Me.chkRequerirJaulones.Size = New System.Drawing.Size(179, 23)
        Me.chkRequerirJaulones.TabIndex = 0
        Me.chkRequerirJaulones.Text = "Requerir Jaulones"
        '
        'frameTrazabilidad
        '
        Me.frameTrazabilidad.Controls.Add(Me.NoTrazar)
        Me.frameTrazabilidad.Controls.Add(Me.NoRepresentar)
        Me.frameTrazabilidad.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameTrazabilidad.Location = New System.Drawing.Point(0, 340)
        Me.frameTrazabilidad.Name = "frameTrazabilidad"
        Me.frameTrazabilidad.Size = New System.Drawing.Size(531, 44)
        Me.frameTrazabilidad.TabIndex = 75
        Me.frameTrazabilidad.TabStop = False
        Me.frameTrazabilidad.Text = "Trazabilidad"
        '
        'frameGMAO
        '
        Me.frameGMAO.Controls.Add(Me.ULblDescActivo)
        Me.frameGMAO.Controls.Add(Me.AdvActivo)
        Me.frameGMAO.Controls.Add(Me.LblActivo)
        Me.frameGMAO.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameGMAO.Location = New System.Drawing.Point(0, 297)
        Me.frameGMAO.Name = "frameGMAO"
        Me.frameGMAO.Size = New System.Drawing.Size(531, 43)
        Me.frameGMAO.TabIndex = 74
        Me.frameGMAO.TabStop = False
        Me.frameGMAO.Text = "G.M.A.O."
        '
        'frameCoste
        '
        Me.frameCoste.Controls.Add(Me.IDNave)
        Me.frameCoste.Controls.Add(Me.Label4)
        Me.frameCoste.Controls.Add(Me.ULblDescNave)
        Me.frameCoste.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameCoste.Location = New System.Drawing.Point(0, 253)
        Me.frameCoste.Name = "frameCoste"
        Me.frameCoste.Size = New System.Drawing.Size(531, 44)
        Me.frameCoste.TabIndex = 73
        Me.frameCoste.TabStop = False
        Me.frameCoste.Text = "Coste"
        '
        'frameOcupacion
        '
        Me.frameOcupacion.Controls.Add(Me.ULblDescUDMedidaOcup)
        Me.frameOcupacion.Controls.Add(Me.Ocupacion)
        Me.frameOcupacion.Controls.Add(Me.Label2)
        Me.frameOcupacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameOcupacion.Location = New System.Drawing.Point(0, 211)
        Me.frameOcupacion.Name = "frameOcupacion"
        Me.frameOcupacion.Size = New System.Drawing.Size(531, 42)
        Me.frameOcupacion.TabIndex = 72
        Me.frameOcupacion.TabStop = False
        Me.frameOcupacion.Text = "Ocupación"
        '
        'frameCapacidad
        '
        Me.frameCapacidad.Controls.Add(Me.CapacidadKg)
        Me.frameCapacidad.Controls.Add(Me.TieneSub)
        Me.frameCapacidad.Controls.Add(Me.SinLimite)
        Me.frameCapacidad.Controls.Add(Me.ULblDescUDMedida)
        Me.frameCapacidad.Controls.Add(Me.Label5)
        Me.frameCapacidad.Controls.Add(Me.Label1)
        Me.frameCapacidad.Controls.Add(Me.Capacidad)
        Me.frameCapacidad.Controls.Add(Me.IDUDMedida)
        Me.frameCapacidad.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameCapacidad.Location = New System.Drawing.Point(0, 72)
        Me.frameCapacidad.Name = "frameCapacidad"
        Me.frameCapacidad.Size = New System.Drawing.Size(531, 139)
        Me.frameCapacidad.TabIndex = 71
        Me.frameCapacidad.TabStop = False
        Me.frameCapacidad.Text = "Capacidad"
        '
        'frameDeposito
        '
        Me.frameDeposito.Controls.Add(Me.TxtDescDeposito)
        Me.frameDeposito.Controls.Add(Me.lblIDDeposito)
        Me.frameDeposito.Controls.Add(Me.MultiplesVinos)
        Me.frameDeposito.Controls.Add(Me.TipoDeposito)
        Me.frameDeposito.Controls.Add(Me.Label3)
        Me.frameDeposito.Controls.Add(Me.IDDeposito)
        Me.frameDeposito.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameDeposito.Location = New System.Drawing.Point(0, 0)
        Me.frameDeposito.Name = "frameDeposito"
        Me.frameDeposito.Size = New System.Drawing.Size(531, 72)
        Me.frameDeposito.TabIndex = 70
        Me.frameDeposito.TabStop = False
        '
        'BdgVinoOrigen1
        '
        Me.BdgVinoOrigen1.BackColor = System.Drawing.Color.FromArgb(238, 238, 238)
        Me.BdgVinoOrigen1.DescDeposito = Nothing
        Me.BdgVinoOrigen1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BdgVinoOrigen1.IDDeposito = Nothing
        Me.BdgVinoOrigen1.Location = New System.Drawing.Point(0, 0)
        Me.BdgVinoOrigen1.MaximizeControlEnabled = False
        Me.BdgVinoOrigen1.Name = "BdgVinoOrigen1"
        Me.BdgVinoOrigen1.Size = New System.Drawing.Size(258, 663)
        Me.BdgVinoOrigen1.TabIndex = 4
        Me.BdgVinoOrigen1.TabStop = False
        Me.BdgVinoOrigen1.VisibleAbrirLote = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'BdgDeposito
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(801, 736)
        Me.EntityName = "BdgDeposito"
        Me.Name = "BdgDeposito"
        Me.NavigationFields = "IDDeposito"
        Me.ViewName = "frmMntoBdgDeposito"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TipoDeposito, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmBarricas.ResumeLayout(False)
        Me.frmBarricas.PerformLayout()
        CType(Me.Orientacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Llenado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Disposicion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplMain.Panel1.ResumeLayout(False)
        Me.SplMain.Panel2.ResumeLayout(False)
        Me.SplMain.ResumeLayout(False)
        Me.PnlCabecera.ResumeLayout(False)
        Me.FraBotelleros.ResumeLayout(False)
        Me.frameTrazabilidad.ResumeLayout(False)
        Me.frameGMAO.ResumeLayout(False)
        Me.frameGMAO.PerformLayout()
        Me.frameCoste.ResumeLayout(False)
        Me.frameCoste.PerformLayout()
        Me.frameOcupacion.ResumeLayout(False)
        Me.frameOcupacion.PerformLayout()
        Me.frameCapacidad.ResumeLayout(False)
        Me.frameCapacidad.PerformLayout()
        Me.frameDeposito.ResumeLayout(False)
        Me.frameDeposito.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
