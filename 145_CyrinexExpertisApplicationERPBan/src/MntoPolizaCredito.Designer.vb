<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoPolizaCredito
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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

    Friend WithEvents lblIDBancoPropio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDBancoPropio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FrameIntereses As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrameDatosForm As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrameComisionGasto As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrameObservaciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FramePoliza As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ulbDescBancoPropio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblLimitePoliza As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbLimitePoliza As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFechaApertura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaApertura As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaFinalizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaFinalizacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblMesesCargo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbMesesCargo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblInteresPoliza As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbInteresPoliza As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblInteresNoDisponibilidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbInteresNoDisponibilidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblInteresExcedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbInteresExcedido As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblComApertura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbComApertura As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblAperturaMinimo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbAperturaMinimo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblComEstudio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbComEstudio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblEstudioMinimo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbEstudioMinimo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblComCancelacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIntereses As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblComisiones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAst1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbComCancelacion As Cyrinex.Expertis.Engine.UI.NumericTextBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FramePoliza = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulbDescBancoPropio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDBancoPropio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDBancoPropio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblLimitePoliza = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbLimitePoliza = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FrameIntereses = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAst1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIntereses = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbInteresExcedido = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbInteresNoDisponibilidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbInteresPoliza = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblInteresPoliza = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblInteresNoDisponibilidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblInteresExcedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrameDatosForm = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ntbMesesCargo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.clbFechaFinalizacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaApertura = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaApertura = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFinalizacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMesesCargo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrameComisionGasto = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblComisiones = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbComCancelacion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbEstudioMinimo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbComEstudio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbAperturaMinimo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbComApertura = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblComApertura = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAperturaMinimo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblComEstudio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEstudioMinimo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblComCancelacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrameObservaciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.FramePoliza.SuspendLayout()
        Me.FrameIntereses.SuspendLayout()
        Me.FrameDatosForm.SuspendLayout()
        Me.FrameComisionGasto.SuspendLayout()
        Me.FrameObservaciones.SuspendLayout()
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
        Me.MainPanel.Controls.Add(Me.FrameIntereses)
        Me.MainPanel.Controls.Add(Me.FrameComisionGasto)
        Me.MainPanel.Controls.Add(Me.FrameObservaciones)
        Me.MainPanel.Controls.Add(Me.FrameDatosForm)
        Me.MainPanel.Controls.Add(Me.FramePoliza)
        Me.MainPanel.Size = New System.Drawing.Size(792, 532)
        '
        'FramePoliza
        '
        Me.FramePoliza.Controls.Add(Me.ulbDescBancoPropio)
        Me.FramePoliza.Controls.Add(Me.advIDBancoPropio)
        Me.FramePoliza.Controls.Add(Me.lblIDBancoPropio)
        Me.FramePoliza.Controls.Add(Me.lblLimitePoliza)
        Me.FramePoliza.Controls.Add(Me.ntbLimitePoliza)
        Me.FramePoliza.Dock = System.Windows.Forms.DockStyle.Top
        Me.FramePoliza.Location = New System.Drawing.Point(0, 0)
        Me.FramePoliza.Name = "FramePoliza"
        Me.FramePoliza.Size = New System.Drawing.Size(792, 88)
        Me.FramePoliza.TabIndex = 1
        Me.FramePoliza.TabStop = False
        Me.FramePoliza.Text = "Datos Póliza"
        '
        'ulbDescBancoPropio
        '
        Me.TryDataBinding(Me.ulbDescBancoPropio, New System.Windows.Forms.Binding("Text", Me.advIDBancoPropio, "DescBancoPropio", True))
        Me.ulbDescBancoPropio.Location = New System.Drawing.Point(248, 24)
        Me.ulbDescBancoPropio.Name = "ulbDescBancoPropio"
        Me.ulbDescBancoPropio.Size = New System.Drawing.Size(376, 23)
        Me.ulbDescBancoPropio.TabIndex = 2
        '
        'advIDBancoPropio
        '
        Me.TryDataBinding(Me.advIDBancoPropio, New System.Windows.Forms.Binding("Text", Me, "IDBancoPropio", True))
        Me.advIDBancoPropio.DisabledBackColor = System.Drawing.Color.White
        Me.advIDBancoPropio.DisplayField = "IDBancoPropio"
        Me.advIDBancoPropio.EntityName = "BancoPropio"
        Me.advIDBancoPropio.Location = New System.Drawing.Point(120, 24)
        Me.advIDBancoPropio.Name = "advIDBancoPropio"
        Me.advIDBancoPropio.PrimaryDataFields = "IDBancoPropio"
        Me.advIDBancoPropio.SecondaryDataFields = "IDBancoPropio"
        Me.advIDBancoPropio.Size = New System.Drawing.Size(120, 23)
        Me.advIDBancoPropio.TabIndex = 1
        Me.advIDBancoPropio.ViewName = "tbMaestroBancoPropio"
        '
        'lblIDBancoPropio
        '
        Me.lblIDBancoPropio.Location = New System.Drawing.Point(8, 29)
        Me.lblIDBancoPropio.Name = "lblIDBancoPropio"
        Me.lblIDBancoPropio.Size = New System.Drawing.Size(42, 13)
        Me.lblIDBancoPropio.TabIndex = 0
        Me.lblIDBancoPropio.Text = "Banco"
        Me.lblIDBancoPropio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLimitePoliza
        '
        Me.lblLimitePoliza.Location = New System.Drawing.Point(8, 60)
        Me.lblLimitePoliza.Name = "lblLimitePoliza"
        Me.lblLimitePoliza.Size = New System.Drawing.Size(110, 13)
        Me.lblLimitePoliza.TabIndex = 0
        Me.lblLimitePoliza.Text = "Límite de la Póliza"
        Me.lblLimitePoliza.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntbLimitePoliza
        '
        Me.TryDataBinding(Me.ntbLimitePoliza, New System.Windows.Forms.Binding("Value", Me, "LimitePoliza", True))
        Me.ntbLimitePoliza.DisabledBackColor = System.Drawing.Color.White
        Me.ntbLimitePoliza.Location = New System.Drawing.Point(120, 56)
        Me.ntbLimitePoliza.Name = "ntbLimitePoliza"
        Me.ntbLimitePoliza.Size = New System.Drawing.Size(121, 21)
        Me.ntbLimitePoliza.TabIndex = 2
        '
        'FrameIntereses
        '
        Me.FrameIntereses.Controls.Add(Me.Label3)
        Me.FrameIntereses.Controls.Add(Me.Label2)
        Me.FrameIntereses.Controls.Add(Me.lblAst1)
        Me.FrameIntereses.Controls.Add(Me.lblIntereses)
        Me.FrameIntereses.Controls.Add(Me.ntbInteresExcedido)
        Me.FrameIntereses.Controls.Add(Me.ntbInteresNoDisponibilidad)
        Me.FrameIntereses.Controls.Add(Me.ntbInteresPoliza)
        Me.FrameIntereses.Controls.Add(Me.lblInteresPoliza)
        Me.FrameIntereses.Controls.Add(Me.lblInteresNoDisponibilidad)
        Me.FrameIntereses.Controls.Add(Me.lblInteresExcedido)
        Me.FrameIntereses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrameIntereses.Location = New System.Drawing.Point(0, 144)
        Me.FrameIntereses.Name = "FrameIntereses"
        Me.FrameIntereses.Size = New System.Drawing.Size(312, 140)
        Me.FrameIntereses.TabIndex = 6
        Me.FrameIntereses.TabStop = False
        Me.FrameIntereses.Text = "Intereses"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(289, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "(*)"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(289, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "(*)"
        '
        'lblAst1
        '
        Me.lblAst1.Location = New System.Drawing.Point(289, 50)
        Me.lblAst1.Name = "lblAst1"
        Me.lblAst1.Size = New System.Drawing.Size(24, 13)
        Me.lblAst1.TabIndex = 10
        Me.lblAst1.Text = "(*)"
        '
        'lblIntereses
        '
        Me.lblIntereses.Location = New System.Drawing.Point(5, 22)
        Me.lblIntereses.Name = "lblIntereses"
        Me.lblIntereses.Size = New System.Drawing.Size(319, 13)
        Me.lblIntereses.TabIndex = 9
        Me.lblIntereses.Text = "(*)Los valores se introducirán en % dividido entre 100"
        '
        'ntbInteresExcedido
        '
        Me.TryDataBinding(Me.ntbInteresExcedido, New System.Windows.Forms.Binding("Value", Me, "InteresExcedido", True))
        Me.ntbInteresExcedido.DecimalDigits = 4
        Me.ntbInteresExcedido.DisabledBackColor = System.Drawing.Color.White
        Me.ntbInteresExcedido.Location = New System.Drawing.Point(168, 114)
        Me.ntbInteresExcedido.Name = "ntbInteresExcedido"
        Me.ntbInteresExcedido.Size = New System.Drawing.Size(121, 21)
        Me.ntbInteresExcedido.TabIndex = 8
        '
        'ntbInteresNoDisponibilidad
        '
        Me.TryDataBinding(Me.ntbInteresNoDisponibilidad, New System.Windows.Forms.Binding("Value", Me, "InteresNoDisponibilidad", True))
        Me.ntbInteresNoDisponibilidad.DecimalDigits = 4
        Me.ntbInteresNoDisponibilidad.DisabledBackColor = System.Drawing.Color.White
        Me.ntbInteresNoDisponibilidad.Location = New System.Drawing.Point(168, 82)
        Me.ntbInteresNoDisponibilidad.Name = "ntbInteresNoDisponibilidad"
        Me.ntbInteresNoDisponibilidad.Size = New System.Drawing.Size(121, 21)
        Me.ntbInteresNoDisponibilidad.TabIndex = 7
        '
        'ntbInteresPoliza
        '
        Me.TryDataBinding(Me.ntbInteresPoliza, New System.Windows.Forms.Binding("Value", Me, "InteresPoliza", True))
        Me.ntbInteresPoliza.DecimalDigits = 4
        Me.ntbInteresPoliza.DisabledBackColor = System.Drawing.Color.White
        Me.ntbInteresPoliza.Location = New System.Drawing.Point(168, 50)
        Me.ntbInteresPoliza.Name = "ntbInteresPoliza"
        Me.ntbInteresPoliza.Size = New System.Drawing.Size(121, 21)
        Me.ntbInteresPoliza.TabIndex = 6
        '
        'lblInteresPoliza
        '
        Me.lblInteresPoliza.Location = New System.Drawing.Point(8, 54)
        Me.lblInteresPoliza.Name = "lblInteresPoliza"
        Me.lblInteresPoliza.Size = New System.Drawing.Size(85, 13)
        Me.lblInteresPoliza.TabIndex = 0
        Me.lblInteresPoliza.Text = "Interés Póliza"
        Me.lblInteresPoliza.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInteresNoDisponibilidad
        '
        Me.lblInteresNoDisponibilidad.Location = New System.Drawing.Point(8, 86)
        Me.lblInteresNoDisponibilidad.Name = "lblInteresNoDisponibilidad"
        Me.lblInteresNoDisponibilidad.Size = New System.Drawing.Size(150, 13)
        Me.lblInteresNoDisponibilidad.TabIndex = 2
        Me.lblInteresNoDisponibilidad.Text = "Interés No Disponibilidad"
        Me.lblInteresNoDisponibilidad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInteresExcedido
        '
        Me.lblInteresExcedido.Location = New System.Drawing.Point(8, 118)
        Me.lblInteresExcedido.Name = "lblInteresExcedido"
        Me.lblInteresExcedido.Size = New System.Drawing.Size(103, 13)
        Me.lblInteresExcedido.TabIndex = 4
        Me.lblInteresExcedido.Text = "Interés Excedido"
        Me.lblInteresExcedido.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrameDatosForm
        '
        Me.FrameDatosForm.Controls.Add(Me.ntbMesesCargo)
        Me.FrameDatosForm.Controls.Add(Me.clbFechaFinalizacion)
        Me.FrameDatosForm.Controls.Add(Me.clbFechaApertura)
        Me.FrameDatosForm.Controls.Add(Me.lblFechaApertura)
        Me.FrameDatosForm.Controls.Add(Me.lblFechaFinalizacion)
        Me.FrameDatosForm.Controls.Add(Me.lblMesesCargo)
        Me.FrameDatosForm.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameDatosForm.Location = New System.Drawing.Point(0, 88)
        Me.FrameDatosForm.Name = "FrameDatosForm"
        Me.FrameDatosForm.Size = New System.Drawing.Size(792, 56)
        Me.FrameDatosForm.TabIndex = 3
        Me.FrameDatosForm.TabStop = False
        Me.FrameDatosForm.Text = "Datos Formalización"
        '
        'ntbMesesCargo
        '
        Me.TryDataBinding(Me.ntbMesesCargo, New System.Windows.Forms.Binding("Value", Me, "MesesCargo", True))
        Me.ntbMesesCargo.DecimalDigits = 0
        Me.ntbMesesCargo.DisabledBackColor = System.Drawing.Color.White
        Me.ntbMesesCargo.Location = New System.Drawing.Point(720, 24)
        Me.ntbMesesCargo.Name = "ntbMesesCargo"
        Me.ntbMesesCargo.Size = New System.Drawing.Size(64, 21)
        Me.ntbMesesCargo.TabIndex = 5
        '
        'clbFechaFinalizacion
        '
        Me.TryDataBinding(Me.clbFechaFinalizacion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFinalizacion", True))
        Me.clbFechaFinalizacion.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFinalizacion.Location = New System.Drawing.Point(440, 24)
        Me.clbFechaFinalizacion.Name = "clbFechaFinalizacion"
        Me.clbFechaFinalizacion.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaFinalizacion.TabIndex = 4
        '
        'clbFechaApertura
        '
        Me.TryDataBinding(Me.clbFechaApertura, New System.Windows.Forms.Binding("BindableValue", Me, "FechaApertura", True))
        Me.clbFechaApertura.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaApertura.Location = New System.Drawing.Point(104, 24)
        Me.clbFechaApertura.Name = "clbFechaApertura"
        Me.clbFechaApertura.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaApertura.TabIndex = 3
        '
        'lblFechaApertura
        '
        Me.lblFechaApertura.Location = New System.Drawing.Point(8, 28)
        Me.lblFechaApertura.Name = "lblFechaApertura"
        Me.lblFechaApertura.Size = New System.Drawing.Size(94, 13)
        Me.lblFechaApertura.TabIndex = 2
        Me.lblFechaApertura.Text = "Fecha Apertura"
        Me.lblFechaApertura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFechaFinalizacion
        '
        Me.lblFechaFinalizacion.Location = New System.Drawing.Point(321, 28)
        Me.lblFechaFinalizacion.Name = "lblFechaFinalizacion"
        Me.lblFechaFinalizacion.Size = New System.Drawing.Size(109, 13)
        Me.lblFechaFinalizacion.TabIndex = 4
        Me.lblFechaFinalizacion.Text = "Fecha Finalización"
        Me.lblFechaFinalizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMesesCargo
        '
        Me.lblMesesCargo.Location = New System.Drawing.Point(625, 28)
        Me.lblMesesCargo.Name = "lblMesesCargo"
        Me.lblMesesCargo.Size = New System.Drawing.Size(91, 13)
        Me.lblMesesCargo.TabIndex = 6
        Me.lblMesesCargo.Text = "Cargo (Meses)"
        Me.lblMesesCargo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrameComisionGasto
        '
        Me.FrameComisionGasto.Controls.Add(Me.Label4)
        Me.FrameComisionGasto.Controls.Add(Me.Label5)
        Me.FrameComisionGasto.Controls.Add(Me.Label6)
        Me.FrameComisionGasto.Controls.Add(Me.lblComisiones)
        Me.FrameComisionGasto.Controls.Add(Me.ntbComCancelacion)
        Me.FrameComisionGasto.Controls.Add(Me.ntbEstudioMinimo)
        Me.FrameComisionGasto.Controls.Add(Me.ntbComEstudio)
        Me.FrameComisionGasto.Controls.Add(Me.ntbAperturaMinimo)
        Me.FrameComisionGasto.Controls.Add(Me.ntbComApertura)
        Me.FrameComisionGasto.Controls.Add(Me.lblComApertura)
        Me.FrameComisionGasto.Controls.Add(Me.lblAperturaMinimo)
        Me.FrameComisionGasto.Controls.Add(Me.lblComEstudio)
        Me.FrameComisionGasto.Controls.Add(Me.lblEstudioMinimo)
        Me.FrameComisionGasto.Controls.Add(Me.lblComCancelacion)
        Me.FrameComisionGasto.Dock = System.Windows.Forms.DockStyle.Right
        Me.FrameComisionGasto.Location = New System.Drawing.Point(312, 144)
        Me.FrameComisionGasto.Name = "FrameComisionGasto"
        Me.FrameComisionGasto.Size = New System.Drawing.Size(480, 140)
        Me.FrameComisionGasto.TabIndex = 9
        Me.FrameComisionGasto.TabStop = False
        Me.FrameComisionGasto.Text = "Comisiones y Gastos"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(273, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "(*)"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(273, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "(*)"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(273, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "(*)"
        '
        'lblComisiones
        '
        Me.lblComisiones.Location = New System.Drawing.Point(10, 22)
        Me.lblComisiones.Name = "lblComisiones"
        Me.lblComisiones.Size = New System.Drawing.Size(319, 13)
        Me.lblComisiones.TabIndex = 14
        Me.lblComisiones.Text = "(*)Los valores se introducirán en % dividido entre 100"
        '
        'ntbComCancelacion
        '
        Me.TryDataBinding(Me.ntbComCancelacion, New System.Windows.Forms.Binding("Value", Me, "ComCancelacion", True))
        Me.ntbComCancelacion.DecimalDigits = 4
        Me.ntbComCancelacion.DisabledBackColor = System.Drawing.Color.White
        Me.ntbComCancelacion.Location = New System.Drawing.Point(156, 106)
        Me.ntbComCancelacion.Name = "ntbComCancelacion"
        Me.ntbComCancelacion.Size = New System.Drawing.Size(116, 21)
        Me.ntbComCancelacion.TabIndex = 13
        '
        'ntbEstudioMinimo
        '
        Me.TryDataBinding(Me.ntbEstudioMinimo, New System.Windows.Forms.Binding("Value", Me, "EstudioMinimo", True))
        Me.ntbEstudioMinimo.DisabledBackColor = System.Drawing.Color.White
        Me.ntbEstudioMinimo.Location = New System.Drawing.Point(349, 82)
        Me.ntbEstudioMinimo.Name = "ntbEstudioMinimo"
        Me.ntbEstudioMinimo.Size = New System.Drawing.Size(121, 21)
        Me.ntbEstudioMinimo.TabIndex = 12
        '
        'ntbComEstudio
        '
        Me.TryDataBinding(Me.ntbComEstudio, New System.Windows.Forms.Binding("Value", Me, "ComEstudio", True))
        Me.ntbComEstudio.DecimalDigits = 4
        Me.ntbComEstudio.DisabledBackColor = System.Drawing.Color.White
        Me.ntbComEstudio.Location = New System.Drawing.Point(156, 82)
        Me.ntbComEstudio.Name = "ntbComEstudio"
        Me.ntbComEstudio.Size = New System.Drawing.Size(116, 21)
        Me.ntbComEstudio.TabIndex = 11
        '
        'ntbAperturaMinimo
        '
        Me.TryDataBinding(Me.ntbAperturaMinimo, New System.Windows.Forms.Binding("Value", Me, "AperturaMinimo", True))
        Me.ntbAperturaMinimo.DisabledBackColor = System.Drawing.Color.White
        Me.ntbAperturaMinimo.Location = New System.Drawing.Point(349, 58)
        Me.ntbAperturaMinimo.Name = "ntbAperturaMinimo"
        Me.ntbAperturaMinimo.Size = New System.Drawing.Size(121, 21)
        Me.ntbAperturaMinimo.TabIndex = 10
        '
        'ntbComApertura
        '
        Me.TryDataBinding(Me.ntbComApertura, New System.Windows.Forms.Binding("Value", Me, "ComApertura", True))
        Me.ntbComApertura.DecimalDigits = 4
        Me.ntbComApertura.DisabledBackColor = System.Drawing.Color.White
        Me.ntbComApertura.Location = New System.Drawing.Point(156, 58)
        Me.ntbComApertura.Name = "ntbComApertura"
        Me.ntbComApertura.Size = New System.Drawing.Size(116, 21)
        Me.ntbComApertura.TabIndex = 9
        '
        'lblComApertura
        '
        Me.lblComApertura.Location = New System.Drawing.Point(10, 60)
        Me.lblComApertura.Name = "lblComApertura"
        Me.lblComApertura.Size = New System.Drawing.Size(114, 13)
        Me.lblComApertura.TabIndex = 0
        Me.lblComApertura.Text = "Comisión Apertura"
        Me.lblComApertura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAperturaMinimo
        '
        Me.lblAperturaMinimo.Location = New System.Drawing.Point(296, 60)
        Me.lblAperturaMinimo.Name = "lblAperturaMinimo"
        Me.lblAperturaMinimo.Size = New System.Drawing.Size(47, 13)
        Me.lblAperturaMinimo.TabIndex = 2
        Me.lblAperturaMinimo.Text = "Mínimo"
        Me.lblAperturaMinimo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblComEstudio
        '
        Me.lblComEstudio.Location = New System.Drawing.Point(10, 84)
        Me.lblComEstudio.Name = "lblComEstudio"
        Me.lblComEstudio.Size = New System.Drawing.Size(105, 13)
        Me.lblComEstudio.TabIndex = 4
        Me.lblComEstudio.Text = "Comisión Estudio"
        Me.lblComEstudio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEstudioMinimo
        '
        Me.lblEstudioMinimo.Location = New System.Drawing.Point(296, 84)
        Me.lblEstudioMinimo.Name = "lblEstudioMinimo"
        Me.lblEstudioMinimo.Size = New System.Drawing.Size(47, 13)
        Me.lblEstudioMinimo.TabIndex = 6
        Me.lblEstudioMinimo.Text = "Mínimo"
        Me.lblEstudioMinimo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblComCancelacion
        '
        Me.lblComCancelacion.Location = New System.Drawing.Point(10, 108)
        Me.lblComCancelacion.Name = "lblComCancelacion"
        Me.lblComCancelacion.Size = New System.Drawing.Size(139, 13)
        Me.lblComCancelacion.TabIndex = 8
        Me.lblComCancelacion.Text = "Cancelación Anticipada"
        '
        'FrameObservaciones
        '
        Me.FrameObservaciones.Controls.Add(Me.txtTexto)
        Me.FrameObservaciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameObservaciones.Location = New System.Drawing.Point(0, 284)
        Me.FrameObservaciones.Name = "FrameObservaciones"
        Me.FrameObservaciones.Size = New System.Drawing.Size(792, 248)
        Me.FrameObservaciones.TabIndex = 14
        Me.FrameObservaciones.TabStop = False
        Me.FrameObservaciones.Text = "Observaciones"
        '
        'txtTexto
        '
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.txtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTexto.Location = New System.Drawing.Point(3, 17)
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(786, 228)
        Me.txtTexto.TabIndex = 14
        '
        'MntoPolizaCredito
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(800, 605)
        Me.EntityName = "PolizaCredito"
        Me.Name = "MntoPolizaCredito"
        Me.NavigationFields = "IDPolizaCredito"
        Me.Text = "MntoPolizaCredito"
        Me.ViewName = "tbMaestroPolizaCredito"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.FramePoliza.ResumeLayout(False)
        Me.FramePoliza.PerformLayout()
        Me.FrameIntereses.ResumeLayout(False)
        Me.FrameIntereses.PerformLayout()
        Me.FrameDatosForm.ResumeLayout(False)
        Me.FrameDatosForm.PerformLayout()
        Me.FrameComisionGasto.ResumeLayout(False)
        Me.FrameComisionGasto.PerformLayout()
        Me.FrameObservaciones.ResumeLayout(False)
        Me.FrameObservaciones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
