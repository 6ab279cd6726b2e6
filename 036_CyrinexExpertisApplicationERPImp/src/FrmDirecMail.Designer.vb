<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDirecMail
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDirecCorreo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtDirecCorreo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Panel1.suspendlayout()
        Me.FrmDirecCorreo.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnCancelar)
        Me.Panel1.Controls.Add(Me.BtnAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 49)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(285, 47)
        Me.Panel1.TabIndex = 0
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(150, 8)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(101, 33)
        Me.BtnCancelar.TabIndex = 3
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(34, 8)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(101, 33)
        Me.BtnAceptar.TabIndex = 2
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmDirecCorreo
        '
        Me.FrmDirecCorreo.Controls.Add(Me.TxtDirecCorreo)
        Me.FrmDirecCorreo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDirecCorreo.Location = New System.Drawing.Point(0, 0)
        Me.FrmDirecCorreo.Name = "FrmDirecCorreo"
        Me.FrmDirecCorreo.Size = New System.Drawing.Size(285, 49)
        Me.FrmDirecCorreo.TabIndex = 0
        Me.FrmDirecCorreo.TabStop = False
        Me.FrmDirecCorreo.Text = "Dirección Correo Electrónico"
        '
        'TxtDirecCorreo
        '
        Me.TxtDirecCorreo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDirecCorreo.Location = New System.Drawing.Point(6, 20)
        Me.TxtDirecCorreo.Name = "TxtDirecCorreo"
        Me.TxtDirecCorreo.Size = New System.Drawing.Size(272, 21)
        Me.TxtDirecCorreo.TabIndex = 1
        '
        'FrmDirecMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(285, 96)
        Me.Controls.Add(Me.FrmDirecCorreo)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDirecMail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nueva Dirección de Correo"
        Me.Panel1.ResumeLayout(False)
        Me.FrmDirecCorreo.ResumeLayout(False)
        Me.FrmDirecCorreo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmDirecCorreo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtDirecCorreo As Cyrinex.Expertis.Engine.UI.TextBox
End Class
