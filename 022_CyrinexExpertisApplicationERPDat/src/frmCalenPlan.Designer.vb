<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalenPlan
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    Friend WithEvents cmdModificar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdSalir As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario41 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario40 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario39 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario38 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario37 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario36 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario35 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario34 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario33 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario32 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario31 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario30 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario29 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario28 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario27 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario26 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario25 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario24 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario23 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario22 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario21 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario20 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario19 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario18 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario17 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario16 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario15 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario14 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario13 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario12 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario11 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario10 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario9 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario8 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario7 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario6 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario5 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario4 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario3 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario2 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario1 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDiasCalendario0 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAñoAnterior As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAñoSiguiente As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdMesSiguiente As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdMesAnterior As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblVacaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblHorasDisponibles As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblInfor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiMeses As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FwiHorasDisponibles As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FraFestivos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblDomingo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMartes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMiercoles As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblJueves As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblViernes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSabado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblLunes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMes As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DesignerLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cmdModificar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdSalir = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario41 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario40 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario39 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario38 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario37 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario36 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario35 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario34 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario33 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario32 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario31 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario30 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario29 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario28 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario27 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario26 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario25 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario24 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario23 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario22 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario21 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario20 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario19 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario18 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario17 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario16 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario15 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario14 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario13 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario12 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario11 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario10 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario9 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario8 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario7 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario6 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario5 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario4 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario3 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario2 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario1 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbDiasCalendario0 = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdAñoAnterior = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdAñoSiguiente = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdMesSiguiente = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdMesAnterior = New Cyrinex.Expertis.Engine.UI.Button()
        Me.lblVacaciones = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblHorasDisponibles = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblInfor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiMeses = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.FwiHorasDisponibles = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FraFestivos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblDomingo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblMartes = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblMiercoles = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblJueves = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblViernes = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblSabado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblLunes = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblMes = New Cyrinex.Expertis.Engine.UI.Label()
        Me.SuspendLayout()
        '
        'cmdModificar
        '
        Me.cmdModificar.Location = New System.Drawing.Point(206, 394)
        Me.cmdModificar.Name = "cmdModificar"
        Me.cmdModificar.Size = New System.Drawing.Size(81, 25)
        Me.cmdModificar.TabIndex = 60
        Me.cmdModificar.Text = "Modificar"
        '
        'cmdSalir
        '
        Me.cmdSalir.Location = New System.Drawing.Point(292, 394)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(81, 25)
        Me.cmdSalir.TabIndex = 57
        Me.cmdSalir.Text = "Salir"
        '
        'cmbDiasCalendario41
        '
        Me.cmbDiasCalendario41.Location = New System.Drawing.Point(291, 269)
        Me.cmbDiasCalendario41.Name = "cmbDiasCalendario41"
        Me.cmbDiasCalendario41.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario41.TabIndex = 45
        '
        'cmbDiasCalendario40
        '
        Me.cmbDiasCalendario40.Location = New System.Drawing.Point(251, 269)
        Me.cmbDiasCalendario40.Name = "cmbDiasCalendario40"
        Me.cmbDiasCalendario40.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario40.TabIndex = 44
        '
        'cmbDiasCalendario39
        '
        Me.cmbDiasCalendario39.Location = New System.Drawing.Point(211, 269)
        Me.cmbDiasCalendario39.Name = "cmbDiasCalendario39"
        Me.cmbDiasCalendario39.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario39.TabIndex = 43
        '
        'cmbDiasCalendario38
        '
        Me.cmbDiasCalendario38.Location = New System.Drawing.Point(171, 269)
        Me.cmbDiasCalendario38.Name = "cmbDiasCalendario38"
        Me.cmbDiasCalendario38.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario38.TabIndex = 42
        '
        'cmbDiasCalendario37
        '
        Me.cmbDiasCalendario37.Location = New System.Drawing.Point(131, 269)
        Me.cmbDiasCalendario37.Name = "cmbDiasCalendario37"
        Me.cmbDiasCalendario37.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario37.TabIndex = 41
        '
        'cmbDiasCalendario36
        '
        Me.cmbDiasCalendario36.Location = New System.Drawing.Point(91, 269)
        Me.cmbDiasCalendario36.Name = "cmbDiasCalendario36"
        Me.cmbDiasCalendario36.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario36.TabIndex = 40
        '
        'cmbDiasCalendario35
        '
        Me.cmbDiasCalendario35.Location = New System.Drawing.Point(51, 269)
        Me.cmbDiasCalendario35.Name = "cmbDiasCalendario35"
        Me.cmbDiasCalendario35.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario35.TabIndex = 39
        '
        'cmbDiasCalendario34
        '
        Me.cmbDiasCalendario34.Location = New System.Drawing.Point(291, 229)
        Me.cmbDiasCalendario34.Name = "cmbDiasCalendario34"
        Me.cmbDiasCalendario34.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario34.TabIndex = 38
        '
        'cmbDiasCalendario33
        '
        Me.cmbDiasCalendario33.Location = New System.Drawing.Point(251, 229)
        Me.cmbDiasCalendario33.Name = "cmbDiasCalendario33"
        Me.cmbDiasCalendario33.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario33.TabIndex = 37
        '
        'cmbDiasCalendario32
        '
        Me.cmbDiasCalendario32.Location = New System.Drawing.Point(211, 229)
        Me.cmbDiasCalendario32.Name = "cmbDiasCalendario32"
        Me.cmbDiasCalendario32.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario32.TabIndex = 36
        '
        'cmbDiasCalendario31
        '
        Me.cmbDiasCalendario31.Location = New System.Drawing.Point(171, 229)
        Me.cmbDiasCalendario31.Name = "cmbDiasCalendario31"
        Me.cmbDiasCalendario31.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario31.TabIndex = 35
        '
        'cmbDiasCalendario30
        '
        Me.cmbDiasCalendario30.Location = New System.Drawing.Point(131, 229)
        Me.cmbDiasCalendario30.Name = "cmbDiasCalendario30"
        Me.cmbDiasCalendario30.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario30.TabIndex = 34
        '
        'cmbDiasCalendario29
        '
        Me.cmbDiasCalendario29.Location = New System.Drawing.Point(91, 229)
        Me.cmbDiasCalendario29.Name = "cmbDiasCalendario29"
        Me.cmbDiasCalendario29.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario29.TabIndex = 33
        '
        'cmbDiasCalendario28
        '
        Me.cmbDiasCalendario28.Location = New System.Drawing.Point(51, 229)
        Me.cmbDiasCalendario28.Name = "cmbDiasCalendario28"
        Me.cmbDiasCalendario28.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario28.TabIndex = 32
        '
        'cmbDiasCalendario27
        '
        Me.cmbDiasCalendario27.Location = New System.Drawing.Point(291, 189)
        Me.cmbDiasCalendario27.Name = "cmbDiasCalendario27"
        Me.cmbDiasCalendario27.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario27.TabIndex = 31
        '
        'cmbDiasCalendario26
        '
        Me.cmbDiasCalendario26.Location = New System.Drawing.Point(251, 189)
        Me.cmbDiasCalendario26.Name = "cmbDiasCalendario26"
        Me.cmbDiasCalendario26.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario26.TabIndex = 30
        '
        'cmbDiasCalendario25
        '
        Me.cmbDiasCalendario25.Location = New System.Drawing.Point(211, 189)
        Me.cmbDiasCalendario25.Name = "cmbDiasCalendario25"
        Me.cmbDiasCalendario25.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario25.TabIndex = 29
        '
        'cmbDiasCalendario24
        '
        Me.cmbDiasCalendario24.Location = New System.Drawing.Point(171, 189)
        Me.cmbDiasCalendario24.Name = "cmbDiasCalendario24"
        Me.cmbDiasCalendario24.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario24.TabIndex = 28
        '
        'cmbDiasCalendario23
        '
        Me.cmbDiasCalendario23.Location = New System.Drawing.Point(131, 189)
        Me.cmbDiasCalendario23.Name = "cmbDiasCalendario23"
        Me.cmbDiasCalendario23.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario23.TabIndex = 27
        '
        'cmbDiasCalendario22
        '
        Me.cmbDiasCalendario22.Location = New System.Drawing.Point(91, 189)
        Me.cmbDiasCalendario22.Name = "cmbDiasCalendario22"
        Me.cmbDiasCalendario22.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario22.TabIndex = 26
        '
        'cmbDiasCalendario21
        '
        Me.cmbDiasCalendario21.Location = New System.Drawing.Point(51, 189)
        Me.cmbDiasCalendario21.Name = "cmbDiasCalendario21"
        Me.cmbDiasCalendario21.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario21.TabIndex = 25
        '
        'cmbDiasCalendario20
        '
        Me.cmbDiasCalendario20.Location = New System.Drawing.Point(291, 149)
        Me.cmbDiasCalendario20.Name = "cmbDiasCalendario20"
        Me.cmbDiasCalendario20.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario20.TabIndex = 24
        '
        'cmbDiasCalendario19
        '
        Me.cmbDiasCalendario19.Location = New System.Drawing.Point(251, 149)
        Me.cmbDiasCalendario19.Name = "cmbDiasCalendario19"
        Me.cmbDiasCalendario19.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario19.TabIndex = 23
        '
        'cmbDiasCalendario18
        '
        Me.cmbDiasCalendario18.Location = New System.Drawing.Point(211, 149)
        Me.cmbDiasCalendario18.Name = "cmbDiasCalendario18"
        Me.cmbDiasCalendario18.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario18.TabIndex = 22
        '
        'cmbDiasCalendario17
        '
        Me.cmbDiasCalendario17.Location = New System.Drawing.Point(171, 149)
        Me.cmbDiasCalendario17.Name = "cmbDiasCalendario17"
        Me.cmbDiasCalendario17.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario17.TabIndex = 21
        '
        'cmbDiasCalendario16
        '
        Me.cmbDiasCalendario16.Location = New System.Drawing.Point(131, 149)
        Me.cmbDiasCalendario16.Name = "cmbDiasCalendario16"
        Me.cmbDiasCalendario16.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario16.TabIndex = 20
        '
        'cmbDiasCalendario15
        '
        Me.cmbDiasCalendario15.Location = New System.Drawing.Point(91, 149)
        Me.cmbDiasCalendario15.Name = "cmbDiasCalendario15"
        Me.cmbDiasCalendario15.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario15.TabIndex = 19
        '
        'cmbDiasCalendario14
        '
        Me.cmbDiasCalendario14.Location = New System.Drawing.Point(51, 149)
        Me.cmbDiasCalendario14.Name = "cmbDiasCalendario14"
        Me.cmbDiasCalendario14.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario14.TabIndex = 18
        '
        'cmbDiasCalendario13
        '
        Me.cmbDiasCalendario13.Location = New System.Drawing.Point(291, 109)
        Me.cmbDiasCalendario13.Name = "cmbDiasCalendario13"
        Me.cmbDiasCalendario13.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario13.TabIndex = 17
        '
        'cmbDiasCalendario12
        '
        Me.cmbDiasCalendario12.Location = New System.Drawing.Point(251, 109)
        Me.cmbDiasCalendario12.Name = "cmbDiasCalendario12"
        Me.cmbDiasCalendario12.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario12.TabIndex = 16
        '
        'cmbDiasCalendario11
        '
        Me.cmbDiasCalendario11.Location = New System.Drawing.Point(211, 109)
        Me.cmbDiasCalendario11.Name = "cmbDiasCalendario11"
        Me.cmbDiasCalendario11.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario11.TabIndex = 15
        '
        'cmbDiasCalendario10
        '
        Me.cmbDiasCalendario10.Location = New System.Drawing.Point(171, 109)
        Me.cmbDiasCalendario10.Name = "cmbDiasCalendario10"
        Me.cmbDiasCalendario10.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario10.TabIndex = 14
        '
        'cmbDiasCalendario9
        '
        Me.cmbDiasCalendario9.Location = New System.Drawing.Point(131, 109)
        Me.cmbDiasCalendario9.Name = "cmbDiasCalendario9"
        Me.cmbDiasCalendario9.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario9.TabIndex = 13
        '
        'cmbDiasCalendario8
        '
        Me.cmbDiasCalendario8.Location = New System.Drawing.Point(91, 109)
        Me.cmbDiasCalendario8.Name = "cmbDiasCalendario8"
        Me.cmbDiasCalendario8.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario8.TabIndex = 12
        '
        'cmbDiasCalendario7
        '
        Me.cmbDiasCalendario7.Location = New System.Drawing.Point(51, 109)
        Me.cmbDiasCalendario7.Name = "cmbDiasCalendario7"
        Me.cmbDiasCalendario7.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario7.TabIndex = 11
        '
        'cmbDiasCalendario6
        '
        Me.cmbDiasCalendario6.Location = New System.Drawing.Point(291, 69)
        Me.cmbDiasCalendario6.Name = "cmbDiasCalendario6"
        Me.cmbDiasCalendario6.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario6.TabIndex = 10
        '
        'cmbDiasCalendario5
        '
        Me.cmbDiasCalendario5.Location = New System.Drawing.Point(251, 69)
        Me.cmbDiasCalendario5.Name = "cmbDiasCalendario5"
        Me.cmbDiasCalendario5.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario5.TabIndex = 9
        '
        'cmbDiasCalendario4
        '
        Me.cmbDiasCalendario4.Location = New System.Drawing.Point(211, 69)
        Me.cmbDiasCalendario4.Name = "cmbDiasCalendario4"
        Me.cmbDiasCalendario4.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario4.TabIndex = 8
        '
        'cmbDiasCalendario3
        '
        Me.cmbDiasCalendario3.Location = New System.Drawing.Point(171, 69)
        Me.cmbDiasCalendario3.Name = "cmbDiasCalendario3"
        Me.cmbDiasCalendario3.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario3.TabIndex = 7
        '
        'cmbDiasCalendario2
        '
        Me.cmbDiasCalendario2.Location = New System.Drawing.Point(131, 69)
        Me.cmbDiasCalendario2.Name = "cmbDiasCalendario2"
        Me.cmbDiasCalendario2.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario2.TabIndex = 6
        '
        'cmbDiasCalendario1
        '
        Me.cmbDiasCalendario1.Location = New System.Drawing.Point(91, 69)
        Me.cmbDiasCalendario1.Name = "cmbDiasCalendario1"
        Me.cmbDiasCalendario1.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario1.TabIndex = 5
        '
        'cmbDiasCalendario0
        '
        Me.cmbDiasCalendario0.Location = New System.Drawing.Point(51, 69)
        Me.cmbDiasCalendario0.Name = "cmbDiasCalendario0"
        Me.cmbDiasCalendario0.Size = New System.Drawing.Size(41, 41)
        Me.cmbDiasCalendario0.TabIndex = 4
        '
        'cmdAñoAnterior
        '
        Me.cmdAñoAnterior.Location = New System.Drawing.Point(220, 6)
        Me.cmdAñoAnterior.Name = "cmdAñoAnterior"
        Me.cmdAñoAnterior.Size = New System.Drawing.Size(25, 25)
        Me.cmdAñoAnterior.TabIndex = 2
        Me.cmdAñoAnterior.Text = "<"
        '
        'cmdAñoSiguiente
        '
        Me.cmdAñoSiguiente.Location = New System.Drawing.Point(356, 6)
        Me.cmdAñoSiguiente.Name = "cmdAñoSiguiente"
        Me.cmdAñoSiguiente.Size = New System.Drawing.Size(25, 25)
        Me.cmdAñoSiguiente.TabIndex = 3
        Me.cmdAñoSiguiente.Text = ">"
        '
        'cmdMesSiguiente
        '
        Me.cmdMesSiguiente.Location = New System.Drawing.Point(188, 6)
        Me.cmdMesSiguiente.Name = "cmdMesSiguiente"
        Me.cmdMesSiguiente.Size = New System.Drawing.Size(25, 25)
        Me.cmdMesSiguiente.TabIndex = 0
        Me.cmdMesSiguiente.Text = ">"
        '
        'cmdMesAnterior
        '
        Me.cmdMesAnterior.Location = New System.Drawing.Point(4, 6)
        Me.cmdMesAnterior.Name = "cmdMesAnterior"
        Me.cmdMesAnterior.Size = New System.Drawing.Size(25, 25)
        Me.cmdMesAnterior.TabIndex = 1
        Me.cmdMesAnterior.Text = "<"
        '
        'lblVacaciones
        '
        Me.lblVacaciones.Location = New System.Drawing.Point(124, 335)
        Me.lblVacaciones.Name = "lblVacaciones"
        Me.lblVacaciones.Size = New System.Drawing.Size(114, 17)
        Me.lblVacaciones.TabIndex = 61
        Me.lblVacaciones.Tag = "IdRec=8684;"
        Me.lblVacaciones.Text = "Mes de Vacaciones:"
        '
        'lblHorasDisponibles
        '
        Me.lblHorasDisponibles.Location = New System.Drawing.Point(260, 335)
        Me.lblHorasDisponibles.Name = "lblHorasDisponibles"
        Me.lblHorasDisponibles.Size = New System.Drawing.Size(108, 17)
        Me.lblHorasDisponibles.TabIndex = 62
        Me.lblHorasDisponibles.Tag = "IdRec=8683;"
        Me.lblHorasDisponibles.Text = "Horas disponibles:"
        '
        'lblInfor
        '
        Me.lblInfor.Location = New System.Drawing.Point(17, 388)
        Me.lblInfor.Name = "lblInfor"
        Me.lblInfor.Size = New System.Drawing.Size(249, 33)
        Me.lblInfor.TabIndex = 63
        Me.lblInfor.Tag = "IdRec=8682;"
        Me.lblInfor.Text = "Actualizando calendario actual..."
        Me.lblInfor.Visible = False
        '
        'FwiMeses
        '
        DesignerLayout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithError" & _
        "sFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWit" & _
        "hErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedS" & _
        "tyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionForma" & _
        "tStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Pre" & _
        "definedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatSt" & _
        "yle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle><" & _
        "/GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Pred" & _
        "efinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewR" & _
        "owFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><Predefin" & _
        "edStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><P" & _
        "redefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><Selec" & _
        "tedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedS" & _
        "tyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderSt" & _
        "yle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppeara" & _
        "nce>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><Al" & _
        "lowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVi" & _
        "sible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXL" & _
        "ayoutData>"
        Me.FwiMeses.DesignTimeLayout = DesignerLayout
        Me.FwiMeses.Location = New System.Drawing.Point(124, 359)
        Me.FwiMeses.Name = "FwiMeses"
        Me.FwiMeses.Size = New System.Drawing.Size(96, 21)
        Me.FwiMeses.TabIndex = 62
        '
        'FwiHorasDisponibles
        '
        Me.FwiHorasDisponibles.Location = New System.Drawing.Point(259, 359)
        Me.FwiHorasDisponibles.Name = "FwiHorasDisponibles"
        Me.FwiHorasDisponibles.Size = New System.Drawing.Size(105, 21)
        Me.FwiHorasDisponibles.TabIndex = 61
        Me.FwiHorasDisponibles.Text = "FwInput1"
        '
        'FraFestivos
        '
        Me.FraFestivos.Location = New System.Drawing.Point(4, 317)
        Me.FraFestivos.Name = "FraFestivos"
        Me.FraFestivos.Size = New System.Drawing.Size(377, 112)
        Me.FraFestivos.TabIndex = 55
        Me.FraFestivos.TabStop = False
        Me.FraFestivos.Text = "Festivos:"
        '
        'lblDomingo
        '
        Me.lblDomingo.Location = New System.Drawing.Point(304, 38)
        Me.lblDomingo.Name = "lblDomingo"
        Me.lblDomingo.Size = New System.Drawing.Size(17, 25)
        Me.lblDomingo.TabIndex = 64
        Me.lblDomingo.Tag = "IdRec=1441;"
        Me.lblDomingo.Text = "D"
        '
        'lblMartes
        '
        Me.lblMartes.Location = New System.Drawing.Point(102, 38)
        Me.lblMartes.Name = "lblMartes"
        Me.lblMartes.Size = New System.Drawing.Size(17, 25)
        Me.lblMartes.TabIndex = 65
        Me.lblMartes.Tag = "IdRec=55155;"
        Me.lblMartes.Text = "M"
        '
        'lblMiercoles
        '
        Me.lblMiercoles.Location = New System.Drawing.Point(144, 38)
        Me.lblMiercoles.Name = "lblMiercoles"
        Me.lblMiercoles.Size = New System.Drawing.Size(17, 25)
        Me.lblMiercoles.TabIndex = 66
        Me.lblMiercoles.Tag = "IdRec=5564;"
        Me.lblMiercoles.Text = "X"
        '
        'lblJueves
        '
        Me.lblJueves.Location = New System.Drawing.Point(186, 38)
        Me.lblJueves.Name = "lblJueves"
        Me.lblJueves.Size = New System.Drawing.Size(17, 25)
        Me.lblJueves.TabIndex = 67
        Me.lblJueves.Tag = "IdRec=8685;"
        Me.lblJueves.Text = "J"
        '
        'lblViernes
        '
        Me.lblViernes.Location = New System.Drawing.Point(224, 38)
        Me.lblViernes.Name = "lblViernes"
        Me.lblViernes.Size = New System.Drawing.Size(17, 25)
        Me.lblViernes.TabIndex = 68
        Me.lblViernes.Tag = "IdRec=8686;"
        Me.lblViernes.Text = "V"
        '
        'lblSabado
        '
        Me.lblSabado.Location = New System.Drawing.Point(265, 38)
        Me.lblSabado.Name = "lblSabado"
        Me.lblSabado.Size = New System.Drawing.Size(17, 25)
        Me.lblSabado.TabIndex = 69
        Me.lblSabado.Tag = "IdRec=8687;"
        Me.lblSabado.Text = "S"
        '
        'lblLunes
        '
        Me.lblLunes.Location = New System.Drawing.Point(62, 38)
        Me.lblLunes.Name = "lblLunes"
        Me.lblLunes.Size = New System.Drawing.Size(17, 25)
        Me.lblLunes.TabIndex = 70
        Me.lblLunes.Tag = "IdRec=8688;"
        Me.lblLunes.Text = "L"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(252, 6)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(97, 25)
        Me.lblAño.TabIndex = 71
        Me.lblAño.Tag = "IdRec=0;"
        '
        'lblMes
        '
        Me.lblMes.Location = New System.Drawing.Point(44, 6)
        Me.lblMes.Name = "lblMes"
        Me.lblMes.Size = New System.Drawing.Size(137, 25)
        Me.lblMes.TabIndex = 72
        Me.lblMes.Tag = "IdRec=0;"
        '
        'frmCalenPlan
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(384, 437)
        Me.Controls.Add(Me.cmdModificar)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.cmbDiasCalendario41)
        Me.Controls.Add(Me.cmbDiasCalendario40)
        Me.Controls.Add(Me.cmbDiasCalendario39)
        Me.Controls.Add(Me.cmbDiasCalendario38)
        Me.Controls.Add(Me.cmbDiasCalendario37)
        Me.Controls.Add(Me.cmbDiasCalendario36)
        Me.Controls.Add(Me.cmbDiasCalendario35)
        Me.Controls.Add(Me.cmbDiasCalendario34)
        Me.Controls.Add(Me.cmbDiasCalendario33)
        Me.Controls.Add(Me.cmbDiasCalendario32)
        Me.Controls.Add(Me.cmbDiasCalendario31)
        Me.Controls.Add(Me.cmbDiasCalendario30)
        Me.Controls.Add(Me.cmbDiasCalendario29)
        Me.Controls.Add(Me.cmbDiasCalendario28)
        Me.Controls.Add(Me.cmbDiasCalendario27)
        Me.Controls.Add(Me.cmbDiasCalendario26)
        Me.Controls.Add(Me.cmbDiasCalendario25)
        Me.Controls.Add(Me.cmbDiasCalendario24)
        Me.Controls.Add(Me.cmbDiasCalendario23)
        Me.Controls.Add(Me.cmbDiasCalendario22)
        Me.Controls.Add(Me.cmbDiasCalendario21)
        Me.Controls.Add(Me.cmbDiasCalendario20)
        Me.Controls.Add(Me.cmbDiasCalendario19)
        Me.Controls.Add(Me.cmbDiasCalendario18)
        Me.Controls.Add(Me.cmbDiasCalendario17)
        Me.Controls.Add(Me.cmbDiasCalendario16)
        Me.Controls.Add(Me.cmbDiasCalendario15)
        Me.Controls.Add(Me.cmbDiasCalendario14)
        Me.Controls.Add(Me.cmbDiasCalendario13)
        Me.Controls.Add(Me.cmbDiasCalendario12)
        Me.Controls.Add(Me.cmbDiasCalendario11)
        Me.Controls.Add(Me.cmbDiasCalendario10)
        Me.Controls.Add(Me.cmbDiasCalendario9)
        Me.Controls.Add(Me.cmbDiasCalendario8)
        Me.Controls.Add(Me.cmbDiasCalendario7)
        Me.Controls.Add(Me.cmbDiasCalendario6)
        Me.Controls.Add(Me.cmbDiasCalendario5)
        Me.Controls.Add(Me.cmbDiasCalendario4)
        Me.Controls.Add(Me.cmbDiasCalendario3)
        Me.Controls.Add(Me.cmbDiasCalendario2)
        Me.Controls.Add(Me.cmbDiasCalendario1)
        Me.Controls.Add(Me.cmbDiasCalendario0)
        Me.Controls.Add(Me.cmdAñoAnterior)
        Me.Controls.Add(Me.cmdAñoSiguiente)
        Me.Controls.Add(Me.cmdMesSiguiente)
        Me.Controls.Add(Me.cmdMesAnterior)
        Me.Controls.Add(Me.lblVacaciones)
        Me.Controls.Add(Me.lblHorasDisponibles)
        Me.Controls.Add(Me.lblInfor)
        Me.Controls.Add(Me.FwiMeses)
        Me.Controls.Add(Me.FwiHorasDisponibles)
        Me.Controls.Add(Me.FraFestivos)
        Me.Controls.Add(Me.lblDomingo)
        Me.Controls.Add(Me.lblMartes)
        Me.Controls.Add(Me.lblMiercoles)
        Me.Controls.Add(Me.lblJueves)
        Me.Controls.Add(Me.lblViernes)
        Me.Controls.Add(Me.lblSabado)
        Me.Controls.Add(Me.lblLunes)
        Me.Controls.Add(Me.lblAño)
        Me.Controls.Add(Me.lblMes)
        Me.Name = "frmCalenPlan"
        Me.Text = """Planificación de calendario"""
        Me.ResumeLayout(False)

    End Sub

End Class
