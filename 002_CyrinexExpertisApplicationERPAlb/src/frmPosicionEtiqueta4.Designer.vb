Partial Class frmPosicionEtiqueta4
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Posicion0 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion1 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion2 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion3 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Posicion0 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion1 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion2 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion3 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.SuspendLayout()
        '
        'Posicion0
        '
        Me.Posicion0.Location = New System.Drawing.Point(16, 24)
        Me.Posicion0.Name = "Posicion0"
        Me.Posicion0.Size = New System.Drawing.Size(137, 81)
        Me.Posicion0.TabIndex = 3
        Me.Posicion0.Text = "0"
        '
        'Posicion1
        '
        Me.Posicion1.Location = New System.Drawing.Point(160, 24)
        Me.Posicion1.Name = "Posicion1"
        Me.Posicion1.Size = New System.Drawing.Size(137, 81)
        Me.Posicion1.TabIndex = 2
        Me.Posicion1.Text = "1"
        '
        'Posicion2
        '
        Me.Posicion2.Location = New System.Drawing.Point(16, 112)
        Me.Posicion2.Name = "Posicion2"
        Me.Posicion2.Size = New System.Drawing.Size(137, 81)
        Me.Posicion2.TabIndex = 1
        Me.Posicion2.Text = "2"
        '
        'Posicion3
        '
        Me.Posicion3.Location = New System.Drawing.Point(160, 112)
        Me.Posicion3.Name = "Posicion3"
        Me.Posicion3.Size = New System.Drawing.Size(137, 81)
        Me.Posicion3.TabIndex = 0
        Me.Posicion3.Text = "3"
        '
        'Frame1
        '
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(297, 193)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        Me.Frame1.Tag = "IdRec=0;"
        '
        'frmPosicionEtiqueta4
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(312, 213)
        Me.Controls.Add(Me.Posicion0)
        Me.Controls.Add(Me.Posicion1)
        Me.Controls.Add(Me.Posicion2)
        Me.Controls.Add(Me.Posicion3)
        Me.Controls.Add(Me.Frame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPosicionEtiqueta4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Posición Primera Etiqueta"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.ResumeLayout(False)

    End Sub
End Class
