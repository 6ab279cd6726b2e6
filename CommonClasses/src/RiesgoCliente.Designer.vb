<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RiesgoCliente
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.frmCliente = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtIDCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.chkRiesgo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.frmRiesgo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblRiesgoConcedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxRiesgoConcedido = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPdtePedidos = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxPdtePedidos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPdteAlbaranes = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxPdteAlbaranes = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPdteFacturas = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxPdteFacturas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRiesgoConsumido = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxRiesgoConsumido = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRiesgoDisponible = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxRiesgoDisponible = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblSuperaRiesgo = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlBotones.SuspendLayout()
        Me.frmCliente.SuspendLayout()
        Me.frmRiesgo.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnCerrar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 276)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(354, 44)
        Me.pnlBotones.TabIndex = 2
        '
        'btnCerrar
        '
        Me.btnCerrar.Location = New System.Drawing.Point(132, 8)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(90, 28)
        Me.btnCerrar.TabIndex = 0
        Me.btnCerrar.Text = "Cerrar"
        '
        'frmCliente
        '
        Me.frmCliente.Controls.Add(Me.txtIDCliente)
        Me.frmCliente.Controls.Add(Me.lblDescCliente)
        Me.frmCliente.Controls.Add(Me.chkRiesgo)
        Me.frmCliente.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmCliente.Location = New System.Drawing.Point(0, 0)
        Me.frmCliente.Name = "frmCliente"
        Me.frmCliente.Size = New System.Drawing.Size(354, 74)
        Me.frmCliente.TabIndex = 0
        Me.frmCliente.TabStop = False
        Me.frmCliente.Text = "Cliente"
        '
        'txtIDCliente
        '
        Me.txtIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDCliente.Enabled = False
        Me.txtIDCliente.Location = New System.Drawing.Point(12, 20)
        Me.txtIDCliente.Name = "txtIDCliente"
        Me.txtIDCliente.Size = New System.Drawing.Size(100, 21)
        Me.txtIDCliente.TabIndex = 0
        '
        'lblDescCliente
        '
        Me.lblDescCliente.Location = New System.Drawing.Point(118, 20)
        Me.lblDescCliente.Name = "lblDescCliente"
        Me.lblDescCliente.Size = New System.Drawing.Size(224, 21)
        Me.lblDescCliente.TabIndex = 1
        '
        'chkRiesgo
        '
        Me.chkRiesgo.Enabled = False
        Me.chkRiesgo.Location = New System.Drawing.Point(12, 46)
        Me.chkRiesgo.Name = "chkRiesgo"
        Me.chkRiesgo.Size = New System.Drawing.Size(200, 20)
        Me.chkRiesgo.TabIndex = 2
        Me.chkRiesgo.Text = "Control de Riesgo"
        '
        'frmRiesgo
        '
        Me.frmRiesgo.Controls.Add(Me.lblRiesgoConcedido)
        Me.frmRiesgo.Controls.Add(Me.ntxRiesgoConcedido)
        Me.frmRiesgo.Controls.Add(Me.lblPdtePedidos)
        Me.frmRiesgo.Controls.Add(Me.ntxPdtePedidos)
        Me.frmRiesgo.Controls.Add(Me.lblPdteAlbaranes)
        Me.frmRiesgo.Controls.Add(Me.ntxPdteAlbaranes)
        Me.frmRiesgo.Controls.Add(Me.lblPdteFacturas)
        Me.frmRiesgo.Controls.Add(Me.ntxPdteFacturas)
        Me.frmRiesgo.Controls.Add(Me.lblRiesgoConsumido)
        Me.frmRiesgo.Controls.Add(Me.ntxRiesgoConsumido)
        Me.frmRiesgo.Controls.Add(Me.lblRiesgoDisponible)
        Me.frmRiesgo.Controls.Add(Me.ntxRiesgoDisponible)
        Me.frmRiesgo.Controls.Add(Me.lblSuperaRiesgo)
        Me.frmRiesgo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmRiesgo.Location = New System.Drawing.Point(0, 74)
        Me.frmRiesgo.Name = "frmRiesgo"
        Me.frmRiesgo.Size = New System.Drawing.Size(354, 202)
        Me.frmRiesgo.TabIndex = 1
        Me.frmRiesgo.TabStop = False
        Me.frmRiesgo.Text = "Riesgo"
        '
        'lblRiesgoConcedido
        '
        Me.lblRiesgoConcedido.Location = New System.Drawing.Point(12, 22)
        Me.lblRiesgoConcedido.Name = "lblRiesgoConcedido"
        Me.lblRiesgoConcedido.Size = New System.Drawing.Size(140, 13)
        Me.lblRiesgoConcedido.TabIndex = 0
        Me.lblRiesgoConcedido.Text = "Riesgo Concedido"
        '
        'ntxRiesgoConcedido
        '
        Me.ntxRiesgoConcedido.DisabledBackColor = System.Drawing.Color.White
        Me.ntxRiesgoConcedido.Enabled = False
        Me.ntxRiesgoConcedido.FormatString = "#,##0.00"
        Me.ntxRiesgoConcedido.Location = New System.Drawing.Point(160, 18)
        Me.ntxRiesgoConcedido.Name = "ntxRiesgoConcedido"
        Me.ntxRiesgoConcedido.Size = New System.Drawing.Size(120, 21)
        Me.ntxRiesgoConcedido.TabIndex = 1
        '
        'lblPdtePedidos
        '
        Me.lblPdtePedidos.Location = New System.Drawing.Point(12, 48)
        Me.lblPdtePedidos.Name = "lblPdtePedidos"
        Me.lblPdtePedidos.Size = New System.Drawing.Size(140, 13)
        Me.lblPdtePedidos.TabIndex = 2
        Me.lblPdtePedidos.Text = "Pedidos Pendientes"
        '
        'ntxPdtePedidos
        '
        Me.ntxPdtePedidos.DisabledBackColor = System.Drawing.Color.White
        Me.ntxPdtePedidos.Enabled = False
        Me.ntxPdtePedidos.FormatString = "#,##0.00"
        Me.ntxPdtePedidos.Location = New System.Drawing.Point(160, 44)
        Me.ntxPdtePedidos.Name = "ntxPdtePedidos"
        Me.ntxPdtePedidos.Size = New System.Drawing.Size(120, 21)
        Me.ntxPdtePedidos.TabIndex = 3
        '
        'lblPdteAlbaranes
        '
        Me.lblPdteAlbaranes.Location = New System.Drawing.Point(12, 74)
        Me.lblPdteAlbaranes.Name = "lblPdteAlbaranes"
        Me.lblPdteAlbaranes.Size = New System.Drawing.Size(140, 13)
        Me.lblPdteAlbaranes.TabIndex = 4
        Me.lblPdteAlbaranes.Text = "Albaranes Pendientes"
        '
        'ntxPdteAlbaranes
        '
        Me.ntxPdteAlbaranes.DisabledBackColor = System.Drawing.Color.White
        Me.ntxPdteAlbaranes.Enabled = False
        Me.ntxPdteAlbaranes.FormatString = "#,##0.00"
        Me.ntxPdteAlbaranes.Location = New System.Drawing.Point(160, 70)
        Me.ntxPdteAlbaranes.Name = "ntxPdteAlbaranes"
        Me.ntxPdteAlbaranes.Size = New System.Drawing.Size(120, 21)
        Me.ntxPdteAlbaranes.TabIndex = 5
        '
        'lblPdteFacturas
        '
        Me.lblPdteFacturas.Location = New System.Drawing.Point(12, 100)
        Me.lblPdteFacturas.Name = "lblPdteFacturas"
        Me.lblPdteFacturas.Size = New System.Drawing.Size(140, 13)
        Me.lblPdteFacturas.TabIndex = 6
        Me.lblPdteFacturas.Text = "Facturas Pendientes"
        '
        'ntxPdteFacturas
        '
        Me.ntxPdteFacturas.DisabledBackColor = System.Drawing.Color.White
        Me.ntxPdteFacturas.Enabled = False
        Me.ntxPdteFacturas.FormatString = "#,##0.00"
        Me.ntxPdteFacturas.Location = New System.Drawing.Point(160, 96)
        Me.ntxPdteFacturas.Name = "ntxPdteFacturas"
        Me.ntxPdteFacturas.Size = New System.Drawing.Size(120, 21)
        Me.ntxPdteFacturas.TabIndex = 7
        '
        'lblRiesgoConsumido
        '
        Me.lblRiesgoConsumido.Location = New System.Drawing.Point(12, 126)
        Me.lblRiesgoConsumido.Name = "lblRiesgoConsumido"
        Me.lblRiesgoConsumido.Size = New System.Drawing.Size(140, 13)
        Me.lblRiesgoConsumido.TabIndex = 8
        Me.lblRiesgoConsumido.Text = "Riesgo Consumido"
        '
        'ntxRiesgoConsumido
        '
        Me.ntxRiesgoConsumido.DisabledBackColor = System.Drawing.Color.White
        Me.ntxRiesgoConsumido.Enabled = False
        Me.ntxRiesgoConsumido.FormatString = "#,##0.00"
        Me.ntxRiesgoConsumido.Location = New System.Drawing.Point(160, 122)
        Me.ntxRiesgoConsumido.Name = "ntxRiesgoConsumido"
        Me.ntxRiesgoConsumido.Size = New System.Drawing.Size(120, 21)
        Me.ntxRiesgoConsumido.TabIndex = 9
        '
        'lblRiesgoDisponible
        '
        Me.lblRiesgoDisponible.Location = New System.Drawing.Point(12, 152)
        Me.lblRiesgoDisponible.Name = "lblRiesgoDisponible"
        Me.lblRiesgoDisponible.Size = New System.Drawing.Size(140, 13)
        Me.lblRiesgoDisponible.TabIndex = 10
        Me.lblRiesgoDisponible.Text = "Riesgo Disponible"
        '
        'ntxRiesgoDisponible
        '
        Me.ntxRiesgoDisponible.DisabledBackColor = System.Drawing.Color.White
        Me.ntxRiesgoDisponible.Enabled = False
        Me.ntxRiesgoDisponible.FormatString = "#,##0.00"
        Me.ntxRiesgoDisponible.Location = New System.Drawing.Point(160, 148)
        Me.ntxRiesgoDisponible.Name = "ntxRiesgoDisponible"
        Me.ntxRiesgoDisponible.Size = New System.Drawing.Size(120, 21)
        Me.ntxRiesgoDisponible.TabIndex = 11
        '
        'lblSuperaRiesgo
        '
        Me.lblSuperaRiesgo.ForeColor = System.Drawing.Color.Red
        Me.lblSuperaRiesgo.Visible = False
        Me.lblSuperaRiesgo.Location = New System.Drawing.Point(12, 176)
        Me.lblSuperaRiesgo.Name = "lblSuperaRiesgo"
        Me.lblSuperaRiesgo.Size = New System.Drawing.Size(330, 16)
        Me.lblSuperaRiesgo.TabIndex = 12
        Me.lblSuperaRiesgo.Text = "El Cliente ha superado el Riesgo concedido."
        '
        'RiesgoCliente
        '
        Me.AcceptButton = Me.btnCerrar
        Me.CancelButton = Me.btnCerrar
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ClientSize = New System.Drawing.Size(354, 320)
        Me.Controls.Add(Me.frmRiesgo)
        Me.Controls.Add(Me.frmCliente)
        Me.Controls.Add(Me.pnlBotones)
        Me.Name = "RiesgoCliente"
        Me.Text = "Riesgo del Cliente"
        Me.pnlBotones.ResumeLayout(False)
        Me.frmCliente.ResumeLayout(False)
        Me.frmRiesgo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnCerrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents frmCliente As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtIDCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents chkRiesgo As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents frmRiesgo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblRiesgoConcedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxRiesgoConcedido As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPdtePedidos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxPdtePedidos As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPdteAlbaranes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxPdteAlbaranes As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPdteFacturas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxPdteFacturas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblRiesgoConsumido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxRiesgoConsumido As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblRiesgoDisponible As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxRiesgoDisponible As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblSuperaRiesgo As Cyrinex.Expertis.Engine.UI.Label
End Class
