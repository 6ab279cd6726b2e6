<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPosicionEtiqueta8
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

    Friend WithEvents Posicion3 As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents Posicion2 As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents Posicion1 As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents Posicion0 As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents Posicion8 As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents Posicion6 As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents Posicion5 As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents Posicion4 As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Posicion3 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion2 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion1 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion0 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion8 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion6 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion5 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion4 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.SuspendLayout()
        '
        'Posicion3
        '
        Me.Posicion3.Location = New System.Drawing.Point(136, 88)
        Me.Posicion3.Name = "Posicion3"
        Me.Posicion3.Size = New System.Drawing.Size(113, 65)
        Me.Posicion3.TabIndex = 7
        Me.Posicion3.Text = "3"
        '
        'Posicion2
        '
        Me.Posicion2.Location = New System.Drawing.Point(16, 88)
        Me.Posicion2.Name = "Posicion2"
        Me.Posicion2.Size = New System.Drawing.Size(113, 65)
        Me.Posicion2.TabIndex = 6
        Me.Posicion2.Text = "2"
        '
        'Posicion1
        '
        Me.Posicion1.Location = New System.Drawing.Point(136, 16)
        Me.Posicion1.Name = "Posicion1"
        Me.Posicion1.Size = New System.Drawing.Size(113, 65)
        Me.Posicion1.TabIndex = 5
        Me.Posicion1.Text = "1"
        '
        'Posicion0
        '
        Me.Posicion0.Location = New System.Drawing.Point(16, 16)
        Me.Posicion0.Name = "Posicion0"
        Me.Posicion0.Size = New System.Drawing.Size(113, 65)
        Me.Posicion0.TabIndex = 4
        Me.Posicion0.Text = "0"
        '
        'Posicion8
        '
        Me.Posicion8.Location = New System.Drawing.Point(136, 232)
        Me.Posicion8.Name = "Posicion8"
        Me.Posicion8.Size = New System.Drawing.Size(113, 65)
        Me.Posicion8.TabIndex = 3
        Me.Posicion8.Text = "7"
        '
        'Posicion6
        '
        Me.Posicion6.Location = New System.Drawing.Point(16, 232)
        Me.Posicion6.Name = "Posicion6"
        Me.Posicion6.Size = New System.Drawing.Size(113, 65)
        Me.Posicion6.TabIndex = 2
        Me.Posicion6.Text = "6"
        '
        'Posicion5
        '
        Me.Posicion5.Location = New System.Drawing.Point(136, 160)
        Me.Posicion5.Name = "Posicion5"
        Me.Posicion5.Size = New System.Drawing.Size(113, 65)
        Me.Posicion5.TabIndex = 1
        Me.Posicion5.Text = "5"
        '
        'Posicion4
        '
        Me.Posicion4.Location = New System.Drawing.Point(16, 160)
        Me.Posicion4.Name = "Posicion4"
        Me.Posicion4.Size = New System.Drawing.Size(113, 65)
        Me.Posicion4.TabIndex = 0
        Me.Posicion4.Text = "4"
        '
        'Frame1
        '
        Me.Frame1.Location = New System.Drawing.Point(8, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(249, 305)
        Me.Frame1.TabIndex = 8
        Me.Frame1.TabStop = False
        Me.Frame1.Tag = "IdRec=0;"
        '
        'frmPosicionEtiqueta8
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(264, 309)
        Me.Controls.Add(Me.Posicion3)
        Me.Controls.Add(Me.Posicion2)
        Me.Controls.Add(Me.Posicion1)
        Me.Controls.Add(Me.Posicion0)
        Me.Controls.Add(Me.Posicion8)
        Me.Controls.Add(Me.Posicion6)
        Me.Controls.Add(Me.Posicion5)
        Me.Controls.Add(Me.Posicion4)
        Me.Controls.Add(Me.Frame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPosicionEtiqueta8"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Posición Primera Etiqueta"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.ResumeLayout(False)

    End Sub

End Class
