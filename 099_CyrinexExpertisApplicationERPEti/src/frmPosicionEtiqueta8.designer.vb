Option Compare Text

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
  Friend WithEvents Posicion3 As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents Posicion2 As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents Posicion1 As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents Posicion0 As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents Posicion8 As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents Posicion6 As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents Posicion5 As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents Posicion4 As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame

  'Requerido por el Diseñador de Windows Forms
  Private components As System.ComponentModel.IContainer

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
    Me.Frame1.SuspendLayout()
    Me.SuspendLayout()
    '
    'Posicion3
    '
    Me.Posicion3.Location = New System.Drawing.Point(128, 84)
    Me.Posicion3.Name = "Posicion3"
    Me.Posicion3.Size = New System.Drawing.Size(113, 65)
    Me.Posicion3.TabIndex = 3
    Me.Posicion3.Text = "3"
    '
    'Posicion2
    '
    Me.Posicion2.Location = New System.Drawing.Point(8, 84)
    Me.Posicion2.Name = "Posicion2"
    Me.Posicion2.Size = New System.Drawing.Size(113, 65)
    Me.Posicion2.TabIndex = 2
    Me.Posicion2.Text = "2"
    '
    'Posicion1
    '
    Me.Posicion1.Location = New System.Drawing.Point(128, 12)
    Me.Posicion1.Name = "Posicion1"
    Me.Posicion1.Size = New System.Drawing.Size(113, 65)
    Me.Posicion1.TabIndex = 1
    Me.Posicion1.Text = "1"
    '
    'Posicion0
    '
    Me.Posicion0.Location = New System.Drawing.Point(8, 12)
    Me.Posicion0.Name = "Posicion0"
    Me.Posicion0.Size = New System.Drawing.Size(113, 65)
    Me.Posicion0.TabIndex = 0
    Me.Posicion0.Text = "0"
    '
    'Posicion8
    '
    Me.Posicion8.Location = New System.Drawing.Point(128, 228)
    Me.Posicion8.Name = "Posicion8"
    Me.Posicion8.Size = New System.Drawing.Size(113, 65)
    Me.Posicion8.TabIndex = 7
    Me.Posicion8.Text = "7"
    '
    'Posicion6
    '
    Me.Posicion6.Location = New System.Drawing.Point(8, 228)
    Me.Posicion6.Name = "Posicion6"
    Me.Posicion6.Size = New System.Drawing.Size(113, 65)
    Me.Posicion6.TabIndex = 6
    Me.Posicion6.Text = "6"
    '
    'Posicion5
    '
    Me.Posicion5.Location = New System.Drawing.Point(128, 156)
    Me.Posicion5.Name = "Posicion5"
    Me.Posicion5.Size = New System.Drawing.Size(113, 65)
    Me.Posicion5.TabIndex = 5
    Me.Posicion5.Text = "5"
    '
    'Posicion4
    '
    Me.Posicion4.Location = New System.Drawing.Point(8, 156)
    Me.Posicion4.Name = "Posicion4"
    Me.Posicion4.Size = New System.Drawing.Size(113, 65)
    Me.Posicion4.TabIndex = 4
    Me.Posicion4.Text = "4"
    '
    'Frame1
    '
    Me.Frame1.Controls.Add(Me.Posicion3)
    Me.Frame1.Controls.Add(Me.Posicion0)
    Me.Frame1.Controls.Add(Me.Posicion2)
    Me.Frame1.Controls.Add(Me.Posicion4)
    Me.Frame1.Controls.Add(Me.Posicion1)
    Me.Frame1.Controls.Add(Me.Posicion5)
    Me.Frame1.Controls.Add(Me.Posicion6)
    Me.Frame1.Controls.Add(Me.Posicion8)
    Me.Frame1.Location = New System.Drawing.Point(8, 2)
    Me.Frame1.Name = "Frame1"
    Me.Frame1.Size = New System.Drawing.Size(249, 305)
    Me.Frame1.TabIndex = 0
    Me.Frame1.TabStop = False
    '
    'frmPosicionEtiqueta8
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(264, 309)
    Me.Controls.Add(Me.Frame1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.Name = "frmPosicionEtiqueta8"
    Me.Text = "Posición Primera Etiqueta"
    Me.Frame1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
