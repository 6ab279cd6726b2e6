Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPosicionEtiqueta4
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
  Friend WithEvents Posicion0 As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents Posicion1 As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents Posicion2 As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents Posicion3 As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame

  'Requerido por el Diseñador de Windows Forms
  Private components As System.ComponentModel.IContainer

  'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
  'Se puede modificar usando el Diseñador de Windows Forms.  
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.Posicion0 = New Cyrinex.Expertis.Engine.UI.Button
    Me.Posicion1 = New Cyrinex.Expertis.Engine.UI.Button
    Me.Posicion2 = New Cyrinex.Expertis.Engine.UI.Button
    Me.Posicion3 = New Cyrinex.Expertis.Engine.UI.Button
    Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
    Me.Frame1.SuspendLayout()
    Me.SuspendLayout()
    '
    'Posicion0
    '
    Me.Posicion0.Location = New System.Drawing.Point(8, 12)
    Me.Posicion0.Name = "Posicion0"
    Me.Posicion0.Size = New System.Drawing.Size(137, 81)
    Me.Posicion0.TabIndex = 0
    Me.Posicion0.Text = "0"
    '
    'Posicion1
    '
    Me.Posicion1.Location = New System.Drawing.Point(152, 12)
    Me.Posicion1.Name = "Posicion1"
    Me.Posicion1.Size = New System.Drawing.Size(137, 81)
    Me.Posicion1.TabIndex = 1
    Me.Posicion1.Text = "1"
    '
    'Posicion2
    '
    Me.Posicion2.Location = New System.Drawing.Point(8, 100)
    Me.Posicion2.Name = "Posicion2"
    Me.Posicion2.Size = New System.Drawing.Size(137, 81)
    Me.Posicion2.TabIndex = 2
    Me.Posicion2.Text = "2"
    '
    'Posicion3
    '
    Me.Posicion3.Location = New System.Drawing.Point(152, 100)
    Me.Posicion3.Name = "Posicion3"
    Me.Posicion3.Size = New System.Drawing.Size(137, 81)
    Me.Posicion3.TabIndex = 3
    Me.Posicion3.Text = "3"
    '
    'Frame1
    '
    Me.Frame1.Controls.Add(Me.Posicion0)
    Me.Frame1.Controls.Add(Me.Posicion1)
    Me.Frame1.Controls.Add(Me.Posicion3)
    Me.Frame1.Controls.Add(Me.Posicion2)
    Me.Frame1.Location = New System.Drawing.Point(8, 6)
    Me.Frame1.Name = "Frame1"
    Me.Frame1.Size = New System.Drawing.Size(297, 193)
    Me.Frame1.TabIndex = 0
    Me.Frame1.TabStop = False
    '
    'frmPosicionEtiqueta4
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(312, 205)
    Me.Controls.Add(Me.Frame1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.Name = "frmPosicionEtiqueta4"
    Me.Text = "Posición Primera Etiqueta"
    Me.Frame1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
