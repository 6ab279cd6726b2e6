<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInformacionAlquiler
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents OpObras As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents OpCartera As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents OpArticulo As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents OpMaquinaria As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents OpFacturas As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents OpAlbaranes As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents OpPedidos As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.OpAlbaranes = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.OpPedidos = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.OpFacturas = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.OpMaquinaria = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.OpArticulo = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.OpCartera = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.OpObras = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Frame1.SuspendLayout()
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.OpAlbaranes)
        Me.Frame1.Controls.Add(Me.OpPedidos)
        Me.Frame1.Controls.Add(Me.OpFacturas)
        Me.Frame1.Controls.Add(Me.OpMaquinaria)
        Me.Frame1.Controls.Add(Me.OpArticulo)
        Me.Frame1.Controls.Add(Me.OpCartera)
        Me.Frame1.Controls.Add(Me.OpObras)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(256, 177)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'OpAlbaranes
        '
        Me.OpAlbaranes.AutoSize = True
        Me.OpAlbaranes.Location = New System.Drawing.Point(52, 36)
        Me.OpAlbaranes.Name = "OpAlbaranes"
        Me.OpAlbaranes.Size = New System.Drawing.Size(129, 18)
        Me.OpAlbaranes.TabIndex = 14
        Me.OpAlbaranes.Text = "Albaranes de Venta"
        '
        'OpPedidos
        '
        Me.OpPedidos.AutoSize = True
        Me.OpPedidos.Location = New System.Drawing.Point(52, 12)
        Me.OpPedidos.Name = "OpPedidos"
        Me.OpPedidos.Size = New System.Drawing.Size(116, 18)
        Me.OpPedidos.TabIndex = 13
        Me.OpPedidos.Text = "Pedidos de Venta"
        '
        'OpFacturas
        '
        Me.OpFacturas.AutoSize = True
        Me.OpFacturas.Location = New System.Drawing.Point(52, 60)
        Me.OpFacturas.Name = "OpFacturas"
        Me.OpFacturas.Size = New System.Drawing.Size(130, 18)
        Me.OpFacturas.TabIndex = 12
        Me.OpFacturas.Text = "Facturas del Cliente"
        '
        'OpMaquinaria
        '
        Me.OpMaquinaria.AutoSize = True
        Me.OpMaquinaria.Location = New System.Drawing.Point(52, 108)
        Me.OpMaquinaria.Name = "OpMaquinaria"
        Me.OpMaquinaria.Size = New System.Drawing.Size(144, 18)
        Me.OpMaquinaria.TabIndex = 11
        Me.OpMaquinaria.Text = "Maquinaria del Cliente"
        '
        'OpArticulo
        '
        Me.OpArticulo.AutoSize = True
        Me.OpArticulo.Location = New System.Drawing.Point(52, 132)
        Me.OpArticulo.Name = "OpArticulo"
        Me.OpArticulo.Size = New System.Drawing.Size(128, 18)
        Me.OpArticulo.TabIndex = 10
        Me.OpArticulo.Text = "Artículos Alquilados"
        '
        'OpCartera
        '
        Me.OpCartera.AutoSize = True
        Me.OpCartera.Location = New System.Drawing.Point(52, 84)
        Me.OpCartera.Name = "OpCartera"
        Me.OpCartera.Size = New System.Drawing.Size(149, 18)
        Me.OpCartera.TabIndex = 9
        Me.OpCartera.Text = "Situación de la Cartera"
        '
        'OpObras
        '
        Me.OpObras.AutoSize = True
        Me.OpObras.Location = New System.Drawing.Point(52, 156)
        Me.OpObras.Name = "OpObras"
        Me.OpObras.Size = New System.Drawing.Size(116, 18)
        Me.OpObras.TabIndex = 8
        Me.OpObras.Text = "Obras del Cliente"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdAceptar.Location = New System.Drawing.Point(12, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(98, 27)
        Me.cmdAceptar.TabIndex = 9
        Me.cmdAceptar.Text = "Aceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(141, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(103, 27)
        Me.cmdCancelar.TabIndex = 8
        Me.cmdCancelar.Text = "Cancelar"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 177)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(256, 47)
        Me.Panel1.TabIndex = 10
        '
        'FrmInformacionAlquiler
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(256, 224)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FrmInformacionAlquiler"
        Me.Text = "Información Adicional"
        Me.Frame1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
