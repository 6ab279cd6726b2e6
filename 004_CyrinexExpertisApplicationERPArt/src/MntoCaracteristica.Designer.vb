Option Compare Text
Option Explicit On
Imports Cyrinex.Expertis.Engine.UI


Partial Class MntoCaracteristica
#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCaracteristica))
        Dim GridEXLayout4 As New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout5 As New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As New Janus.Windows.GridEX.GridEXLayout
        Me.ulbTipoValor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ULblDescFormula = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblCaracteristica = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDCaracteristica = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtDescCaracteristica = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblTipoDato = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoDato = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoCaracteristica = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoCaracteristica = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoValor = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoValor = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblFormula = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFormula = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblUdMedida = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvUdMedida = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblAgrupacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvAgrupacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCaracteristicaPadre = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCaracteristicaPadre = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Lblariables = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkVariables = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtOrden = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.PGrid = New System.Windows.Forms.Panel
        Me.GridValores = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PnlCabecera.suspendlayout()
        CType(Me.CmbTipoDato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoCaracteristica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoValor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PGrid.SuspendLayout()
        CType(Me.GridValores, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.MainPanel.Controls.Add(Me.PGrid)
        Me.MainPanel.Controls.Add(Me.PnlCabecera)
        Me.MainPanel.Controls.Add(Me.ulbTipoValor)
        Me.MainPanel.Size = New System.Drawing.Size(632, 356)
        '
        'ulbTipoValor
        '
        Me.ulbTipoValor.Location = New System.Drawing.Point(726, 10)
        Me.ulbTipoValor.Name = "ulbTipoValor"
        Me.ulbTipoValor.Size = New System.Drawing.Size(300, 23)
        Me.ulbTipoValor.TabIndex = 12
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.ULblDescFormula)
        Me.PnlCabecera.Controls.Add(Me.LblCaracteristica)
        Me.PnlCabecera.Controls.Add(Me.txtIDCaracteristica)
        Me.PnlCabecera.Controls.Add(Me.TxtDescCaracteristica)
        Me.PnlCabecera.Controls.Add(Me.LblTipoDato)
        Me.PnlCabecera.Controls.Add(Me.CmbTipoDato)
        Me.PnlCabecera.Controls.Add(Me.LblTipoCaracteristica)
        Me.PnlCabecera.Controls.Add(Me.CmbTipoCaracteristica)
        Me.PnlCabecera.Controls.Add(Me.LblTipoValor)
        Me.PnlCabecera.Controls.Add(Me.CmbTipoValor)
        Me.PnlCabecera.Controls.Add(Me.LblFormula)
        Me.PnlCabecera.Controls.Add(Me.AdvFormula)
        Me.PnlCabecera.Controls.Add(Me.LblUdMedida)
        Me.PnlCabecera.Controls.Add(Me.AdvUdMedida)
        Me.PnlCabecera.Controls.Add(Me.LblAgrupacion)
        Me.PnlCabecera.Controls.Add(Me.AdvAgrupacion)
        Me.PnlCabecera.Controls.Add(Me.LblCaracteristicaPadre)
        Me.PnlCabecera.Controls.Add(Me.AdvCaracteristicaPadre)
        Me.PnlCabecera.Controls.Add(Me.Lblariables)
        Me.PnlCabecera.Controls.Add(Me.ChkVariables)
        Me.PnlCabecera.Controls.Add(Me.LblOrden)
        Me.PnlCabecera.Controls.Add(Me.TxtOrden)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(632, 136)
        Me.PnlCabecera.TabIndex = 27
        '
        'ULblDescFormula
        '
        Me.TryDataBinding(Me.ULblDescFormula, New System.Windows.Forms.Binding("Text", Me.AdvFormula, "DescFormula", True))
        Me.ULblDescFormula.Location = New System.Drawing.Point(221, 56)
        Me.ULblDescFormula.Name = "ULblDescFormula"
        Me.ULblDescFormula.Size = New System.Drawing.Size(403, 21)
        Me.ULblDescFormula.TabIndex = 48
        '
        'LblCaracteristica
        '
        Me.LblCaracteristica.Location = New System.Drawing.Point(8, 8)
        Me.LblCaracteristica.Name = "LblCaracteristica"
        Me.LblCaracteristica.Size = New System.Drawing.Size(86, 13)
        Me.LblCaracteristica.TabIndex = 26
        Me.LblCaracteristica.Text = "Característica"
        Me.LblCaracteristica.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIDCaracteristica
        '
        Me.TryDataBinding(Me.txtIDCaracteristica, New System.Windows.Forms.Binding("Text", Me, "IDCaracteristica", True))
        Me.txtIDCaracteristica.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDCaracteristica.Location = New System.Drawing.Point(96, 8)
        Me.txtIDCaracteristica.Name = "txtIDCaracteristica"
        Me.txtIDCaracteristica.Size = New System.Drawing.Size(148, 21)
        Me.txtIDCaracteristica.TabIndex = 0
        '
        'TxtDescCaracteristica
        '
        Me.TryDataBinding(Me.TxtDescCaracteristica, New System.Windows.Forms.Binding("Text", Me, "DescCaracteristica", True))
        Me.TxtDescCaracteristica.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescCaracteristica.Location = New System.Drawing.Point(248, 8)
        Me.TxtDescCaracteristica.Name = "TxtDescCaracteristica"
        Me.TxtDescCaracteristica.Size = New System.Drawing.Size(376, 21)
        Me.TxtDescCaracteristica.TabIndex = 1
        '
        'LblTipoDato
        '
        Me.LblTipoDato.Location = New System.Drawing.Point(8, 32)
        Me.LblTipoDato.Name = "LblTipoDato"
        Me.LblTipoDato.Size = New System.Drawing.Size(80, 13)
        Me.LblTipoDato.TabIndex = 30
        Me.LblTipoDato.Text = "Tipo de Dato"
        Me.LblTipoDato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbTipoDato
        '
        Me.CmbTipoDato.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.CmbTipoDato, New System.Windows.Forms.Binding("Value", Me, "TipoDato", True))
        GridEXLayout1.LayoutString = resources.GetString("CmbTipoDato_DesignTimeLayout.LayoutString")
        Me.CmbTipoDato.DesignTimeLayout = GridEXLayout1
        Me.CmbTipoDato.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoDato.DisplayMember = "Text"
        Me.CmbTipoDato.Location = New System.Drawing.Point(96, 32)
        Me.CmbTipoDato.Name = "CmbTipoDato"
        Me.CmbTipoDato.SelectedIndex = -1
        Me.CmbTipoDato.SelectedItem = Nothing
        Me.CmbTipoDato.Size = New System.Drawing.Size(121, 21)
        Me.CmbTipoDato.TabIndex = 2
        Me.CmbTipoDato.ValueMember = "Value"
        '
        'LblTipoCaracteristica
        '
        Me.LblTipoCaracteristica.Location = New System.Drawing.Point(232, 32)
        Me.LblTipoCaracteristica.Name = "LblTipoCaracteristica"
        Me.LblTipoCaracteristica.Size = New System.Drawing.Size(114, 13)
        Me.LblTipoCaracteristica.TabIndex = 32
        Me.LblTipoCaracteristica.Text = "Tipo Característica"
        Me.LblTipoCaracteristica.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbTipoCaracteristica
        '
        Me.CmbTipoCaracteristica.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.CmbTipoCaracteristica, New System.Windows.Forms.Binding("Value", Me, "TipoCaracteristica", True))
        GridEXLayout4.LayoutString = resources.GetString("CmbTipoCaracteristica_DesignTimeLayout.LayoutString")
        Me.CmbTipoCaracteristica.DesignTimeLayout = GridEXLayout4
        Me.CmbTipoCaracteristica.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoCaracteristica.DisplayMember = "Text"
        Me.CmbTipoCaracteristica.Location = New System.Drawing.Point(344, 32)
        Me.CmbTipoCaracteristica.Name = "CmbTipoCaracteristica"
        Me.CmbTipoCaracteristica.SelectedIndex = -1
        Me.CmbTipoCaracteristica.SelectedItem = Nothing
        Me.CmbTipoCaracteristica.Size = New System.Drawing.Size(104, 21)
        Me.CmbTipoCaracteristica.TabIndex = 3
        Me.CmbTipoCaracteristica.ValueMember = "Value"
        '
        'LblTipoValor
        '
        Me.LblTipoValor.Location = New System.Drawing.Point(472, 32)
        Me.LblTipoValor.Name = "LblTipoValor"
        Me.LblTipoValor.Size = New System.Drawing.Size(65, 13)
        Me.LblTipoValor.TabIndex = 34
        Me.LblTipoValor.Text = "Tipo Valor"
        Me.LblTipoValor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbTipoValor
        '
        Me.CmbTipoValor.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.CmbTipoValor, New System.Windows.Forms.Binding("Value", Me, "TipoValor", True))
        GridEXLayout5.LayoutString = resources.GetString("CmbTipoValor_DesignTimeLayout.LayoutString")
        Me.CmbTipoValor.DesignTimeLayout = GridEXLayout5
        Me.CmbTipoValor.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoValor.DisplayMember = "Text"
        Me.CmbTipoValor.Location = New System.Drawing.Point(536, 32)
        Me.CmbTipoValor.Name = "CmbTipoValor"
        Me.CmbTipoValor.SelectedIndex = -1
        Me.CmbTipoValor.SelectedItem = Nothing
        Me.CmbTipoValor.Size = New System.Drawing.Size(88, 21)
        Me.CmbTipoValor.TabIndex = 4
        Me.CmbTipoValor.ValueMember = "Value"
        '
        'LblFormula
        '
        Me.LblFormula.Location = New System.Drawing.Point(8, 56)
        Me.LblFormula.Name = "LblFormula"
        Me.LblFormula.Size = New System.Drawing.Size(53, 13)
        Me.LblFormula.TabIndex = 36
        Me.LblFormula.Text = "Fórmula"
        Me.LblFormula.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvFormula
        '
        Me.TryDataBinding(Me.AdvFormula, New System.Windows.Forms.Binding("Text", Me, "IDFormula", True))
        Me.AdvFormula.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFormula.EntityName = "CfgMaestroFormula"
        Me.AdvFormula.Location = New System.Drawing.Point(96, 56)
        Me.AdvFormula.Name = "AdvFormula"
        Me.AdvFormula.PrimaryDataFields = "IDFormula"
        Me.AdvFormula.SecondaryDataFields = "IdFormula"
        Me.AdvFormula.Size = New System.Drawing.Size(121, 23)
        Me.AdvFormula.TabIndex = 5
        '
        'LblUdMedida
        '
        Me.LblUdMedida.Location = New System.Drawing.Point(8, 83)
        Me.LblUdMedida.Name = "LblUdMedida"
        Me.LblUdMedida.Size = New System.Drawing.Size(70, 13)
        Me.LblUdMedida.TabIndex = 38
        Me.LblUdMedida.Text = "Ud. Medida"
        Me.LblUdMedida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvUdMedida
        '
        Me.TryDataBinding(Me.AdvUdMedida, New System.Windows.Forms.Binding("Text", Me, "IDUdMedida", True))
        Me.AdvUdMedida.DisabledBackColor = System.Drawing.Color.White
        Me.AdvUdMedida.EntityName = "UdMedida"
        Me.AdvUdMedida.Location = New System.Drawing.Point(96, 80)
        Me.AdvUdMedida.Name = "AdvUdMedida"
        Me.AdvUdMedida.PrimaryDataFields = "IDUdMedida"
        Me.AdvUdMedida.SecondaryDataFields = "IDUdMedida"
        Me.AdvUdMedida.Size = New System.Drawing.Size(121, 23)
        Me.AdvUdMedida.TabIndex = 6
        '
        'LblAgrupacion
        '
        Me.LblAgrupacion.Location = New System.Drawing.Point(248, 85)
        Me.LblAgrupacion.Name = "LblAgrupacion"
        Me.LblAgrupacion.Size = New System.Drawing.Size(71, 13)
        Me.LblAgrupacion.TabIndex = 40
        Me.LblAgrupacion.Text = "Agrupación"
        Me.LblAgrupacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvAgrupacion
        '
        Me.TryDataBinding(Me.AdvAgrupacion, New System.Windows.Forms.Binding("Text", Me, "IdAgrupacion", True))
        Me.AdvAgrupacion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAgrupacion.DisplayField = "IDAgrupacion"
        Me.AdvAgrupacion.EntityName = "CaracteristicaAgrupacion"
        Me.AdvAgrupacion.Location = New System.Drawing.Point(320, 80)
        Me.AdvAgrupacion.Name = "AdvAgrupacion"
        Me.AdvAgrupacion.PrimaryDataFields = "IdAgrupacion"
        Me.AdvAgrupacion.SecondaryDataFields = "IDAgrupacion"
        Me.AdvAgrupacion.Size = New System.Drawing.Size(121, 23)
        Me.AdvAgrupacion.TabIndex = 7
        Me.AdvAgrupacion.ViewName = "tbCaracteristicaAgrupacion"
        '
        'LblCaracteristicaPadre
        '
        Me.LblCaracteristicaPadre.AutoSize = False
        Me.LblCaracteristicaPadre.Location = New System.Drawing.Point(8, 107)
        Me.LblCaracteristicaPadre.Name = "LblCaracteristicaPadre"
        Me.LblCaracteristicaPadre.Size = New System.Drawing.Size(88, 18)
        Me.LblCaracteristicaPadre.TabIndex = 42
        Me.LblCaracteristicaPadre.Text = "Característica Padre"
        Me.LblCaracteristicaPadre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCaracteristicaPadre
        '
        Me.TryDataBinding(Me.AdvCaracteristicaPadre, New System.Windows.Forms.Binding("Text", Me, "IDCaracteristicaPadre", True))
        Me.AdvCaracteristicaPadre.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCaracteristicaPadre.EntityName = "Caracteristica"
        Me.AdvCaracteristicaPadre.Location = New System.Drawing.Point(96, 104)
        Me.AdvCaracteristicaPadre.Name = "AdvCaracteristicaPadre"
        Me.AdvCaracteristicaPadre.PrimaryDataFields = "IDCaracteristicaPadre"
        Me.AdvCaracteristicaPadre.SecondaryDataFields = "IDCaracteristica"
        Me.AdvCaracteristicaPadre.Size = New System.Drawing.Size(121, 23)
        Me.AdvCaracteristicaPadre.TabIndex = 9
        '
        'Lblariables
        '
        Me.Lblariables.Location = New System.Drawing.Point(359, 109)
        Me.Lblariables.Name = "Lblariables"
        Me.Lblariables.Size = New System.Drawing.Size(60, 13)
        Me.Lblariables.TabIndex = 44
        Me.Lblariables.Text = "Variables"
        Me.Lblariables.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkVariables
        '
        Me.TryDataBinding(Me.ChkVariables, New System.Windows.Forms.Binding("BindableValue", Me, "Variables", True))
        Me.ChkVariables.Location = New System.Drawing.Point(427, 104)
        Me.ChkVariables.Name = "ChkVariables"
        Me.ChkVariables.Size = New System.Drawing.Size(16, 23)
        Me.ChkVariables.TabIndex = 10
        '
        'LblOrden
        '
        Me.LblOrden.Location = New System.Drawing.Point(472, 84)
        Me.LblOrden.Name = "LblOrden"
        Me.LblOrden.Size = New System.Drawing.Size(42, 13)
        Me.LblOrden.TabIndex = 46
        Me.LblOrden.Text = "Orden"
        Me.LblOrden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtOrden
        '
        Me.TryDataBinding(Me.TxtOrden, New System.Windows.Forms.Binding("Text", Me, "orden", True))
        Me.TxtOrden.DisabledBackColor = System.Drawing.Color.White
        Me.TxtOrden.Location = New System.Drawing.Point(536, 80)
        Me.TxtOrden.Name = "TxtOrden"
        Me.TxtOrden.Size = New System.Drawing.Size(88, 21)
        Me.TxtOrden.TabIndex = 8
        '
        'PGrid
        '
        Me.PGrid.Controls.Add(Me.GridValores)
        Me.PGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PGrid.Location = New System.Drawing.Point(0, 136)
        Me.PGrid.Name = "PGrid"
        Me.PGrid.Size = New System.Drawing.Size(632, 220)
        Me.PGrid.TabIndex = 28
        '
        'GridValores
        '
        GridEXLayout2.LayoutString = resources.GetString("GridValores_DesignTimeLayout.LayoutString")
        Me.GridValores.DesignTimeLayout = GridEXLayout2
        Me.GridValores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridValores.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridValores.EntityName = "CaracteristicaValor"
        Me.GridValores.Location = New System.Drawing.Point(0, 0)
        Me.GridValores.Name = "GridValores"
        Me.GridValores.PrimaryDataFields = "IDCaracteristica"
        Me.GridValores.SecondaryDataFields = "IdCaracteristica"
        Me.GridValores.Size = New System.Drawing.Size(632, 220)
        Me.GridValores.TabIndex = 11
        Me.GridValores.ViewName = "tbCaracteristicaValor"
        '
        'MntoCaracteristica
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(640, 429)
        Me.EntityName = "Caracteristica"
        Me.Name = "MntoCaracteristica"
        Me.NavigationFields = "IDCaracteristica"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDCaracteristica})
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        CType(Me.CmbTipoDato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoCaracteristica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoValor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PGrid.ResumeLayout(False)
        CType(Me.GridValores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ulbTipoValor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents PGrid As System.Windows.Forms.Panel
    Public WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents GridValores As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents LblCaracteristica As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblTipoDato As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblTipoCaracteristica As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblTipoValor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblFormula As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblUdMedida As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblAgrupacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblCaracteristicaPadre As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Lblariables As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblOrden As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ULblDescFormula As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents TxtDescCaracteristica As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents CmbTipoDato As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents CmbTipoCaracteristica As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents CmbTipoValor As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents AdvFormula As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvUdMedida As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvAgrupacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvCaracteristicaPadre As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ChkVariables As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents TxtOrden As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtIDCaracteristica As Cyrinex.Expertis.Engine.UI.TextBox
#End Region
End Class
