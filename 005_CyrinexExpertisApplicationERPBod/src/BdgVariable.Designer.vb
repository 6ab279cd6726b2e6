Imports Cyrinex.Expertis.Business.Bodega

Partial Class BdgVariable
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents TextBox2 As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CounterTextBox1 As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TextBox1 As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TipoVariable As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Minimo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Maximo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Lista As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ValoresGrid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ColorMinimoBtn As System.Windows.Forms.Button
    Friend WithEvents ColorMaximoBtn As System.Windows.Forms.Button
    Friend WithEvents ResetColorMinimoBtn As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ResetColorMaximoBtn As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TestPanel As System.Windows.Forms.Panel
    Friend WithEvents T1 As System.Windows.Forms.Panel
    Friend WithEvents T2 As System.Windows.Forms.Panel
    Friend WithEvents T4 As System.Windows.Forms.Panel
    Friend WithEvents T3 As System.Windows.Forms.Panel
    Friend WithEvents T8 As System.Windows.Forms.Panel
    Friend WithEvents T7 As System.Windows.Forms.Panel
    Friend WithEvents T6 As System.Windows.Forms.Panel
    Friend WithEvents T5 As System.Windows.Forms.Panel
    Friend WithEvents T0 As System.Windows.Forms.Panel
    Friend WithEvents T9 As System.Windows.Forms.Panel
    Friend WithEvents lblCalibracion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCalibracion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCodigoFoss As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCodigoFoss As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblColFossUva As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtColFossUva As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbFactorEscala As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents advUnidades As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulUnidades As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblNDecimales As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNDecimales As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblColFossVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtColFossVino As Cyrinex.Expertis.Engine.UI.TextBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipoVariable_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim ValoresGrid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgVariable))
        Me.TextBox2 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.CounterTextBox1 = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.TipoVariable = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TextBox1 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ValoresGrid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Lista = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.Minimo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Maximo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ColorMinimoBtn = New System.Windows.Forms.Button
        Me.ColorMaximoBtn = New System.Windows.Forms.Button
        Me.TestPanel = New System.Windows.Forms.Panel
        Me.T1 = New System.Windows.Forms.Panel
        Me.T2 = New System.Windows.Forms.Panel
        Me.T4 = New System.Windows.Forms.Panel
        Me.T3 = New System.Windows.Forms.Panel
        Me.T8 = New System.Windows.Forms.Panel
        Me.T7 = New System.Windows.Forms.Panel
        Me.T6 = New System.Windows.Forms.Panel
        Me.T5 = New System.Windows.Forms.Panel
        Me.T0 = New System.Windows.Forms.Panel
        Me.T9 = New System.Windows.Forms.Panel
        Me.lblCalibracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCalibracion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCodigoFoss = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCodigoFoss = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblColFossUva = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtColFossUva = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ntbFactorEscala = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advUnidades = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulUnidades = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblNDecimales = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNDecimales = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblColFossVino = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtColFossVino = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ResetColorMinimoBtn = New Cyrinex.Expertis.Engine.UI.Button
        Me.ResetColorMaximoBtn = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.TipoVariable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValoresGrid, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.MainPanel.Controls.Add(Me.ResetColorMaximoBtn)
        Me.MainPanel.Controls.Add(Me.ResetColorMinimoBtn)
        Me.MainPanel.Controls.Add(Me.txtColFossVino)
        Me.MainPanel.Controls.Add(Me.txtNDecimales)
        Me.MainPanel.Controls.Add(Me.ulUnidades)
        Me.MainPanel.Controls.Add(Me.Label8)
        Me.MainPanel.Controls.Add(Me.Label7)
        Me.MainPanel.Controls.Add(Me.Label6)
        Me.MainPanel.Controls.Add(Me.Label5)
        Me.MainPanel.Controls.Add(Me.ValoresGrid)
        Me.MainPanel.Controls.Add(Me.Label4)
        Me.MainPanel.Controls.Add(Me.Label3)
        Me.MainPanel.Controls.Add(Me.Label2)
        Me.MainPanel.Controls.Add(Me.Label1)
        Me.MainPanel.Controls.Add(Me.lblCalibracion)
        Me.MainPanel.Controls.Add(Me.lblCodigoFoss)
        Me.MainPanel.Controls.Add(Me.lblColFossUva)
        Me.MainPanel.Controls.Add(Me.advUnidades)
        Me.MainPanel.Controls.Add(Me.ntbFactorEscala)
        Me.MainPanel.Controls.Add(Me.txtColFossUva)
        Me.MainPanel.Controls.Add(Me.txtCodigoFoss)
        Me.MainPanel.Controls.Add(Me.txtCalibracion)
        Me.MainPanel.Controls.Add(Me.T0)
        Me.MainPanel.Controls.Add(Me.T9)
        Me.MainPanel.Controls.Add(Me.T8)
        Me.MainPanel.Controls.Add(Me.T7)
        Me.MainPanel.Controls.Add(Me.T6)
        Me.MainPanel.Controls.Add(Me.T5)
        Me.MainPanel.Controls.Add(Me.T4)
        Me.MainPanel.Controls.Add(Me.T3)
        Me.MainPanel.Controls.Add(Me.T2)
        Me.MainPanel.Controls.Add(Me.T1)
        Me.MainPanel.Controls.Add(Me.TestPanel)
        Me.MainPanel.Controls.Add(Me.ColorMaximoBtn)
        Me.MainPanel.Controls.Add(Me.ColorMinimoBtn)
        Me.MainPanel.Controls.Add(Me.Maximo)
        Me.MainPanel.Controls.Add(Me.Minimo)
        Me.MainPanel.Controls.Add(Me.Lista)
        Me.MainPanel.Controls.Add(Me.TextBox1)
        Me.MainPanel.Controls.Add(Me.TipoVariable)
        Me.MainPanel.Controls.Add(Me.CounterTextBox1)
        Me.MainPanel.Controls.Add(Me.TextBox2)
        Me.MainPanel.Controls.Add(Me.lblNDecimales)
        Me.MainPanel.Controls.Add(Me.lblColFossVino)
        Me.MainPanel.Size = New System.Drawing.Size(720, 436)
        '
        'TextBox2
        '
        Me.TryDataBinding(Me.TextBox2, New System.Windows.Forms.Binding("Text", Me, "DescVariable", True))
        Me.TextBox2.DisabledBackColor = System.Drawing.Color.White
        Me.TextBox2.Location = New System.Drawing.Point(267, 12)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(312, 21)
        Me.TextBox2.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Código"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(184, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Descripción"
        '
        'CounterTextBox1
        '
        Me.TryDataBinding(Me.CounterTextBox1, New System.Windows.Forms.Binding("Text", Me, "IDVariable", True))
        Me.CounterTextBox1.DisabledBackColor = System.Drawing.Color.White
        Me.CounterTextBox1.Location = New System.Drawing.Point(96, 11)
        Me.CounterTextBox1.Name = "CounterTextBox1"
        Me.CounterTextBox1.Size = New System.Drawing.Size(80, 23)
        Me.CounterTextBox1.TabIndex = 0
        '
        'TipoVariable
        '
        Me.TipoVariable.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.TipoVariable, New System.Windows.Forms.Binding("Value", Me, "TipoVariable", True))
        TipoVariable_DesignTimeLayout.LayoutString = resources.GetString("TipoVariable_DesignTimeLayout.LayoutString")
        Me.TipoVariable.DesignTimeLayout = TipoVariable_DesignTimeLayout
        Me.TipoVariable.DisabledBackColor = System.Drawing.Color.White
        Me.TipoVariable.Location = New System.Drawing.Point(96, 37)
        Me.TipoVariable.Name = "TipoVariable"
        Me.TipoVariable.SelectedIndex = -1
        Me.TipoVariable.SelectedItem = Nothing
        Me.TipoVariable.Size = New System.Drawing.Size(80, 21)
        Me.TipoVariable.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Tipo"
        '
        'TextBox1
        '
        Me.TryDataBinding(Me.TextBox1, New System.Windows.Forms.Binding("Text", Me, "Abreviatura", True))
        Me.TextBox1.DisabledBackColor = System.Drawing.Color.White
        Me.TextBox1.Location = New System.Drawing.Point(623, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(80, 21)
        Me.TextBox1.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(591, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Abr."
        '
        'ValoresGrid
        '
        ValoresGrid_DesignTimeLayout.LayoutString = resources.GetString("ValoresGrid_DesignTimeLayout.LayoutString")
        Me.ValoresGrid.DesignTimeLayout = ValoresGrid_DesignTimeLayout
        Me.ValoresGrid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ValoresGrid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.ValoresGrid.EntityName = "BdgVariableValor"
        Me.ValoresGrid.Location = New System.Drawing.Point(0, 172)
        Me.ValoresGrid.Name = "ValoresGrid"
        Me.ValoresGrid.PrimaryDataFields = "IDVariable"
        Me.ValoresGrid.SecondaryDataFields = "IDVariable"
        Me.ValoresGrid.Size = New System.Drawing.Size(720, 264)
        Me.ValoresGrid.TabIndex = 18
        Me.ValoresGrid.ViewName = "tbBdgVariableValor"
        '
        'Lista
        '
        Me.Lista.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.Lista, New System.Windows.Forms.Binding("BindableValue", Me, "Lista", True))
        Me.Lista.Location = New System.Drawing.Point(591, 39)
        Me.Lista.Name = "Lista"
        Me.Lista.Size = New System.Drawing.Size(48, 16)
        Me.Lista.TabIndex = 5
        Me.Lista.Text = "Lista"
        '
        'Minimo
        '
        Me.TryDataBinding(Me.Minimo, New System.Windows.Forms.Binding("Value", Me, "Minimo", True))
        Me.Minimo.DisabledBackColor = System.Drawing.Color.White
        Me.Minimo.Location = New System.Drawing.Point(96, 64)
        Me.Minimo.Name = "Minimo"
        Me.Minimo.Size = New System.Drawing.Size(80, 21)
        Me.Minimo.TabIndex = 6
        '
        'Maximo
        '
        Me.TryDataBinding(Me.Maximo, New System.Windows.Forms.Binding("Value", Me, "Maximo", True))
        Me.Maximo.DisabledBackColor = System.Drawing.Color.White
        Me.Maximo.Location = New System.Drawing.Point(96, 91)
        Me.Maximo.Name = "Maximo"
        Me.Maximo.Size = New System.Drawing.Size(80, 21)
        Me.Maximo.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Mínimo"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Máximo"
        '
        'ColorMinimoBtn
        '
        Me.ColorMinimoBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColorMinimoBtn.Location = New System.Drawing.Point(184, 62)
        Me.ColorMinimoBtn.Name = "ColorMinimoBtn"
        Me.ColorMinimoBtn.Size = New System.Drawing.Size(70, 24)
        Me.ColorMinimoBtn.TabIndex = 7
        Me.ColorMinimoBtn.Text = "Color"
        '
        'ColorMaximoBtn
        '
        Me.ColorMaximoBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColorMaximoBtn.Location = New System.Drawing.Point(184, 89)
        Me.ColorMaximoBtn.Name = "ColorMaximoBtn"
        Me.ColorMaximoBtn.Size = New System.Drawing.Size(70, 24)
        Me.ColorMaximoBtn.TabIndex = 10
        Me.ColorMaximoBtn.Text = "Color"
        '
        'TestPanel
        '
        Me.TestPanel.Location = New System.Drawing.Point(311, 62)
        Me.TestPanel.Name = "TestPanel"
        Me.TestPanel.Size = New System.Drawing.Size(392, 24)
        Me.TestPanel.TabIndex = 17
        '
        'T1
        '
        Me.T1.Location = New System.Drawing.Point(351, 89)
        Me.T1.Name = "T1"
        Me.T1.Size = New System.Drawing.Size(32, 24)
        Me.T1.TabIndex = 18
        '
        'T2
        '
        Me.T2.Location = New System.Drawing.Point(391, 89)
        Me.T2.Name = "T2"
        Me.T2.Size = New System.Drawing.Size(32, 24)
        Me.T2.TabIndex = 19
        '
        'T4
        '
        Me.T4.Location = New System.Drawing.Point(471, 89)
        Me.T4.Name = "T4"
        Me.T4.Size = New System.Drawing.Size(32, 24)
        Me.T4.TabIndex = 21
        '
        'T3
        '
        Me.T3.Location = New System.Drawing.Point(431, 89)
        Me.T3.Name = "T3"
        Me.T3.Size = New System.Drawing.Size(32, 24)
        Me.T3.TabIndex = 20
        '
        'T8
        '
        Me.T8.Location = New System.Drawing.Point(631, 89)
        Me.T8.Name = "T8"
        Me.T8.Size = New System.Drawing.Size(32, 24)
        Me.T8.TabIndex = 25
        '
        'T7
        '
        Me.T7.Location = New System.Drawing.Point(591, 89)
        Me.T7.Name = "T7"
        Me.T7.Size = New System.Drawing.Size(32, 24)
        Me.T7.TabIndex = 24
        '
        'T6
        '
        Me.T6.Location = New System.Drawing.Point(551, 89)
        Me.T6.Name = "T6"
        Me.T6.Size = New System.Drawing.Size(32, 24)
        Me.T6.TabIndex = 23
        '
        'T5
        '
        Me.T5.Location = New System.Drawing.Point(511, 89)
        Me.T5.Name = "T5"
        Me.T5.Size = New System.Drawing.Size(32, 24)
        Me.T5.TabIndex = 22
        '
        'T0
        '
        Me.T0.Location = New System.Drawing.Point(311, 89)
        Me.T0.Name = "T0"
        Me.T0.Size = New System.Drawing.Size(32, 24)
        Me.T0.TabIndex = 27
        '
        'T9
        '
        Me.T9.Location = New System.Drawing.Point(671, 89)
        Me.T9.Name = "T9"
        Me.T9.Size = New System.Drawing.Size(32, 24)
        Me.T9.TabIndex = 26
        '
        'lblCalibracion
        '
        Me.lblCalibracion.Location = New System.Drawing.Point(8, 149)
        Me.lblCalibracion.Name = "lblCalibracion"
        Me.lblCalibracion.Size = New System.Drawing.Size(71, 13)
        Me.lblCalibracion.TabIndex = 28
        Me.lblCalibracion.Text = "Calibración"
        '
        'txtCalibracion
        '
        Me.TryDataBinding(Me.txtCalibracion, New System.Windows.Forms.Binding("Text", Me, "Calibracion", True))
        Me.txtCalibracion.DisabledBackColor = System.Drawing.Color.White
        Me.txtCalibracion.Location = New System.Drawing.Point(96, 145)
        Me.txtCalibracion.Name = "txtCalibracion"
        Me.txtCalibracion.Size = New System.Drawing.Size(80, 21)
        Me.txtCalibracion.TabIndex = 15
        '
        'lblCodigoFoss
        '
        Me.lblCodigoFoss.Location = New System.Drawing.Point(263, 149)
        Me.lblCodigoFoss.Name = "lblCodigoFoss"
        Me.lblCodigoFoss.Size = New System.Drawing.Size(92, 13)
        Me.lblCodigoFoss.TabIndex = 30
        Me.lblCodigoFoss.Text = "Cod. Foss Vino"
        '
        'txtCodigoFoss
        '
        Me.TryDataBinding(Me.txtCodigoFoss, New System.Windows.Forms.Binding("Text", Me, "CodigoFoss", True))
        Me.txtCodigoFoss.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodigoFoss.Location = New System.Drawing.Point(365, 145)
        Me.txtCodigoFoss.Name = "txtCodigoFoss"
        Me.txtCodigoFoss.Size = New System.Drawing.Size(121, 21)
        Me.txtCodigoFoss.TabIndex = 16
        '
        'lblColFossUva
        '
        Me.lblColFossUva.Location = New System.Drawing.Point(511, 122)
        Me.lblColFossUva.Name = "lblColFossUva"
        Me.lblColFossUva.Size = New System.Drawing.Size(85, 13)
        Me.lblColFossUva.TabIndex = 32
        Me.lblColFossUva.Text = "Col. Foss Uva"
        '
        'txtColFossUva
        '
        Me.TryDataBinding(Me.txtColFossUva, New System.Windows.Forms.Binding("Text", Me, "ColFossUva", True))
        Me.txtColFossUva.DisabledBackColor = System.Drawing.Color.White
        Me.txtColFossUva.Location = New System.Drawing.Point(607, 118)
        Me.txtColFossUva.Name = "txtColFossUva"
        Me.txtColFossUva.Size = New System.Drawing.Size(96, 21)
        Me.txtColFossUva.TabIndex = 14
        '
        'ntbFactorEscala
        '
        Me.TryDataBinding(Me.ntbFactorEscala, New System.Windows.Forms.Binding("Value", Me, "FactorEscala", True))
        Me.ntbFactorEscala.DisabledBackColor = System.Drawing.Color.White
        Me.ntbFactorEscala.Location = New System.Drawing.Point(96, 118)
        Me.ntbFactorEscala.Name = "ntbFactorEscala"
        Me.ntbFactorEscala.Size = New System.Drawing.Size(80, 21)
        Me.ntbFactorEscala.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 122)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Factor Escala"
        '
        'advUnidades
        '
        Me.TryDataBinding(Me.advUnidades, New System.Windows.Forms.Binding("Text", Me, "UdMedida", True))
        Me.advUnidades.DisabledBackColor = System.Drawing.Color.White
        Me.advUnidades.EntityName = "UdMedida"
        Me.advUnidades.Location = New System.Drawing.Point(267, 36)
        Me.advUnidades.Name = "advUnidades"
        Me.advUnidades.PrimaryDataFields = "UdMedida"
        Me.advUnidades.SecondaryDataFields = "IDUdMedida"
        Me.advUnidades.Size = New System.Drawing.Size(88, 23)
        Me.advUnidades.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(184, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Unidades"
        '
        'ulUnidades
        '
        Me.TryDataBinding(Me.ulUnidades, New System.Windows.Forms.Binding("Text", Me.advUnidades, "DescUdMedida", True))
        Me.ulUnidades.Location = New System.Drawing.Point(362, 36)
        Me.ulUnidades.Name = "ulUnidades"
        Me.ulUnidades.Size = New System.Drawing.Size(216, 23)
        Me.ulUnidades.TabIndex = 38
        Me.ulUnidades.UseMnemonic = False
        '
        'lblNDecimales
        '
        Me.lblNDecimales.Location = New System.Drawing.Point(263, 122)
        Me.lblNDecimales.Name = "lblNDecimales"
        Me.lblNDecimales.Size = New System.Drawing.Size(82, 13)
        Me.lblNDecimales.TabIndex = 39
        Me.lblNDecimales.Text = "N. Decimales"
        '
        'txtNDecimales
        '
        Me.TryDataBinding(Me.txtNDecimales, New System.Windows.Forms.Binding("Text", Me, "NDecimales", True))
        Me.txtNDecimales.DisabledBackColor = System.Drawing.Color.White
        Me.txtNDecimales.Location = New System.Drawing.Point(365, 118)
        Me.txtNDecimales.Name = "txtNDecimales"
        Me.txtNDecimales.Size = New System.Drawing.Size(121, 21)
        Me.txtNDecimales.TabIndex = 13
        '
        'lblColFossVino
        '
        Me.lblColFossVino.Location = New System.Drawing.Point(511, 149)
        Me.lblColFossVino.Name = "lblColFossVino"
        Me.lblColFossVino.Size = New System.Drawing.Size(88, 13)
        Me.lblColFossVino.TabIndex = 41
        Me.lblColFossVino.Text = "Col. Foss Vino"
        '
        'txtColFossVino
        '
        Me.TryDataBinding(Me.txtColFossVino, New System.Windows.Forms.Binding("Text", Me, "ColFossVino", True))
        Me.txtColFossVino.DisabledBackColor = System.Drawing.Color.White
        Me.txtColFossVino.Location = New System.Drawing.Point(607, 145)
        Me.txtColFossVino.Name = "txtColFossVino"
        Me.txtColFossVino.Size = New System.Drawing.Size(96, 21)
        Me.txtColFossVino.TabIndex = 17
        '
        'ResetColorMinimoBtn
        '
        Me.ResetColorMinimoBtn.Location = New System.Drawing.Point(267, 62)
        Me.ResetColorMinimoBtn.Name = "ResetColorMinimoBtn"
        Me.ResetColorMinimoBtn.Size = New System.Drawing.Size(39, 24)
        Me.ResetColorMinimoBtn.TabIndex = 8
        Me.ResetColorMinimoBtn.Text = "Reset"
        '
        'ResetColorMaximoBtn
        '
        Me.ResetColorMaximoBtn.Location = New System.Drawing.Point(267, 89)
        Me.ResetColorMaximoBtn.Name = "ResetColorMaximoBtn"
        Me.ResetColorMaximoBtn.Size = New System.Drawing.Size(39, 24)
        Me.ResetColorMaximoBtn.TabIndex = 11
        Me.ResetColorMaximoBtn.Text = "Reset"
        '
        'BdgVariable
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(728, 509)
        Me.EntityName = "BdgVariable"
        Me.Name = "BdgVariable"
        Me.NavigationFields = "IDVariable"
        Me.ViewName = "tbBdgVariable"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        CType(Me.TipoVariable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValoresGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
