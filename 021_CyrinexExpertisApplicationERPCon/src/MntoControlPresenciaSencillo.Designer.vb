<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoControlPresenciaSencillo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TimerHora = New System.Windows.Forms.Timer(Me.components)
        Me.FrmDatos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtOperario = New System.Windows.Forms.TextBox
        Me.BtnTeclado = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblHora = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmDatos.SuspendLayout()
        Me.SuspendLayout()
        '
        'TimerHora
        '
        Me.TimerHora.Enabled = True
        Me.TimerHora.Interval = 1000
        '
        'FrmDatos
        '
        Me.FrmDatos.Controls.Add(Me.BtnAceptar)
        Me.FrmDatos.Controls.Add(Me.TxtOperario)
        Me.FrmDatos.Controls.Add(Me.BtnTeclado)
        Me.FrmDatos.Controls.Add(Me.LblHora)
        Me.FrmDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatos.Location = New System.Drawing.Point(0, 10)
        Me.FrmDatos.Name = "FrmDatos"
        Me.FrmDatos.Size = New System.Drawing.Size(957, 82)
        Me.FrmDatos.TabIndex = 1
        Me.FrmDatos.TabStop = False
        Me.FrmDatos.Text = "Introduzca PIN o pase Tarjeta"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(377, 17)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(116, 62)
        Me.BtnAceptar.TabIndex = 2
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'TxtOperario
        '
        Me.TxtOperario.Location = New System.Drawing.Point(6, 17)
        Me.TxtOperario.MaxLength = 13
        Me.TxtOperario.Name = "TxtOperario"
        Me.TxtOperario.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtOperario.Size = New System.Drawing.Size(243, 21)
        Me.TxtOperario.TabIndex = 0
        Me.TxtOperario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnTeclado
        '
        Me.BtnTeclado.Location = New System.Drawing.Point(255, 17)
        Me.BtnTeclado.Name = "BtnTeclado"
        Me.BtnTeclado.Size = New System.Drawing.Size(116, 62)
        Me.BtnTeclado.TabIndex = 1
        Me.BtnTeclado.Text = "&Teclado"
        '
        'LblHora
        '
        Me.LblHora.AutoSize = False
        Me.LblHora.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblHora.Dock = System.Windows.Forms.DockStyle.Right
        Me.LblHora.Location = New System.Drawing.Point(832, 17)
        Me.LblHora.Name = "LblHora"
        Me.LblHora.Size = New System.Drawing.Size(122, 62)
        Me.LblHora.TabIndex = 1
        Me.LblHora.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(957, 10)
        Me.Panel1.TabIndex = 5
        '
        'MntoControlPresenciaSencillo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(957, 520)
        Me.Controls.Add(Me.FrmDatos)
        Me.Controls.Add(Me.Panel1)
        Me.MinimizeBox = False
        Me.Name = "MntoControlPresenciaSencillo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MntoControlPresenciaSencillo"
        Me.FrmDatos.ResumeLayout(False)
        Me.FrmDatos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TimerHora As System.Windows.Forms.Timer
    Friend WithEvents FrmDatos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtOperario As System.Windows.Forms.TextBox
    Friend WithEvents BtnTeclado As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblHora As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
End Class
