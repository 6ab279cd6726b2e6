<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPosicionEtiqueta20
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

    Friend WithEvents Posicion4 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion5 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion6 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion7 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion0 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion1 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion2 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion3 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraEtiquetas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Posicion19 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion20 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion17 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion18 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion13 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion14 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion15 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion16 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion9 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion10 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion11 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion12 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Posicion8 As Cyrinex.Expertis.Engine.UI.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Posicion4 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion5 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion6 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion7 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion0 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion1 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion2 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion3 = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraEtiquetas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Posicion19 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion20 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion17 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion18 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion13 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion14 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion15 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion16 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion9 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion10 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion11 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion12 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Posicion8 = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraEtiquetas.SuspendLayout()
        Me.SuspendLayout()
        '
        'Posicion4
        '
        Me.Posicion4.Location = New System.Drawing.Point(96, 57)
        Me.Posicion4.Name = "Posicion4"
        Me.Posicion4.Size = New System.Drawing.Size(82, 38)
        Me.Posicion4.TabIndex = 4
        Me.Posicion4.Text = "4"
        '
        'Posicion5
        '
        Me.Posicion5.Location = New System.Drawing.Point(181, 57)
        Me.Posicion5.Name = "Posicion5"
        Me.Posicion5.Size = New System.Drawing.Size(82, 38)
        Me.Posicion5.TabIndex = 5
        Me.Posicion5.Text = "5"
        '
        'Posicion6
        '
        Me.Posicion6.Location = New System.Drawing.Point(12, 98)
        Me.Posicion6.Name = "Posicion6"
        Me.Posicion6.Size = New System.Drawing.Size(82, 38)
        Me.Posicion6.TabIndex = 6
        Me.Posicion6.Text = "6"
        '
        'Posicion7
        '
        Me.Posicion7.Location = New System.Drawing.Point(96, 98)
        Me.Posicion7.Name = "Posicion7"
        Me.Posicion7.Size = New System.Drawing.Size(82, 38)
        Me.Posicion7.TabIndex = 7
        Me.Posicion7.Text = "7"
        '
        'Posicion0
        '
        Me.Posicion0.Location = New System.Drawing.Point(12, 16)
        Me.Posicion0.Name = "Posicion0"
        Me.Posicion0.Size = New System.Drawing.Size(82, 38)
        Me.Posicion0.TabIndex = 0
        Me.Posicion0.Text = "0"
        '
        'Posicion1
        '
        Me.Posicion1.Location = New System.Drawing.Point(96, 16)
        Me.Posicion1.Name = "Posicion1"
        Me.Posicion1.Size = New System.Drawing.Size(82, 38)
        Me.Posicion1.TabIndex = 1
        Me.Posicion1.Text = "1"
        '
        'Posicion2
        '
        Me.Posicion2.Location = New System.Drawing.Point(181, 16)
        Me.Posicion2.Name = "Posicion2"
        Me.Posicion2.Size = New System.Drawing.Size(82, 38)
        Me.Posicion2.TabIndex = 2
        Me.Posicion2.Text = "2"
        '
        'Posicion3
        '
        Me.Posicion3.Location = New System.Drawing.Point(12, 57)
        Me.Posicion3.Name = "Posicion3"
        Me.Posicion3.Size = New System.Drawing.Size(82, 38)
        Me.Posicion3.TabIndex = 3
        Me.Posicion3.Text = "3"
        '
        'FraEtiquetas
        '
        Me.FraEtiquetas.Controls.Add(Me.Posicion19)
        Me.FraEtiquetas.Controls.Add(Me.Posicion20)
        Me.FraEtiquetas.Controls.Add(Me.Posicion17)
        Me.FraEtiquetas.Controls.Add(Me.Posicion18)
        Me.FraEtiquetas.Controls.Add(Me.Posicion13)
        Me.FraEtiquetas.Controls.Add(Me.Posicion14)
        Me.FraEtiquetas.Controls.Add(Me.Posicion15)
        Me.FraEtiquetas.Controls.Add(Me.Posicion16)
        Me.FraEtiquetas.Controls.Add(Me.Posicion9)
        Me.FraEtiquetas.Controls.Add(Me.Posicion10)
        Me.FraEtiquetas.Controls.Add(Me.Posicion11)
        Me.FraEtiquetas.Controls.Add(Me.Posicion12)
        Me.FraEtiquetas.Controls.Add(Me.Posicion8)
        Me.FraEtiquetas.Location = New System.Drawing.Point(4, 0)
        Me.FraEtiquetas.Name = "FraEtiquetas"
        Me.FraEtiquetas.Size = New System.Drawing.Size(267, 305)
        Me.FraEtiquetas.TabIndex = 21
        Me.FraEtiquetas.TabStop = False
        '
        'Posicion19
        '
        Me.Posicion19.Location = New System.Drawing.Point(92, 261)
        Me.Posicion19.Name = "Posicion19"
        Me.Posicion19.Size = New System.Drawing.Size(82, 38)
        Me.Posicion19.TabIndex = 19
        Me.Posicion19.Text = "19"
        '
        'Posicion20
        '
        Me.Posicion20.Location = New System.Drawing.Point(177, 261)
        Me.Posicion20.Name = "Posicion20"
        Me.Posicion20.Size = New System.Drawing.Size(82, 38)
        Me.Posicion20.TabIndex = 20
        Me.Posicion20.Text = "20"
        '
        'Posicion17
        '
        Me.Posicion17.Location = New System.Drawing.Point(177, 220)
        Me.Posicion17.Name = "Posicion17"
        Me.Posicion17.Size = New System.Drawing.Size(82, 38)
        Me.Posicion17.TabIndex = 17
        Me.Posicion17.Text = "17"
        '
        'Posicion18
        '
        Me.Posicion18.Location = New System.Drawing.Point(8, 261)
        Me.Posicion18.Name = "Posicion18"
        Me.Posicion18.Size = New System.Drawing.Size(82, 38)
        Me.Posicion18.TabIndex = 18
        Me.Posicion18.Text = "18"
        '
        'Posicion13
        '
        Me.Posicion13.Location = New System.Drawing.Point(92, 179)
        Me.Posicion13.Name = "Posicion13"
        Me.Posicion13.Size = New System.Drawing.Size(82, 38)
        Me.Posicion13.TabIndex = 13
        Me.Posicion13.Text = "13"
        '
        'Posicion14
        '
        Me.Posicion14.Location = New System.Drawing.Point(177, 179)
        Me.Posicion14.Name = "Posicion14"
        Me.Posicion14.Size = New System.Drawing.Size(82, 38)
        Me.Posicion14.TabIndex = 14
        Me.Posicion14.Text = "14"
        '
        'Posicion15
        '
        Me.Posicion15.Location = New System.Drawing.Point(8, 220)
        Me.Posicion15.Name = "Posicion15"
        Me.Posicion15.Size = New System.Drawing.Size(82, 38)
        Me.Posicion15.TabIndex = 15
        Me.Posicion15.Text = "15"
        '
        'Posicion16
        '
        Me.Posicion16.Location = New System.Drawing.Point(92, 220)
        Me.Posicion16.Name = "Posicion16"
        Me.Posicion16.Size = New System.Drawing.Size(82, 38)
        Me.Posicion16.TabIndex = 16
        Me.Posicion16.Text = "16"
        '
        'Posicion9
        '
        Me.Posicion9.Location = New System.Drawing.Point(8, 138)
        Me.Posicion9.Name = "Posicion9"
        Me.Posicion9.Size = New System.Drawing.Size(82, 38)
        Me.Posicion9.TabIndex = 9
        Me.Posicion9.Text = "9"
        '
        'Posicion10
        '
        Me.Posicion10.Location = New System.Drawing.Point(92, 138)
        Me.Posicion10.Name = "Posicion10"
        Me.Posicion10.Size = New System.Drawing.Size(82, 38)
        Me.Posicion10.TabIndex = 10
        Me.Posicion10.Text = "10"
        '
        'Posicion11
        '
        Me.Posicion11.Location = New System.Drawing.Point(177, 138)
        Me.Posicion11.Name = "Posicion11"
        Me.Posicion11.Size = New System.Drawing.Size(82, 38)
        Me.Posicion11.TabIndex = 11
        Me.Posicion11.Text = "11"
        '
        'Posicion12
        '
        Me.Posicion12.Location = New System.Drawing.Point(8, 179)
        Me.Posicion12.Name = "Posicion12"
        Me.Posicion12.Size = New System.Drawing.Size(82, 38)
        Me.Posicion12.TabIndex = 12
        Me.Posicion12.Text = "12"
        '
        'Posicion8
        '
        Me.Posicion8.Location = New System.Drawing.Point(177, 98)
        Me.Posicion8.Name = "Posicion8"
        Me.Posicion8.Size = New System.Drawing.Size(82, 38)
        Me.Posicion8.TabIndex = 8
        Me.Posicion8.Text = "8"
        '
        'frmPosicionEtiqueta20
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(272, 309)
        Me.Controls.Add(Me.Posicion4)
        Me.Controls.Add(Me.Posicion5)
        Me.Controls.Add(Me.Posicion6)
        Me.Controls.Add(Me.Posicion7)
        Me.Controls.Add(Me.Posicion0)
        Me.Controls.Add(Me.Posicion1)
        Me.Controls.Add(Me.Posicion2)
        Me.Controls.Add(Me.Posicion3)
        Me.Controls.Add(Me.FraEtiquetas)
        Me.Name = "frmPosicionEtiqueta20"
        Me.Text = "Posición Primera Etiqueta"
        Me.FraEtiquetas.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
