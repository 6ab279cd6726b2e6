Partial Class frmPosicionEtiqueta2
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
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Posicion1 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion0 As Cyrinex.Expertis.Engine.UI.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Posicion1 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion0 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.Posicion1)
        Me.Frame1.Controls.Add(Me.Posicion0)
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(297, 201)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'Posicion1
        '
        Me.Posicion1.Location = New System.Drawing.Point(8, 112)
        Me.Posicion1.Name = "Posicion1"
        Me.Posicion1.Size = New System.Drawing.Size(281, 81)
        Me.Posicion1.TabIndex = 2
        Me.Posicion1.Text = "1"
        '
        'Posicion0
        '
        Me.Posicion0.Location = New System.Drawing.Point(8, 16)
        Me.Posicion0.Name = "Posicion0"
        Me.Posicion0.Size = New System.Drawing.Size(281, 89)
        Me.Posicion0.TabIndex = 1
        Me.Posicion0.Text = "0"
        '
        'frmPosicionEtiqueta2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(312, 221)
        Me.Controls.Add(Me.Frame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPosicionEtiqueta2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Posición Primera Etiqueta"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
