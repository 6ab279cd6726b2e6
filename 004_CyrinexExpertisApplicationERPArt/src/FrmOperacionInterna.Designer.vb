Partial Class FrmOperacionInterna
   Inherits Cyrinex.Expertis.Engine.UI.FormBase

   ' Form reemplaza a Dispose para limpiar la lista de componentes.
   Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
      If disposing Then
         If Not (components Is Nothing) Then
            components.Dispose()
         End If
      End If
      MyBase.Dispose(disposing)
   End Sub

   ' La instrucción siguiente es exigida por el Diseñador de Windows Forms
   Private components As System.ComponentModel.IContainer

   Friend WithEvents lblRendimiento As Engine.UI.Label
   Friend WithEvents picCoste As Engine.UI.Panel
   Friend WithEvents lblLoteMinimo As Engine.UI.Label
   Friend WithEvents Label9 As Engine.UI.Label
   Friend WithEvents lblTotal As Engine.UI.Label
   Friend WithEvents lblCosteMO As Engine.UI.Label
   Friend WithEvents lblTasaMO As Engine.UI.Label
   Friend WithEvents lblTiempoMO As Engine.UI.Label
   Friend WithEvents lblCosteEjec As Engine.UI.Label
   Friend WithEvents lblTasaEjec As Engine.UI.Label
   Friend WithEvents lblTiempoEjec As Engine.UI.Label
   Friend WithEvents lblCostePrep As Engine.UI.Label
   Friend WithEvents lblTasaPrep As Engine.UI.Label
   Friend WithEvents lblCoste As Engine.UI.Label
   Friend WithEvents lblTasa As Engine.UI.Label
   Friend WithEvents lblTiempo As Engine.UI.Label
   Friend WithEvents lblMO As Engine.UI.Label
   Friend WithEvents lblEjecucion As Engine.UI.Label
   Friend WithEvents lblPreparacion As Engine.UI.Label
   Friend WithEvents lblCantidadTiempo100 As Engine.UI.Label
   Friend WithEvents lblRendimientoOp As Engine.UI.Label
   Friend WithEvents lblSolapePor As Engine.UI.Label
   Friend WithEvents CmbUDProduccion As Engine.UI.ComboBox
   Friend WithEvents lblUDProduccion As Engine.UI.Label
   Friend WithEvents NtbFactorProduccion As Engine.UI.NumericTextBox
   Friend WithEvents lblFactorProduccion As Engine.UI.Label
   Friend WithEvents lblTiempoEjecUnit As Engine.UI.Label
   Friend WithEvents lblUdTiempoEjec As Engine.UI.Label
   Friend WithEvents lblFactorHombre As Engine.UI.Label
   Friend WithEvents lblCantidadTiempo As Engine.UI.Label
   Friend WithEvents lblTiempoPrep As Engine.UI.Label
   Friend WithEvents lblUdTiempoPrep As Engine.UI.Label
   Friend WithEvents lblUdTiempo As Engine.UI.Label
   Friend WithEvents FrameInterna As Engine.UI.Frame
   Friend WithEvents FrameUdProduccion As Engine.UI.Frame
   Friend WithEvents lblTiempoPrepOp As Engine.UI.Label
   Friend WithEvents lblUDTiempoCiclo As Engine.UI.Label
   Friend WithEvents lblTiempoCiclo As Engine.UI.Label
   Friend WithEvents lblLoteCiclo As Engine.UI.Label
   Friend WithEvents NtbCantidadTiempo100 As Engine.UI.NumericTextBox
   Friend WithEvents NtbRendimiento As Engine.UI.NumericTextBox
   Friend WithEvents CmbUDTiempoCiclo As Engine.UI.ComboBox
   Friend WithEvents NtbTiempoCiclo As Engine.UI.NumericTextBox
   Friend WithEvents NtbLoteCiclo As Engine.UI.NumericTextBox
   Friend WithEvents ChkCiclo As Engine.UI.CheckBox
   Friend WithEvents NtbSolapePor As Engine.UI.NumericTextBox
   Friend WithEvents NtbTiempoEjecUnit As Engine.UI.NumericTextBox
   Friend WithEvents CmbUdTiempoEjec As Engine.UI.ComboBox
   Friend WithEvents NtbCantidadTiempo As Engine.UI.NumericTextBox
   Friend WithEvents NtbTiempoPrep As Engine.UI.NumericTextBox
   Friend WithEvents CmbUdTiempoPrep As Engine.UI.ComboBox
   Friend WithEvents CmbUdTiempo As Engine.UI.ComboBox
   Friend WithEvents FrameOperacion As Engine.UI.Frame
   Friend WithEvents lblCentro As Engine.UI.Label
   Friend WithEvents TxtCentro As Engine.UI.TextBox
   Friend WithEvents LineSeparacion As Janus.Windows.EditControls.UIGroupBox
   Friend WithEvents TxtOperacion As Engine.UI.TextBox
   Friend WithEvents NtbFactorHombre As Engine.UI.NumericTextBox
   Friend WithEvents LblLoteSolape As Engine.UI.Label
   Friend WithEvents NtbLoteSolape As Engine.UI.NumericTextBox
   Friend WithEvents CmdOk As Engine.UI.Button
   Friend WithEvents Lbl100 As Engine.UI.Label
   Friend WithEvents ntbOcupacionMaq As Engine.UI.NumericTextBox
   Friend WithEvents lblOcupacionMaq As Engine.UI.Label
   Friend WithEvents FrameCabecera As Engine.UI.Frame
   Friend WithEvents FrameBotones As Engine.UI.Frame
   Friend WithEvents CmdCancel As Engine.UI.Button

   ' NOTA: El Diseñador de Windows Forms requiere el siguiente procedimiento
   ' Puede modificarlo utilizando el Diseñador de Windows Forms. 
   ' No lo modifique con el editor de código.
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
      Dim CmbUDTiempoCiclo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOperacionInterna))
      Dim CmbUDProduccion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim CmbUdTiempoEjec_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim CmbUdTiempoPrep_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim CmbUdTiempo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Me.lblRendimiento = New Cyrinex.Expertis.Engine.UI.Label
      Me.NtbCantidadTiempo100 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblCantidadTiempo100 = New Cyrinex.Expertis.Engine.UI.Label
      Me.NtbRendimiento = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblRendimientoOp = New Cyrinex.Expertis.Engine.UI.Label
      Me.CmbUDTiempoCiclo = New Cyrinex.Expertis.Engine.UI.ComboBox
      Me.lblUDTiempoCiclo = New Cyrinex.Expertis.Engine.UI.Label
      Me.NtbTiempoCiclo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblTiempoCiclo = New Cyrinex.Expertis.Engine.UI.Label
      Me.NtbLoteCiclo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblLoteCiclo = New Cyrinex.Expertis.Engine.UI.Label
      Me.ChkCiclo = New Cyrinex.Expertis.Engine.UI.CheckBox
      Me.NtbSolapePor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblSolapePor = New Cyrinex.Expertis.Engine.UI.Label
      Me.CmbUDProduccion = New Cyrinex.Expertis.Engine.UI.ComboBox
      Me.lblUDProduccion = New Cyrinex.Expertis.Engine.UI.Label
      Me.NtbFactorProduccion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblFactorProduccion = New Cyrinex.Expertis.Engine.UI.Label
      Me.NtbTiempoEjecUnit = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblTiempoEjecUnit = New Cyrinex.Expertis.Engine.UI.Label
      Me.CmbUdTiempoEjec = New Cyrinex.Expertis.Engine.UI.ComboBox
      Me.lblUdTiempoEjec = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblFactorHombre = New Cyrinex.Expertis.Engine.UI.Label
      Me.NtbCantidadTiempo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblCantidadTiempo = New Cyrinex.Expertis.Engine.UI.Label
      Me.NtbTiempoPrep = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblTiempoPrep = New Cyrinex.Expertis.Engine.UI.Label
      Me.CmbUdTiempoPrep = New Cyrinex.Expertis.Engine.UI.ComboBox
      Me.lblUdTiempoPrep = New Cyrinex.Expertis.Engine.UI.Label
      Me.CmbUdTiempo = New Cyrinex.Expertis.Engine.UI.ComboBox
      Me.lblUdTiempo = New Cyrinex.Expertis.Engine.UI.Label
      Me.FrameInterna = New Cyrinex.Expertis.Engine.UI.Frame
      Me.ntbOcupacionMaq = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblOcupacionMaq = New Cyrinex.Expertis.Engine.UI.Label
      Me.Lbl100 = New Cyrinex.Expertis.Engine.UI.Label
      Me.NtbLoteSolape = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.LblLoteSolape = New Cyrinex.Expertis.Engine.UI.Label
      Me.NtbFactorHombre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.FrameUdProduccion = New Cyrinex.Expertis.Engine.UI.Frame
      Me.FrameOperacion = New Cyrinex.Expertis.Engine.UI.Frame
      Me.picCoste = New Cyrinex.Expertis.Engine.UI.Panel
      Me.LineSeparacion = New Janus.Windows.EditControls.UIGroupBox
      Me.lblCentro = New Cyrinex.Expertis.Engine.UI.Label
      Me.TxtCentro = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.lblLoteMinimo = New Cyrinex.Expertis.Engine.UI.Label
      Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblTotal = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblCosteMO = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblTasaMO = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblTiempoMO = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblCosteEjec = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblTasaEjec = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblTiempoEjec = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblCostePrep = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblTasaPrep = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblTiempoPrepOp = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblCoste = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblTasa = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblTiempo = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblMO = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblEjecucion = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblPreparacion = New Cyrinex.Expertis.Engine.UI.Label
      Me.TxtOperacion = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.CmdOk = New Cyrinex.Expertis.Engine.UI.Button
      Me.CmdCancel = New Cyrinex.Expertis.Engine.UI.Button
      Me.FrameCabecera = New Cyrinex.Expertis.Engine.UI.Frame
      Me.FrameBotones = New Cyrinex.Expertis.Engine.UI.Frame
      CType(Me.CmbUDTiempoCiclo, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.CmbUDProduccion, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.CmbUdTiempoEjec, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.CmbUdTiempoPrep, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.CmbUdTiempo, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.FrameInterna.SuspendLayout()
      Me.FrameUdProduccion.SuspendLayout()
      Me.FrameOperacion.SuspendLayout()
      Me.picCoste.suspendlayout()
      CType(Me.LineSeparacion, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.FrameCabecera.SuspendLayout()
      Me.FrameBotones.SuspendLayout()
      Me.SuspendLayout()
      '
      'lblRendimiento
      '
      Me.lblRendimiento.Location = New System.Drawing.Point(585, 117)
      Me.lblRendimiento.Name = "lblRendimiento"
      Me.lblRendimiento.Size = New System.Drawing.Size(0, 13)
      Me.lblRendimiento.TabIndex = 21
      Me.lblRendimiento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'NtbCantidadTiempo100
      '
      Me.NtbCantidadTiempo100.DisabledBackColor = System.Drawing.Color.White
      Me.NtbCantidadTiempo100.Enabled = False
      Me.NtbCantidadTiempo100.Location = New System.Drawing.Point(168, 137)
      Me.NtbCantidadTiempo100.Name = "NtbCantidadTiempo100"
      Me.NtbCantidadTiempo100.Size = New System.Drawing.Size(147, 21)
      Me.NtbCantidadTiempo100.TabIndex = 10
      '
      'lblCantidadTiempo100
      '
      Me.lblCantidadTiempo100.Location = New System.Drawing.Point(8, 141)
      Me.lblCantidadTiempo100.Name = "lblCantidadTiempo100"
      Me.lblCantidadTiempo100.Size = New System.Drawing.Size(154, 13)
      Me.lblCantidadTiempo100.TabIndex = 22
      Me.lblCantidadTiempo100.Text = "Piezas/UD.Tiempo(100%)"
      Me.lblCantidadTiempo100.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'NtbRendimiento
      '
      Me.NtbRendimiento.DisabledBackColor = System.Drawing.Color.White
      Me.NtbRendimiento.Location = New System.Drawing.Point(168, 113)
      Me.NtbRendimiento.Name = "NtbRendimiento"
      Me.NtbRendimiento.Size = New System.Drawing.Size(110, 21)
      Me.NtbRendimiento.TabIndex = 8
      '
      'lblRendimientoOp
      '
      Me.lblRendimientoOp.Location = New System.Drawing.Point(8, 117)
      Me.lblRendimientoOp.Name = "lblRendimientoOp"
      Me.lblRendimientoOp.Size = New System.Drawing.Size(150, 13)
      Me.lblRendimientoOp.TabIndex = 43
      Me.lblRendimientoOp.Tag = "IdRec=7412;"
      Me.lblRendimientoOp.Text = "Rendimiento Op. /Centro"
      Me.lblRendimientoOp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'CmbUDTiempoCiclo
      '
      CmbUDTiempoCiclo_DesignTimeLayout.LayoutString = resources.GetString("CmbUDTiempoCiclo_DesignTimeLayout.LayoutString")
      Me.CmbUDTiempoCiclo.DesignTimeLayout = CmbUDTiempoCiclo_DesignTimeLayout
      Me.CmbUDTiempoCiclo.DisabledBackColor = System.Drawing.Color.White
      Me.CmbUDTiempoCiclo.Location = New System.Drawing.Point(505, 41)
      Me.CmbUDTiempoCiclo.Name = "CmbUDTiempoCiclo"
      Me.CmbUDTiempoCiclo.SelectedIndex = -1
      Me.CmbUDTiempoCiclo.SelectedItem = Nothing
      Me.CmbUDTiempoCiclo.Size = New System.Drawing.Size(147, 21)
      Me.CmbUDTiempoCiclo.TabIndex = 3
      '
      'lblUDTiempoCiclo
      '
      Me.lblUDTiempoCiclo.Location = New System.Drawing.Point(345, 45)
      Me.lblUDTiempoCiclo.Name = "lblUDTiempoCiclo"
      Me.lblUDTiempoCiclo.Size = New System.Drawing.Size(104, 13)
      Me.lblUDTiempoCiclo.TabIndex = 44
      Me.lblUDTiempoCiclo.Text = "Ud. Tiempo Ciclo"
      Me.lblUDTiempoCiclo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'NtbTiempoCiclo
      '
      Me.NtbTiempoCiclo.DisabledBackColor = System.Drawing.Color.White
      Me.NtbTiempoCiclo.Location = New System.Drawing.Point(168, 41)
      Me.NtbTiempoCiclo.Name = "NtbTiempoCiclo"
      Me.NtbTiempoCiclo.Size = New System.Drawing.Size(147, 21)
      Me.NtbTiempoCiclo.TabIndex = 2
      '
      'lblTiempoCiclo
      '
      Me.lblTiempoCiclo.Location = New System.Drawing.Point(8, 45)
      Me.lblTiempoCiclo.Name = "lblTiempoCiclo"
      Me.lblTiempoCiclo.Size = New System.Drawing.Size(81, 13)
      Me.lblTiempoCiclo.TabIndex = 45
      Me.lblTiempoCiclo.Text = "Tiempo Ciclo"
      Me.lblTiempoCiclo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'NtbLoteCiclo
      '
      Me.NtbLoteCiclo.DisabledBackColor = System.Drawing.Color.White
      Me.NtbLoteCiclo.Location = New System.Drawing.Point(168, 65)
      Me.NtbLoteCiclo.Name = "NtbLoteCiclo"
      Me.NtbLoteCiclo.Size = New System.Drawing.Size(147, 21)
      Me.NtbLoteCiclo.TabIndex = 4
      '
      'lblLoteCiclo
      '
      Me.lblLoteCiclo.Location = New System.Drawing.Point(8, 69)
      Me.lblLoteCiclo.Name = "lblLoteCiclo"
      Me.lblLoteCiclo.Size = New System.Drawing.Size(63, 13)
      Me.lblLoteCiclo.TabIndex = 46
      Me.lblLoteCiclo.Text = "Lote Ciclo"
      Me.lblLoteCiclo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'ChkCiclo
      '
      Me.ChkCiclo.Location = New System.Drawing.Point(604, 20)
      Me.ChkCiclo.Name = "ChkCiclo"
      Me.ChkCiclo.Size = New System.Drawing.Size(48, 19)
      Me.ChkCiclo.TabIndex = 1
      Me.ChkCiclo.Text = "Ciclo"
      '
      'NtbSolapePor
      '
      Me.NtbSolapePor.DisabledBackColor = System.Drawing.Color.White
      Me.NtbSolapePor.Location = New System.Drawing.Point(505, 89)
      Me.NtbSolapePor.Name = "NtbSolapePor"
      Me.NtbSolapePor.Size = New System.Drawing.Size(147, 21)
      Me.NtbSolapePor.TabIndex = 7
      '
      'lblSolapePor
      '
      Me.lblSolapePor.Location = New System.Drawing.Point(345, 93)
      Me.lblSolapePor.Name = "lblSolapePor"
      Me.lblSolapePor.Size = New System.Drawing.Size(111, 13)
      Me.lblSolapePor.TabIndex = 47
      Me.lblSolapePor.Text = "Porcentaje Solape"
      Me.lblSolapePor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'CmbUDProduccion
      '
      CmbUDProduccion_DesignTimeLayout.LayoutString = resources.GetString("CmbUDProduccion_DesignTimeLayout.LayoutString")
      Me.CmbUDProduccion.DesignTimeLayout = CmbUDProduccion_DesignTimeLayout
      Me.CmbUDProduccion.DisabledBackColor = System.Drawing.Color.White
      Me.CmbUDProduccion.EntityName = "UdMedida"
      Me.CmbUDProduccion.Location = New System.Drawing.Point(505, 17)
      Me.CmbUDProduccion.Name = "CmbUDProduccion"
      Me.CmbUDProduccion.SelectedIndex = -1
      Me.CmbUDProduccion.SelectedItem = Nothing
      Me.CmbUDProduccion.Size = New System.Drawing.Size(147, 21)
      Me.CmbUDProduccion.TabIndex = 1
      '
      'lblUDProduccion
      '
      Me.lblUDProduccion.Location = New System.Drawing.Point(345, 21)
      Me.lblUDProduccion.Name = "lblUDProduccion"
      Me.lblUDProduccion.Size = New System.Drawing.Size(80, 13)
      Me.lblUDProduccion.TabIndex = 48
      Me.lblUDProduccion.Text = "Unidad Prod."
      Me.lblUDProduccion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'NtbFactorProduccion
      '
      Me.NtbFactorProduccion.DisabledBackColor = System.Drawing.Color.White
      Me.NtbFactorProduccion.Location = New System.Drawing.Point(168, 17)
      Me.NtbFactorProduccion.Name = "NtbFactorProduccion"
      Me.NtbFactorProduccion.Size = New System.Drawing.Size(147, 21)
      Me.NtbFactorProduccion.TabIndex = 0
      '
      'lblFactorProduccion
      '
      Me.lblFactorProduccion.Location = New System.Drawing.Point(8, 21)
      Me.lblFactorProduccion.Name = "lblFactorProduccion"
      Me.lblFactorProduccion.Size = New System.Drawing.Size(107, 13)
      Me.lblFactorProduccion.TabIndex = 49
      Me.lblFactorProduccion.Text = "Factor Producción"
      Me.lblFactorProduccion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'NtbTiempoEjecUnit
      '
      Me.NtbTiempoEjecUnit.DisabledBackColor = System.Drawing.Color.White
      Me.NtbTiempoEjecUnit.Location = New System.Drawing.Point(168, 41)
      Me.NtbTiempoEjecUnit.Name = "NtbTiempoEjecUnit"
      Me.NtbTiempoEjecUnit.Size = New System.Drawing.Size(147, 21)
      Me.NtbTiempoEjecUnit.TabIndex = 2
      '
      'lblTiempoEjecUnit
      '
      Me.lblTiempoEjecUnit.Location = New System.Drawing.Point(8, 45)
      Me.lblTiempoEjecUnit.Name = "lblTiempoEjecUnit"
      Me.lblTiempoEjecUnit.Size = New System.Drawing.Size(129, 13)
      Me.lblTiempoEjecUnit.TabIndex = 50
      Me.lblTiempoEjecUnit.Text = "Tiempo Ejec. Unitario"
      Me.lblTiempoEjecUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'CmbUdTiempoEjec
      '
      CmbUdTiempoEjec_DesignTimeLayout.LayoutString = resources.GetString("CmbUdTiempoEjec_DesignTimeLayout.LayoutString")
      Me.CmbUdTiempoEjec.DesignTimeLayout = CmbUdTiempoEjec_DesignTimeLayout
      Me.CmbUdTiempoEjec.DisabledBackColor = System.Drawing.Color.White
      Me.CmbUdTiempoEjec.Location = New System.Drawing.Point(505, 41)
      Me.CmbUdTiempoEjec.Name = "CmbUdTiempoEjec"
      Me.CmbUdTiempoEjec.SelectedIndex = -1
      Me.CmbUdTiempoEjec.SelectedItem = Nothing
      Me.CmbUdTiempoEjec.Size = New System.Drawing.Size(147, 21)
      Me.CmbUdTiempoEjec.TabIndex = 3
      '
      'lblUdTiempoEjec
      '
      Me.lblUdTiempoEjec.Location = New System.Drawing.Point(345, 45)
      Me.lblUdTiempoEjec.Name = "lblUdTiempoEjec"
      Me.lblUdTiempoEjec.Size = New System.Drawing.Size(130, 13)
      Me.lblUdTiempoEjec.TabIndex = 51
      Me.lblUdTiempoEjec.Text = "Ud. Tiempo Ejecución"
      Me.lblUdTiempoEjec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'lblFactorHombre
      '
      Me.lblFactorHombre.Location = New System.Drawing.Point(8, 93)
      Me.lblFactorHombre.Name = "lblFactorHombre"
      Me.lblFactorHombre.Size = New System.Drawing.Size(90, 13)
      Me.lblFactorHombre.TabIndex = 52
      Me.lblFactorHombre.Text = "Factor Hombre"
      Me.lblFactorHombre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'NtbCantidadTiempo
      '
      Me.NtbCantidadTiempo.DisabledBackColor = System.Drawing.Color.White
      Me.NtbCantidadTiempo.Enabled = False
      Me.NtbCantidadTiempo.Location = New System.Drawing.Point(168, 65)
      Me.NtbCantidadTiempo.Name = "NtbCantidadTiempo"
      Me.NtbCantidadTiempo.Size = New System.Drawing.Size(147, 21)
      Me.NtbCantidadTiempo.TabIndex = 4
      '
      'lblCantidadTiempo
      '
      Me.lblCantidadTiempo.Location = New System.Drawing.Point(8, 69)
      Me.lblCantidadTiempo.Name = "lblCantidadTiempo"
      Me.lblCantidadTiempo.Size = New System.Drawing.Size(149, 13)
      Me.lblCantidadTiempo.TabIndex = 53
      Me.lblCantidadTiempo.Text = "Piezas/Ud.Tiempo(Rdto.)"
      Me.lblCantidadTiempo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'NtbTiempoPrep
      '
      Me.NtbTiempoPrep.DisabledBackColor = System.Drawing.Color.White
      Me.NtbTiempoPrep.Location = New System.Drawing.Point(168, 17)
      Me.NtbTiempoPrep.Name = "NtbTiempoPrep"
      Me.NtbTiempoPrep.Size = New System.Drawing.Size(147, 21)
      Me.NtbTiempoPrep.TabIndex = 0
      '
      'lblTiempoPrep
      '
      Me.lblTiempoPrep.Location = New System.Drawing.Point(8, 21)
      Me.lblTiempoPrep.Name = "lblTiempoPrep"
      Me.lblTiempoPrep.Size = New System.Drawing.Size(121, 13)
      Me.lblTiempoPrep.TabIndex = 54
      Me.lblTiempoPrep.Text = "Tiempo Preparación"
      Me.lblTiempoPrep.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'CmbUdTiempoPrep
      '
      CmbUdTiempoPrep_DesignTimeLayout.LayoutString = resources.GetString("CmbUdTiempoPrep_DesignTimeLayout.LayoutString")
      Me.CmbUdTiempoPrep.DesignTimeLayout = CmbUdTiempoPrep_DesignTimeLayout
      Me.CmbUdTiempoPrep.DisabledBackColor = System.Drawing.Color.White
      Me.CmbUdTiempoPrep.Location = New System.Drawing.Point(505, 17)
      Me.CmbUdTiempoPrep.Name = "CmbUdTiempoPrep"
      Me.CmbUdTiempoPrep.SelectedIndex = -1
      Me.CmbUdTiempoPrep.SelectedItem = Nothing
      Me.CmbUdTiempoPrep.Size = New System.Drawing.Size(147, 21)
      Me.CmbUdTiempoPrep.TabIndex = 1
      '
      'lblUdTiempoPrep
      '
      Me.lblUdTiempoPrep.Location = New System.Drawing.Point(345, 21)
      Me.lblUdTiempoPrep.Name = "lblUdTiempoPrep"
      Me.lblUdTiempoPrep.Size = New System.Drawing.Size(144, 13)
      Me.lblUdTiempoPrep.TabIndex = 55
      Me.lblUdTiempoPrep.Text = "Ud. Tiempo Preparación"
      Me.lblUdTiempoPrep.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'CmbUdTiempo
      '
      CmbUdTiempo_DesignTimeLayout.LayoutString = resources.GetString("CmbUdTiempo_DesignTimeLayout.LayoutString")
      Me.CmbUdTiempo.DesignTimeLayout = CmbUdTiempo_DesignTimeLayout
      Me.CmbUdTiempo.DisabledBackColor = System.Drawing.Color.White
      Me.CmbUdTiempo.Location = New System.Drawing.Point(505, 65)
      Me.CmbUdTiempo.Name = "CmbUdTiempo"
      Me.CmbUdTiempo.SelectedIndex = -1
      Me.CmbUdTiempo.SelectedItem = Nothing
      Me.CmbUdTiempo.Size = New System.Drawing.Size(147, 21)
      Me.CmbUdTiempo.TabIndex = 5
      '
      'lblUdTiempo
      '
      Me.lblUdTiempo.Location = New System.Drawing.Point(345, 69)
      Me.lblUdTiempo.Name = "lblUdTiempo"
      Me.lblUdTiempo.Size = New System.Drawing.Size(72, 13)
      Me.lblUdTiempo.TabIndex = 56
      Me.lblUdTiempo.Text = "Ud. Tiempo"
      Me.lblUdTiempo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'FrameInterna
      '
      Me.FrameInterna.Controls.Add(Me.ntbOcupacionMaq)
      Me.FrameInterna.Controls.Add(Me.lblOcupacionMaq)
      Me.FrameInterna.Controls.Add(Me.Lbl100)
      Me.FrameInterna.Controls.Add(Me.NtbLoteSolape)
      Me.FrameInterna.Controls.Add(Me.LblLoteSolape)
      Me.FrameInterna.Controls.Add(Me.NtbFactorHombre)
      Me.FrameInterna.Controls.Add(Me.lblCantidadTiempo)
      Me.FrameInterna.Controls.Add(Me.lblFactorHombre)
      Me.FrameInterna.Controls.Add(Me.lblCantidadTiempo100)
      Me.FrameInterna.Controls.Add(Me.NtbCantidadTiempo100)
      Me.FrameInterna.Controls.Add(Me.lblUdTiempo)
      Me.FrameInterna.Controls.Add(Me.lblSolapePor)
      Me.FrameInterna.Controls.Add(Me.lblRendimientoOp)
      Me.FrameInterna.Controls.Add(Me.CmbUdTiempo)
      Me.FrameInterna.Controls.Add(Me.NtbSolapePor)
      Me.FrameInterna.Controls.Add(Me.NtbRendimiento)
      Me.FrameInterna.Controls.Add(Me.lblRendimiento)
      Me.FrameInterna.Controls.Add(Me.lblLoteCiclo)
      Me.FrameInterna.Controls.Add(Me.NtbLoteCiclo)
      Me.FrameInterna.Controls.Add(Me.lblTiempoPrep)
      Me.FrameInterna.Controls.Add(Me.lblUdTiempoPrep)
      Me.FrameInterna.Controls.Add(Me.NtbTiempoPrep)
      Me.FrameInterna.Controls.Add(Me.NtbTiempoEjecUnit)
      Me.FrameInterna.Controls.Add(Me.NtbCantidadTiempo)
      Me.FrameInterna.Controls.Add(Me.lblUdTiempoEjec)
      Me.FrameInterna.Controls.Add(Me.lblUDTiempoCiclo)
      Me.FrameInterna.Controls.Add(Me.CmbUdTiempoPrep)
      Me.FrameInterna.Controls.Add(Me.CmbUdTiempoEjec)
      Me.FrameInterna.Controls.Add(Me.CmbUDTiempoCiclo)
      Me.FrameInterna.Controls.Add(Me.lblTiempoEjecUnit)
      Me.FrameInterna.Controls.Add(Me.NtbTiempoCiclo)
      Me.FrameInterna.Controls.Add(Me.lblTiempoCiclo)
      Me.FrameInterna.Dock = System.Windows.Forms.DockStyle.Top
      Me.FrameInterna.Location = New System.Drawing.Point(0, 51)
      Me.FrameInterna.Name = "FrameInterna"
      Me.FrameInterna.Size = New System.Drawing.Size(679, 168)
      Me.FrameInterna.TabIndex = 1
      Me.FrameInterna.TabStop = False
      Me.FrameInterna.Text = "Operación Interna"
      '
      'ntbOcupacionMaq
      '
      Me.ntbOcupacionMaq.DisabledBackColor = System.Drawing.Color.White
      Me.ntbOcupacionMaq.Location = New System.Drawing.Point(505, 137)
      Me.ntbOcupacionMaq.Name = "ntbOcupacionMaq"
      Me.ntbOcupacionMaq.Size = New System.Drawing.Size(147, 21)
      Me.ntbOcupacionMaq.TabIndex = 11
      '
      'lblOcupacionMaq
      '
      Me.lblOcupacionMaq.Location = New System.Drawing.Point(345, 141)
      Me.lblOcupacionMaq.Name = "lblOcupacionMaq"
      Me.lblOcupacionMaq.Size = New System.Drawing.Size(117, 13)
      Me.lblOcupacionMaq.TabIndex = 61
      Me.lblOcupacionMaq.Text = "Ocupación Máquina"
      Me.lblOcupacionMaq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Lbl100
      '
      Me.Lbl100.Location = New System.Drawing.Point(284, 117)
      Me.Lbl100.Name = "Lbl100"
      Me.Lbl100.Size = New System.Drawing.Size(28, 13)
      Me.Lbl100.TabIndex = 59
      Me.Lbl100.Text = "100"
      '
      'NtbLoteSolape
      '
      Me.NtbLoteSolape.DisabledBackColor = System.Drawing.Color.White
      Me.NtbLoteSolape.Location = New System.Drawing.Point(505, 113)
      Me.NtbLoteSolape.Name = "NtbLoteSolape"
      Me.NtbLoteSolape.Size = New System.Drawing.Size(147, 21)
      Me.NtbLoteSolape.TabIndex = 9
      '
      'LblLoteSolape
      '
      Me.LblLoteSolape.Location = New System.Drawing.Point(345, 117)
      Me.LblLoteSolape.Name = "LblLoteSolape"
      Me.LblLoteSolape.Size = New System.Drawing.Size(74, 13)
      Me.LblLoteSolape.TabIndex = 58
      Me.LblLoteSolape.Text = "Lote Solape"
      Me.LblLoteSolape.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'NtbFactorHombre
      '
      Me.NtbFactorHombre.DisabledBackColor = System.Drawing.Color.White
      Me.NtbFactorHombre.Location = New System.Drawing.Point(168, 89)
      Me.NtbFactorHombre.Name = "NtbFactorHombre"
      Me.NtbFactorHombre.Size = New System.Drawing.Size(147, 21)
      Me.NtbFactorHombre.TabIndex = 6
      '
      'FrameUdProduccion
      '
      Me.FrameUdProduccion.Controls.Add(Me.lblFactorProduccion)
      Me.FrameUdProduccion.Controls.Add(Me.NtbFactorProduccion)
      Me.FrameUdProduccion.Controls.Add(Me.lblUDProduccion)
      Me.FrameUdProduccion.Controls.Add(Me.CmbUDProduccion)
      Me.FrameUdProduccion.Dock = System.Windows.Forms.DockStyle.Top
      Me.FrameUdProduccion.Location = New System.Drawing.Point(0, 219)
      Me.FrameUdProduccion.Name = "FrameUdProduccion"
      Me.FrameUdProduccion.Size = New System.Drawing.Size(679, 48)
      Me.FrameUdProduccion.TabIndex = 2
      Me.FrameUdProduccion.TabStop = False
      Me.FrameUdProduccion.Text = "Unidad Producción"
      '
      'FrameOperacion
      '
      Me.FrameOperacion.Controls.Add(Me.picCoste)
      Me.FrameOperacion.Dock = System.Windows.Forms.DockStyle.Top
      Me.FrameOperacion.Location = New System.Drawing.Point(0, 267)
      Me.FrameOperacion.Name = "FrameOperacion"
      Me.FrameOperacion.Size = New System.Drawing.Size(679, 192)
      Me.FrameOperacion.TabIndex = 3
      Me.FrameOperacion.TabStop = False
      Me.FrameOperacion.Text = "Coste Operación"
      '
      'picCoste
      '
      Me.picCoste.Controls.Add(Me.LineSeparacion)
      Me.picCoste.Controls.Add(Me.lblCentro)
      Me.picCoste.Controls.Add(Me.TxtCentro)
      Me.picCoste.Controls.Add(Me.lblLoteMinimo)
      Me.picCoste.Controls.Add(Me.Label9)
      Me.picCoste.Controls.Add(Me.lblTotal)
      Me.picCoste.Controls.Add(Me.lblCosteMO)
      Me.picCoste.Controls.Add(Me.lblTasaMO)
      Me.picCoste.Controls.Add(Me.lblTiempoMO)
      Me.picCoste.Controls.Add(Me.lblCosteEjec)
      Me.picCoste.Controls.Add(Me.lblTasaEjec)
      Me.picCoste.Controls.Add(Me.lblTiempoEjec)
      Me.picCoste.Controls.Add(Me.lblCostePrep)
      Me.picCoste.Controls.Add(Me.lblTasaPrep)
      Me.picCoste.Controls.Add(Me.lblTiempoPrepOp)
      Me.picCoste.Controls.Add(Me.lblCoste)
      Me.picCoste.Controls.Add(Me.lblTasa)
      Me.picCoste.Controls.Add(Me.lblTiempo)
      Me.picCoste.Controls.Add(Me.lblMO)
      Me.picCoste.Controls.Add(Me.lblEjecucion)
      Me.picCoste.Controls.Add(Me.lblPreparacion)
      Me.picCoste.Dock = System.Windows.Forms.DockStyle.Fill
      Me.picCoste.Location = New System.Drawing.Point(3, 17)
      Me.picCoste.Name = "picCoste"
      Me.picCoste.Size = New System.Drawing.Size(673, 172)
      Me.picCoste.TabIndex = 59
      '
      'LineSeparacion
      '
      Me.LineSeparacion.Location = New System.Drawing.Point(96, 136)
      Me.LineSeparacion.Name = "LineSeparacion"
      Me.LineSeparacion.Size = New System.Drawing.Size(381, 3)
      Me.LineSeparacion.TabIndex = 0
      '
      'lblCentro
      '
      Me.lblCentro.Location = New System.Drawing.Point(5, 11)
      Me.lblCentro.Name = "lblCentro"
      Me.lblCentro.Size = New System.Drawing.Size(46, 13)
      Me.lblCentro.TabIndex = 1
      Me.lblCentro.Text = "Centro"
      '
      'TxtCentro
      '
      Me.TxtCentro.DisabledBackColor = System.Drawing.Color.White
      Me.TxtCentro.Enabled = False
      Me.TxtCentro.Location = New System.Drawing.Point(106, 7)
      Me.TxtCentro.Name = "TxtCentro"
      Me.TxtCentro.Size = New System.Drawing.Size(543, 21)
      Me.TxtCentro.TabIndex = 41
      '
      'lblLoteMinimo
      '
      Me.lblLoteMinimo.Location = New System.Drawing.Point(478, 64)
      Me.lblLoteMinimo.Name = "lblLoteMinimo"
      Me.lblLoteMinimo.Size = New System.Drawing.Size(0, 13)
      Me.lblLoteMinimo.TabIndex = 42
      Me.lblLoteMinimo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'Label9
      '
      Me.Label9.Location = New System.Drawing.Point(317, 144)
      Me.Label9.Name = "Label9"
      Me.Label9.Size = New System.Drawing.Size(34, 13)
      Me.Label9.TabIndex = 43
      Me.Label9.Text = "Total"
      Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'lblTotal
      '
      Me.lblTotal.Location = New System.Drawing.Point(383, 144)
      Me.lblTotal.Name = "lblTotal"
      Me.lblTotal.Size = New System.Drawing.Size(0, 13)
      Me.lblTotal.TabIndex = 44
      Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'lblCosteMO
      '
      Me.lblCosteMO.Location = New System.Drawing.Point(383, 112)
      Me.lblCosteMO.Name = "lblCosteMO"
      Me.lblCosteMO.Size = New System.Drawing.Size(0, 13)
      Me.lblCosteMO.TabIndex = 45
      Me.lblCosteMO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'lblTasaMO
      '
      Me.lblTasaMO.Location = New System.Drawing.Point(254, 112)
      Me.lblTasaMO.Name = "lblTasaMO"
      Me.lblTasaMO.Size = New System.Drawing.Size(0, 13)
      Me.lblTasaMO.TabIndex = 46
      Me.lblTasaMO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'lblTiempoMO
      '
      Me.lblTiempoMO.Location = New System.Drawing.Point(103, 112)
      Me.lblTiempoMO.Name = "lblTiempoMO"
      Me.lblTiempoMO.Size = New System.Drawing.Size(0, 13)
      Me.lblTiempoMO.TabIndex = 47
      Me.lblTiempoMO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'lblCosteEjec
      '
      Me.lblCosteEjec.Location = New System.Drawing.Point(383, 88)
      Me.lblCosteEjec.Name = "lblCosteEjec"
      Me.lblCosteEjec.Size = New System.Drawing.Size(0, 13)
      Me.lblCosteEjec.TabIndex = 48
      Me.lblCosteEjec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'lblTasaEjec
      '
      Me.lblTasaEjec.Location = New System.Drawing.Point(254, 88)
      Me.lblTasaEjec.Name = "lblTasaEjec"
      Me.lblTasaEjec.Size = New System.Drawing.Size(0, 13)
      Me.lblTasaEjec.TabIndex = 49
      Me.lblTasaEjec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'lblTiempoEjec
      '
      Me.lblTiempoEjec.Location = New System.Drawing.Point(103, 88)
      Me.lblTiempoEjec.Name = "lblTiempoEjec"
      Me.lblTiempoEjec.Size = New System.Drawing.Size(0, 13)
      Me.lblTiempoEjec.TabIndex = 50
      Me.lblTiempoEjec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'lblCostePrep
      '
      Me.lblCostePrep.Location = New System.Drawing.Point(383, 64)
      Me.lblCostePrep.Name = "lblCostePrep"
      Me.lblCostePrep.Size = New System.Drawing.Size(0, 13)
      Me.lblCostePrep.TabIndex = 51
      Me.lblCostePrep.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'lblTasaPrep
      '
      Me.lblTasaPrep.Location = New System.Drawing.Point(254, 64)
      Me.lblTasaPrep.Name = "lblTasaPrep"
      Me.lblTasaPrep.Size = New System.Drawing.Size(0, 13)
      Me.lblTasaPrep.TabIndex = 52
      Me.lblTasaPrep.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'lblTiempoPrepOp
      '
      Me.lblTiempoPrepOp.Location = New System.Drawing.Point(103, 64)
      Me.lblTiempoPrepOp.Name = "lblTiempoPrepOp"
      Me.lblTiempoPrepOp.Size = New System.Drawing.Size(0, 13)
      Me.lblTiempoPrepOp.TabIndex = 53
      Me.lblTiempoPrepOp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'lblCoste
      '
      Me.lblCoste.Location = New System.Drawing.Point(383, 45)
      Me.lblCoste.Name = "lblCoste"
      Me.lblCoste.Size = New System.Drawing.Size(40, 13)
      Me.lblCoste.TabIndex = 54
      Me.lblCoste.Text = "Coste"
      Me.lblCoste.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'lblTasa
      '
      Me.lblTasa.Location = New System.Drawing.Point(254, 45)
      Me.lblTasa.Name = "lblTasa"
      Me.lblTasa.Size = New System.Drawing.Size(33, 13)
      Me.lblTasa.TabIndex = 55
      Me.lblTasa.Text = "Tasa"
      Me.lblTasa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'lblTiempo
      '
      Me.lblTiempo.Location = New System.Drawing.Point(103, 45)
      Me.lblTiempo.Name = "lblTiempo"
      Me.lblTiempo.Size = New System.Drawing.Size(95, 13)
      Me.lblTiempo.TabIndex = 56
      Me.lblTiempo.Text = "Tiempo (horas)"
      Me.lblTiempo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'lblMO
      '
      Me.lblMO.Location = New System.Drawing.Point(4, 112)
      Me.lblMO.Name = "lblMO"
      Me.lblMO.Size = New System.Drawing.Size(92, 13)
      Me.lblMO.TabIndex = 57
      Me.lblMO.Text = "Mano de Obra:"
      Me.lblMO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'lblEjecucion
      '
      Me.lblEjecucion.Location = New System.Drawing.Point(4, 88)
      Me.lblEjecucion.Name = "lblEjecucion"
      Me.lblEjecucion.Size = New System.Drawing.Size(66, 13)
      Me.lblEjecucion.TabIndex = 58
      Me.lblEjecucion.Text = "Ejecución:"
      Me.lblEjecucion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'lblPreparacion
      '
      Me.lblPreparacion.Location = New System.Drawing.Point(4, 64)
      Me.lblPreparacion.Name = "lblPreparacion"
      Me.lblPreparacion.Size = New System.Drawing.Size(80, 13)
      Me.lblPreparacion.TabIndex = 59
      Me.lblPreparacion.Text = "Preparación:"
      Me.lblPreparacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'TxtOperacion
      '
      Me.TxtOperacion.DisabledBackColor = System.Drawing.Color.White
      Me.TxtOperacion.Enabled = False
      Me.TxtOperacion.Location = New System.Drawing.Point(8, 20)
      Me.TxtOperacion.Name = "TxtOperacion"
      Me.TxtOperacion.Size = New System.Drawing.Size(577, 21)
      Me.TxtOperacion.TabIndex = 0
      '
      'CmdOk
      '
      Me.CmdOk.Location = New System.Drawing.Point(169, 20)
      Me.CmdOk.Name = "CmdOk"
      Me.CmdOk.Size = New System.Drawing.Size(88, 32)
      Me.CmdOk.TabIndex = 0
      Me.CmdOk.Text = "Aceptar"
      '
      'CmdCancel
      '
      Me.CmdCancel.Location = New System.Drawing.Point(395, 20)
      Me.CmdCancel.Name = "CmdCancel"
      Me.CmdCancel.Size = New System.Drawing.Size(88, 32)
      Me.CmdCancel.TabIndex = 1
      Me.CmdCancel.Text = "Cancelar"
      '
      'FrameCabecera
      '
      Me.FrameCabecera.Controls.Add(Me.ChkCiclo)
      Me.FrameCabecera.Controls.Add(Me.TxtOperacion)
      Me.FrameCabecera.Dock = System.Windows.Forms.DockStyle.Top
      Me.FrameCabecera.Location = New System.Drawing.Point(0, 0)
      Me.FrameCabecera.Name = "FrameCabecera"
      Me.FrameCabecera.Size = New System.Drawing.Size(679, 51)
      Me.FrameCabecera.TabIndex = 0
      Me.FrameCabecera.TabStop = False
      Me.FrameCabecera.Text = "Operación"
      '
      'FrameBotones
      '
      Me.FrameBotones.Controls.Add(Me.CmdOk)
      Me.FrameBotones.Controls.Add(Me.CmdCancel)
      Me.FrameBotones.Dock = System.Windows.Forms.DockStyle.Fill
      Me.FrameBotones.Location = New System.Drawing.Point(0, 459)
      Me.FrameBotones.Name = "FrameBotones"
      Me.FrameBotones.Size = New System.Drawing.Size(679, 61)
      Me.FrameBotones.TabIndex = 4
      Me.FrameBotones.TabStop = False
      '
      'FrmOperacionInterna
      '
      Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
      Me.ClientSize = New System.Drawing.Size(679, 520)
      Me.Controls.Add(Me.FrameBotones)
      Me.Controls.Add(Me.FrameOperacion)
      Me.Controls.Add(Me.FrameUdProduccion)
      Me.Controls.Add(Me.FrameInterna)
      Me.Controls.Add(Me.FrameCabecera)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "FrmOperacionInterna"
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "Operación Interna"
      CType(Me.CmbUDTiempoCiclo, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.CmbUDProduccion, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.CmbUdTiempoEjec, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.CmbUdTiempoPrep, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.CmbUdTiempo, System.ComponentModel.ISupportInitialize).EndInit()
      Me.FrameInterna.ResumeLayout(False)
      Me.FrameInterna.PerformLayout()
      Me.FrameUdProduccion.ResumeLayout(False)
      Me.FrameUdProduccion.PerformLayout()
      Me.FrameOperacion.ResumeLayout(False)
      Me.picCoste.ResumeLayout(False)
      Me.picCoste.PerformLayout()
      CType(Me.LineSeparacion, System.ComponentModel.ISupportInitialize).EndInit()
      Me.FrameCabecera.ResumeLayout(False)
      Me.FrameCabecera.PerformLayout()
      Me.FrameBotones.ResumeLayout(False)
      Me.ResumeLayout(False)

   End Sub

End Class
