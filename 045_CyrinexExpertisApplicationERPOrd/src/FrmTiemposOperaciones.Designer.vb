<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTiemposOperaciones
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'Dispose invalida al formulario de forma permanente y limpia la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    ' NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    ' Se puede modificar usando el Diseñador de Windows Forms.  
    ' No lo modifique con el editor de código.
    Friend WithEvents LblCantidadTiempo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDCContable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPlazoSub As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblUDTiempoPlazo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblLoteCiclo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblSolapePor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTiempoCiclo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblUDTiempoCiclo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFactorProduccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblUDProduccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCosteOperacionE As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents WLFraUdProduccion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents WLFraOpExterna As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblUDTiempoPrep As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTiempoPrep As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCantidadTiempo100 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFactorHombre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblUDTiempoEjec As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTiempoEjecUnit As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents WLFraOpInterna As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents NtbCantidadTiempo100 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbRendimiento As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents AdvCContable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ChkCiclo As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents NtbPlazoSub As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents CmbUDTiempoPlazo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents NtbLoteCiclo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbSolapePor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbTiempoCiclo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents CmbUDTiempoCiclo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents NtbFactorProduccion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents CmbUDProduccion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents NtbCosteOperacionE As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents CmbUdTiempo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbUdTiempoPrep As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents NtbTiempoPrep As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbCantidadTiempo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbFactorHombre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents CmbUdTiempoEjec As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents NtbTiempoEjecUnit As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ulbDescProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblUDTiempo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRendimiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmdCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdOk As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblSolapeLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbLoteSolape As Cyrinex.Expertis.Engine.UI.NumericTextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout12 As Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout13 As Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTiemposOperaciones))
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout
        GridEXLayout12 = New Janus.Windows.GridEX.GridEXLayout
        GridEXLayout13 = New Janus.Windows.GridEX.GridEXLayout
        GridEXLayout2 = New Janus.Windows.GridEX.GridEXLayout
        GridEXLayout3 = New Janus.Windows.GridEX.GridEXLayout
        Me.NtbCantidadTiempo100 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblCantidadTiempo = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbRendimiento = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRendimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCContable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIDCContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkCiclo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.NtbPlazoSub = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblPlazoSub = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbUDTiempoPlazo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblUDTiempoPlazo = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbLoteCiclo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblLoteCiclo = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbSolapePor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblSolapePor = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTiempoCiclo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTiempoCiclo = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbUDTiempoCiclo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblUDTiempoCiclo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIDOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbFactorProduccion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblFactorProduccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbUDProduccion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblUDProduccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbCosteOperacionE = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblCosteOperacionE = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblIDProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.WLFraUdProduccion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.NtbLoteSolape = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblSolapeLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.WLFraOpExterna = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbUdTiempo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblUDTiempo = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbUdTiempoPrep = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblUDTiempoPrep = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTiempoPrep = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTiempoPrep = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbCantidadTiempo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblCantidadTiempo100 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbFactorHombre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblFactorHombre = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbUdTiempoEjec = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblUDTiempoEjec = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTiempoEjecUnit = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTiempoEjecUnit = New Cyrinex.Expertis.Engine.UI.Label
        Me.WLFraOpInterna = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdOk = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.CmbUDTiempoPlazo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbUDTiempoCiclo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbUDProduccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WLFraUdProduccion.SuspendLayout()
        Me.WLFraOpExterna.SuspendLayout()
        CType(Me.CmbUdTiempo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbUdTiempoPrep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbUdTiempoEjec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WLFraOpInterna.SuspendLayout()
        Me.SuspendLayout()
        '
        'NtbCantidadTiempo100
        '
        Me.NtbCantidadTiempo100.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCantidadTiempo100.Enabled = False
        Me.NtbCantidadTiempo100.Location = New System.Drawing.Point(160, 328)
        Me.NtbCantidadTiempo100.Name = "NtbCantidadTiempo100"
        Me.NtbCantidadTiempo100.Size = New System.Drawing.Size(98, 21)
        Me.NtbCantidadTiempo100.TabIndex = 25
        '
        'LblCantidadTiempo
        '
        Me.LblCantidadTiempo.Location = New System.Drawing.Point(8, 328)
        Me.LblCantidadTiempo.Name = "LblCantidadTiempo"
        Me.LblCantidadTiempo.Size = New System.Drawing.Size(151, 13)
        Me.LblCantidadTiempo.TabIndex = 0
        Me.LblCantidadTiempo.Text = "Piezas Ud.Tiempo(100%)"
        '
        'NtbRendimiento
        '
        Me.NtbRendimiento.DisabledBackColor = System.Drawing.Color.White
        Me.NtbRendimiento.Location = New System.Drawing.Point(155, 253)
        Me.NtbRendimiento.Name = "NtbRendimiento"
        Me.NtbRendimiento.Size = New System.Drawing.Size(98, 21)
        Me.NtbRendimiento.TabIndex = 24
        '
        'lblRendimiento
        '
        Me.lblRendimiento.Location = New System.Drawing.Point(13, 253)
        Me.lblRendimiento.Name = "lblRendimiento"
        Me.lblRendimiento.Size = New System.Drawing.Size(78, 13)
        Me.lblRendimiento.TabIndex = 26
        Me.lblRendimiento.Text = "Rendimiento"
        '
        'AdvCContable
        '
        Me.AdvCContable.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCContable.DisplayField = "IDCContable"
        Me.AdvCContable.EntityName = "PlanContable"
        Me.AdvCContable.Location = New System.Drawing.Point(400, 168)
        Me.AdvCContable.Name = "AdvCContable"
        Me.AdvCContable.SecondaryDataFields = "IDCContable"
        Me.AdvCContable.Size = New System.Drawing.Size(88, 23)
        Me.AdvCContable.TabIndex = 15
        Me.AdvCContable.ViewName = "tbPlanContable"
        '
        'LblIDCContable
        '
        Me.LblIDCContable.Location = New System.Drawing.Point(288, 168)
        Me.LblIDCContable.Name = "LblIDCContable"
        Me.LblIDCContable.Size = New System.Drawing.Size(75, 13)
        Me.LblIDCContable.TabIndex = 27
        Me.LblIDCContable.Text = "C. Contable"
        Me.LblIDCContable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkCiclo
        '
        Me.ChkCiclo.Location = New System.Drawing.Point(448, 8)
        Me.ChkCiclo.Name = "ChkCiclo"
        Me.ChkCiclo.Size = New System.Drawing.Size(48, 19)
        Me.ChkCiclo.TabIndex = 0
        Me.ChkCiclo.Text = "Ciclo"
        '
        'NtbPlazoSub
        '
        Me.NtbPlazoSub.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPlazoSub.Location = New System.Drawing.Point(400, 120)
        Me.NtbPlazoSub.Name = "NtbPlazoSub"
        Me.NtbPlazoSub.Size = New System.Drawing.Size(88, 21)
        Me.NtbPlazoSub.TabIndex = 13
        '
        'LblPlazoSub
        '
        Me.LblPlazoSub.Location = New System.Drawing.Point(288, 120)
        Me.LblPlazoSub.Name = "LblPlazoSub"
        Me.LblPlazoSub.Size = New System.Drawing.Size(67, 13)
        Me.LblPlazoSub.TabIndex = 29
        Me.LblPlazoSub.Text = "Plazo Sub."
        Me.LblPlazoSub.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbUDTiempoPlazo
        '
        GridEXLayout1.LayoutString = resources.GetString("CmbUDTiempoPlazo_DesignTimeLayout.LayoutString")
        Me.CmbUDTiempoPlazo.DesignTimeLayout = GridEXLayout1
        Me.CmbUDTiempoPlazo.DisabledBackColor = System.Drawing.Color.White
        Me.CmbUDTiempoPlazo.Location = New System.Drawing.Point(400, 144)
        Me.CmbUDTiempoPlazo.Name = "CmbUDTiempoPlazo"
        Me.CmbUDTiempoPlazo.SelectedIndex = -1
        Me.CmbUDTiempoPlazo.SelectedItem = Nothing
        Me.CmbUDTiempoPlazo.Size = New System.Drawing.Size(88, 21)
        Me.CmbUDTiempoPlazo.TabIndex = 14
        '
        'LblUDTiempoPlazo
        '
        Me.LblUDTiempoPlazo.Location = New System.Drawing.Point(288, 144)
        Me.LblUDTiempoPlazo.Name = "LblUDTiempoPlazo"
        Me.LblUDTiempoPlazo.Size = New System.Drawing.Size(106, 13)
        Me.LblUDTiempoPlazo.TabIndex = 30
        Me.LblUDTiempoPlazo.Text = "Ud. Tiempo Plazo"
        Me.LblUDTiempoPlazo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbLoteCiclo
        '
        Me.NtbLoteCiclo.DisabledBackColor = System.Drawing.Color.White
        Me.NtbLoteCiclo.Location = New System.Drawing.Point(160, 259)
        Me.NtbLoteCiclo.Name = "NtbLoteCiclo"
        Me.NtbLoteCiclo.Size = New System.Drawing.Size(96, 21)
        Me.NtbLoteCiclo.TabIndex = 10
        '
        'LblLoteCiclo
        '
        Me.LblLoteCiclo.Location = New System.Drawing.Point(16, 259)
        Me.LblLoteCiclo.Name = "LblLoteCiclo"
        Me.LblLoteCiclo.Size = New System.Drawing.Size(63, 13)
        Me.LblLoteCiclo.TabIndex = 31
        Me.LblLoteCiclo.Text = "Lote Ciclo"
        '
        'NtbSolapePor
        '
        Me.NtbSolapePor.DisabledBackColor = System.Drawing.Color.White
        Me.NtbSolapePor.Location = New System.Drawing.Point(120, 64)
        Me.NtbSolapePor.Name = "NtbSolapePor"
        Me.NtbSolapePor.Size = New System.Drawing.Size(88, 21)
        Me.NtbSolapePor.TabIndex = 18
        '
        'LblSolapePor
        '
        Me.LblSolapePor.Location = New System.Drawing.Point(8, 64)
        Me.LblSolapePor.Name = "LblSolapePor"
        Me.LblSolapePor.Size = New System.Drawing.Size(111, 13)
        Me.LblSolapePor.TabIndex = 32
        Me.LblSolapePor.Text = "Porcentaje Solape"
        Me.LblSolapePor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbTiempoCiclo
        '
        Me.NtbTiempoCiclo.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTiempoCiclo.Location = New System.Drawing.Point(160, 212)
        Me.NtbTiempoCiclo.Name = "NtbTiempoCiclo"
        Me.NtbTiempoCiclo.Size = New System.Drawing.Size(96, 21)
        Me.NtbTiempoCiclo.TabIndex = 8
        '
        'LblTiempoCiclo
        '
        Me.LblTiempoCiclo.Location = New System.Drawing.Point(16, 212)
        Me.LblTiempoCiclo.Name = "LblTiempoCiclo"
        Me.LblTiempoCiclo.Size = New System.Drawing.Size(81, 13)
        Me.LblTiempoCiclo.TabIndex = 33
        Me.LblTiempoCiclo.Text = "Tiempo Ciclo"
        '
        'CmbUDTiempoCiclo
        '
        GridEXLayout2.LayoutString = resources.GetString("CmbUDTiempoCiclo_DesignTimeLayout.LayoutString")
        Me.CmbUDTiempoCiclo.DesignTimeLayout = GridEXLayout2
        Me.CmbUDTiempoCiclo.DisabledBackColor = System.Drawing.Color.White
        Me.CmbUDTiempoCiclo.Location = New System.Drawing.Point(160, 235)
        Me.CmbUDTiempoCiclo.Name = "CmbUDTiempoCiclo"
        Me.CmbUDTiempoCiclo.SelectedIndex = -1
        Me.CmbUDTiempoCiclo.SelectedItem = Nothing
        Me.CmbUDTiempoCiclo.Size = New System.Drawing.Size(96, 21)
        Me.CmbUDTiempoCiclo.TabIndex = 9
        '
        'LblUDTiempoCiclo
        '
        Me.LblUDTiempoCiclo.Location = New System.Drawing.Point(16, 235)
        Me.LblUDTiempoCiclo.Name = "LblUDTiempoCiclo"
        Me.LblUDTiempoCiclo.Size = New System.Drawing.Size(104, 13)
        Me.LblUDTiempoCiclo.TabIndex = 34
        Me.LblUDTiempoCiclo.Text = "Ud. Tiempo Ciclo"
        '
        'LblIDOperacion
        '
        Me.LblIDOperacion.Location = New System.Drawing.Point(10, 4)
        Me.LblIDOperacion.Name = "LblIDOperacion"
        Me.LblIDOperacion.Size = New System.Drawing.Size(65, 13)
        Me.LblIDOperacion.TabIndex = 35
        Me.LblIDOperacion.Text = "Operación"
        Me.LblIDOperacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOperacion
        '
        Me.LblOperacion.Location = New System.Drawing.Point(88, 4)
        Me.LblOperacion.Name = "LblOperacion"
        Me.LblOperacion.Size = New System.Drawing.Size(0, 13)
        Me.LblOperacion.TabIndex = 36
        Me.LblOperacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbFactorProduccion
        '
        Me.NtbFactorProduccion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbFactorProduccion.Location = New System.Drawing.Point(120, 40)
        Me.NtbFactorProduccion.Name = "NtbFactorProduccion"
        Me.NtbFactorProduccion.Size = New System.Drawing.Size(88, 21)
        Me.NtbFactorProduccion.TabIndex = 17
        '
        'LblFactorProduccion
        '
        Me.LblFactorProduccion.Location = New System.Drawing.Point(8, 40)
        Me.LblFactorProduccion.Name = "LblFactorProduccion"
        Me.LblFactorProduccion.Size = New System.Drawing.Size(108, 13)
        Me.LblFactorProduccion.TabIndex = 37
        Me.LblFactorProduccion.Text = "Factor Producción"
        Me.LblFactorProduccion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbUDProduccion
        '
        GridEXLayout3.LayoutString = resources.GetString("CmbUDProduccion_DesignTimeLayout.LayoutString")
        Me.CmbUDProduccion.DesignTimeLayout = GridEXLayout3
        Me.CmbUDProduccion.DisabledBackColor = System.Drawing.Color.White
        Me.CmbUDProduccion.EntityName = "UDMedida"
        Me.CmbUDProduccion.Location = New System.Drawing.Point(120, 16)
        Me.CmbUDProduccion.Name = "CmbUDProduccion"
        Me.CmbUDProduccion.PrimaryDataFields = "IDUdMedida"
        Me.CmbUDProduccion.SecondaryDataFields = "IDUdMedida"
        Me.CmbUDProduccion.SelectedIndex = -1
        Me.CmbUDProduccion.SelectedItem = Nothing
        Me.CmbUDProduccion.Size = New System.Drawing.Size(88, 21)
        Me.CmbUDProduccion.TabIndex = 16
        '
        'LblUDProduccion
        '
        Me.LblUDProduccion.Location = New System.Drawing.Point(8, 16)
        Me.LblUDProduccion.Name = "LblUDProduccion"
        Me.LblUDProduccion.Size = New System.Drawing.Size(80, 13)
        Me.LblUDProduccion.TabIndex = 38
        Me.LblUDProduccion.Text = "Unidad Prod."
        Me.LblUDProduccion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbCosteOperacionE
        '
        Me.NtbCosteOperacionE.DecimalDigits = 6
        Me.NtbCosteOperacionE.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCosteOperacionE.Location = New System.Drawing.Point(400, 96)
        Me.NtbCosteOperacionE.Name = "NtbCosteOperacionE"
        Me.NtbCosteOperacionE.Size = New System.Drawing.Size(88, 21)
        Me.NtbCosteOperacionE.TabIndex = 12
        '
        'LblCosteOperacionE
        '
        Me.LblCosteOperacionE.Location = New System.Drawing.Point(288, 96)
        Me.LblCosteOperacionE.Name = "LblCosteOperacionE"
        Me.LblCosteOperacionE.Size = New System.Drawing.Size(102, 13)
        Me.LblCosteOperacionE.TabIndex = 39
        Me.LblCosteOperacionE.Text = "Coste Operación"
        Me.LblCosteOperacionE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvProveedor
        '
        Me.AdvProveedor.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescProveedor", Me.ulbDescProveedor)})
        Me.AdvProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvProveedor.DisplayField = "IdProveedor"
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(288, 64)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IdProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(80, 23)
        Me.AdvProveedor.TabIndex = 11
        Me.AdvProveedor.ViewName = "tbMaestroProveedor"
        '
        'ulbDescProveedor
        '
        Me.ulbDescProveedor.Location = New System.Drawing.Point(96, 24)
        Me.ulbDescProveedor.Name = "ulbDescProveedor"
        Me.ulbDescProveedor.Size = New System.Drawing.Size(112, 32)
        Me.ulbDescProveedor.TabIndex = 0
        '
        'LblIDProveedor
        '
        Me.LblIDProveedor.Location = New System.Drawing.Point(288, 48)
        Me.LblIDProveedor.Name = "LblIDProveedor"
        Me.LblIDProveedor.Size = New System.Drawing.Size(66, 13)
        Me.LblIDProveedor.TabIndex = 40
        Me.LblIDProveedor.Text = "Proveedor"
        '
        'WLFraUdProduccion
        '
        Me.WLFraUdProduccion.Controls.Add(Me.NtbLoteSolape)
        Me.WLFraUdProduccion.Controls.Add(Me.LblSolapeLote)
        Me.WLFraUdProduccion.Controls.Add(Me.CmbUDProduccion)
        Me.WLFraUdProduccion.Controls.Add(Me.NtbSolapePor)
        Me.WLFraUdProduccion.Controls.Add(Me.NtbFactorProduccion)
        Me.WLFraUdProduccion.Controls.Add(Me.LblFactorProduccion)
        Me.WLFraUdProduccion.Controls.Add(Me.LblUDProduccion)
        Me.WLFraUdProduccion.Controls.Add(Me.LblSolapePor)
        Me.WLFraUdProduccion.Location = New System.Drawing.Point(280, 200)
        Me.WLFraUdProduccion.Name = "WLFraUdProduccion"
        Me.WLFraUdProduccion.Size = New System.Drawing.Size(224, 120)
        Me.WLFraUdProduccion.TabIndex = 21
        Me.WLFraUdProduccion.TabStop = False
        Me.WLFraUdProduccion.Text = "Unidad Producción"
        '
        'NtbLoteSolape
        '
        Me.NtbLoteSolape.DisabledBackColor = System.Drawing.Color.White
        Me.NtbLoteSolape.Location = New System.Drawing.Point(120, 88)
        Me.NtbLoteSolape.Name = "NtbLoteSolape"
        Me.NtbLoteSolape.Size = New System.Drawing.Size(88, 21)
        Me.NtbLoteSolape.TabIndex = 40
        '
        'LblSolapeLote
        '
        Me.LblSolapeLote.Location = New System.Drawing.Point(8, 88)
        Me.LblSolapeLote.Name = "LblSolapeLote"
        Me.LblSolapeLote.Size = New System.Drawing.Size(74, 13)
        Me.LblSolapeLote.TabIndex = 39
        Me.LblSolapeLote.Text = "Lote Solape"
        Me.LblSolapeLote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WLFraOpExterna
        '
        Me.WLFraOpExterna.Controls.Add(Me.ulbDescProveedor)
        Me.WLFraOpExterna.Location = New System.Drawing.Point(280, 31)
        Me.WLFraOpExterna.Name = "WLFraOpExterna"
        Me.WLFraOpExterna.Size = New System.Drawing.Size(224, 169)
        Me.WLFraOpExterna.TabIndex = 20
        Me.WLFraOpExterna.TabStop = False
        Me.WLFraOpExterna.Text = "Operación Externa"
        '
        'CmbUdTiempo
        '
        GridEXLayout12.LayoutString = resources.GetString("CmbUdTiempo_DesignTimeLayout.LayoutString")
        Me.CmbUdTiempo.DesignTimeLayout = GridEXLayout12
        Me.CmbUdTiempo.DisabledBackColor = System.Drawing.Color.White
        Me.CmbUdTiempo.Location = New System.Drawing.Point(160, 143)
        Me.CmbUdTiempo.Name = "CmbUdTiempo"
        Me.CmbUdTiempo.SelectedIndex = -1
        Me.CmbUdTiempo.SelectedItem = Nothing
        Me.CmbUdTiempo.Size = New System.Drawing.Size(96, 21)
        Me.CmbUdTiempo.TabIndex = 5
        '
        'LblUDTiempo
        '
        Me.LblUDTiempo.Location = New System.Drawing.Point(16, 143)
        Me.LblUDTiempo.Name = "LblUDTiempo"
        Me.LblUDTiempo.Size = New System.Drawing.Size(72, 13)
        Me.LblUDTiempo.TabIndex = 42
        Me.LblUDTiempo.Text = "Ud. Tiempo"
        '
        'CmbUdTiempoPrep
        '
        GridEXLayout13.LayoutString = resources.GetString("CmbUdTiempoPrep_DesignTimeLayout.LayoutString")
        Me.CmbUdTiempoPrep.DesignTimeLayout = GridEXLayout13
        Me.CmbUdTiempoPrep.DisabledBackColor = System.Drawing.Color.White
        Me.CmbUdTiempoPrep.Location = New System.Drawing.Point(160, 51)
        Me.CmbUdTiempoPrep.Name = "CmbUdTiempoPrep"
        Me.CmbUdTiempoPrep.SelectedIndex = -1
        Me.CmbUdTiempoPrep.SelectedItem = Nothing
        Me.CmbUdTiempoPrep.Size = New System.Drawing.Size(96, 21)
        Me.CmbUdTiempoPrep.TabIndex = 1
        '
        'LblUDTiempoPrep
        '
        Me.LblUDTiempoPrep.Location = New System.Drawing.Point(16, 51)
        Me.LblUDTiempoPrep.Name = "LblUDTiempoPrep"
        Me.LblUDTiempoPrep.Size = New System.Drawing.Size(106, 13)
        Me.LblUDTiempoPrep.TabIndex = 43
        Me.LblUDTiempoPrep.Text = "Ud. Tiempo Prep."
        '
        'NtbTiempoPrep
        '
        Me.NtbTiempoPrep.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTiempoPrep.Location = New System.Drawing.Point(160, 74)
        Me.NtbTiempoPrep.Name = "NtbTiempoPrep"
        Me.NtbTiempoPrep.Size = New System.Drawing.Size(96, 21)
        Me.NtbTiempoPrep.TabIndex = 2
        '
        'LblTiempoPrep
        '
        Me.LblTiempoPrep.Location = New System.Drawing.Point(16, 74)
        Me.LblTiempoPrep.Name = "LblTiempoPrep"
        Me.LblTiempoPrep.Size = New System.Drawing.Size(83, 13)
        Me.LblTiempoPrep.TabIndex = 44
        Me.LblTiempoPrep.Text = "Tiempo Prep."
        '
        'NtbCantidadTiempo
        '
        Me.NtbCantidadTiempo.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCantidadTiempo.Enabled = False
        Me.NtbCantidadTiempo.Location = New System.Drawing.Point(160, 166)
        Me.NtbCantidadTiempo.Name = "NtbCantidadTiempo"
        Me.NtbCantidadTiempo.Size = New System.Drawing.Size(96, 21)
        Me.NtbCantidadTiempo.TabIndex = 6
        '
        'LblCantidadTiempo100
        '
        Me.LblCantidadTiempo100.Location = New System.Drawing.Point(16, 166)
        Me.LblCantidadTiempo100.Name = "LblCantidadTiempo100"
        Me.LblCantidadTiempo100.Size = New System.Drawing.Size(112, 13)
        Me.LblCantidadTiempo100.TabIndex = 45
        Me.LblCantidadTiempo100.Text = "Piezas Ud. Tiempo"
        '
        'NtbFactorHombre
        '
        Me.NtbFactorHombre.DisabledBackColor = System.Drawing.Color.White
        Me.NtbFactorHombre.Location = New System.Drawing.Point(160, 189)
        Me.NtbFactorHombre.Name = "NtbFactorHombre"
        Me.NtbFactorHombre.Size = New System.Drawing.Size(96, 21)
        Me.NtbFactorHombre.TabIndex = 7
        '
        'LblFactorHombre
        '
        Me.LblFactorHombre.Location = New System.Drawing.Point(16, 189)
        Me.LblFactorHombre.Name = "LblFactorHombre"
        Me.LblFactorHombre.Size = New System.Drawing.Size(91, 13)
        Me.LblFactorHombre.TabIndex = 46
        Me.LblFactorHombre.Text = "Factor Hombre"
        '
        'CmbUdTiempoEjec
        '
        GridEXLayout4.LayoutString = resources.GetString("CmbUdTiempoEjec_DesignTimeLayout.LayoutString")
        Me.CmbUdTiempoEjec.DesignTimeLayout = GridEXLayout4
        Me.CmbUdTiempoEjec.DisabledBackColor = System.Drawing.Color.White
        Me.CmbUdTiempoEjec.Location = New System.Drawing.Point(160, 97)
        Me.CmbUdTiempoEjec.Name = "CmbUdTiempoEjec"
        Me.CmbUdTiempoEjec.SelectedIndex = -1
        Me.CmbUdTiempoEjec.SelectedItem = Nothing
        Me.CmbUdTiempoEjec.Size = New System.Drawing.Size(96, 21)
        Me.CmbUdTiempoEjec.TabIndex = 3
        '
        'LblUDTiempoEjec
        '
        Me.LblUDTiempoEjec.Location = New System.Drawing.Point(16, 97)
        Me.LblUDTiempoEjec.Name = "LblUDTiempoEjec"
        Me.LblUDTiempoEjec.Size = New System.Drawing.Size(104, 13)
        Me.LblUDTiempoEjec.TabIndex = 47
        Me.LblUDTiempoEjec.Text = "Ud. Tiempo Ejec."
        '
        'NtbTiempoEjecUnit
        '
        Me.NtbTiempoEjecUnit.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTiempoEjecUnit.Location = New System.Drawing.Point(160, 120)
        Me.NtbTiempoEjecUnit.Name = "NtbTiempoEjecUnit"
        Me.NtbTiempoEjecUnit.Size = New System.Drawing.Size(96, 21)
        Me.NtbTiempoEjecUnit.TabIndex = 4
        '
        'LblTiempoEjecUnit
        '
        Me.LblTiempoEjecUnit.Location = New System.Drawing.Point(16, 120)
        Me.LblTiempoEjecUnit.Name = "LblTiempoEjecUnit"
        Me.LblTiempoEjecUnit.Size = New System.Drawing.Size(129, 13)
        Me.LblTiempoEjecUnit.TabIndex = 48
        Me.LblTiempoEjecUnit.Text = "Tiempo Ejec. Unitario"
        '
        'WLFraOpInterna
        '
        Me.WLFraOpInterna.Controls.Add(Me.lblRendimiento)
        Me.WLFraOpInterna.Controls.Add(Me.NtbRendimiento)
        Me.WLFraOpInterna.Location = New System.Drawing.Point(3, 31)
        Me.WLFraOpInterna.Name = "WLFraOpInterna"
        Me.WLFraOpInterna.Size = New System.Drawing.Size(269, 278)
        Me.WLFraOpInterna.TabIndex = 19
        Me.WLFraOpInterna.TabStop = False
        Me.WLFraOpInterna.Text = "Operación Interna"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(400, 328)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(104, 26)
        Me.cmdCancel.TabIndex = 50
        Me.cmdCancel.Text = "Cancelar"
        '
        'cmdOk
        '
        Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOk.Location = New System.Drawing.Point(280, 328)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(104, 26)
        Me.cmdOk.TabIndex = 49
        Me.cmdOk.Text = "Aceptar"
        '
        'FrmTiemposOperaciones
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(514, 359)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.AdvProveedor)
        Me.Controls.Add(Me.LblIDProveedor)
        Me.Controls.Add(Me.LblCantidadTiempo)
        Me.Controls.Add(Me.NtbCantidadTiempo100)
        Me.Controls.Add(Me.LblIDCContable)
        Me.Controls.Add(Me.AdvCContable)
        Me.Controls.Add(Me.ChkCiclo)
        Me.Controls.Add(Me.LblPlazoSub)
        Me.Controls.Add(Me.NtbPlazoSub)
        Me.Controls.Add(Me.LblUDTiempoPlazo)
        Me.Controls.Add(Me.CmbUDTiempoPlazo)
        Me.Controls.Add(Me.LblLoteCiclo)
        Me.Controls.Add(Me.NtbLoteCiclo)
        Me.Controls.Add(Me.LblTiempoCiclo)
        Me.Controls.Add(Me.NtbTiempoCiclo)
        Me.Controls.Add(Me.LblUDTiempoCiclo)
        Me.Controls.Add(Me.CmbUDTiempoCiclo)
        Me.Controls.Add(Me.LblIDOperacion)
        Me.Controls.Add(Me.LblOperacion)
        Me.Controls.Add(Me.LblCosteOperacionE)
        Me.Controls.Add(Me.NtbCosteOperacionE)
        Me.Controls.Add(Me.WLFraUdProduccion)
        Me.Controls.Add(Me.WLFraOpExterna)
        Me.Controls.Add(Me.LblUDTiempo)
        Me.Controls.Add(Me.CmbUdTiempo)
        Me.Controls.Add(Me.LblUDTiempoPrep)
        Me.Controls.Add(Me.CmbUdTiempoPrep)
        Me.Controls.Add(Me.LblTiempoPrep)
        Me.Controls.Add(Me.NtbTiempoPrep)
        Me.Controls.Add(Me.LblCantidadTiempo100)
        Me.Controls.Add(Me.NtbCantidadTiempo)
        Me.Controls.Add(Me.LblFactorHombre)
        Me.Controls.Add(Me.NtbFactorHombre)
        Me.Controls.Add(Me.LblUDTiempoEjec)
        Me.Controls.Add(Me.CmbUdTiempoEjec)
        Me.Controls.Add(Me.LblTiempoEjecUnit)
        Me.Controls.Add(Me.NtbTiempoEjecUnit)
        Me.Controls.Add(Me.WLFraOpInterna)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTiemposOperaciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tiempos"
        CType(Me.CmbUDTiempoPlazo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbUDTiempoCiclo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbUDProduccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WLFraUdProduccion.ResumeLayout(False)
        Me.WLFraUdProduccion.PerformLayout()
        Me.WLFraOpExterna.ResumeLayout(False)
        CType(Me.CmbUdTiempo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbUdTiempoPrep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbUdTiempoEjec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WLFraOpInterna.ResumeLayout(False)
        Me.WLFraOpInterna.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
