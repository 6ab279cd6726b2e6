Partial Class LayoutName
  Inherits System.Windows.Forms.Form

  'Requerido por el Diseñador de Windows Forms
  Private components As System.ComponentModel.IContainer

  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
  'Puede modificarse utilizando el Diseñador de Windows Forms. 
  'No lo modifique con el editor de código.
  Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
  Friend WithEvents txtLayoutName As TextBox
  Friend WithEvents bttCancel As Button
  Friend WithEvents bttOk As Button
  Friend WithEvents Label1 As System.Windows.Forms.Label
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
    Me.txtLayoutName = New TextBox()
    Me.bttCancel = New Button()
    Me.bttOk = New Button()
    Me.Label1 = New System.Windows.Forms.Label()
    CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.UiGroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'UiGroupBox1
    '
    Me.UiGroupBox1.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Panel
    Me.UiGroupBox1.Controls.Add(Me.txtLayoutName)
    Me.UiGroupBox1.Controls.Add(Me.bttCancel)
    Me.UiGroupBox1.Controls.Add(Me.bttOk)
    Me.UiGroupBox1.Controls.Add(Me.Label1)
    Me.UiGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.UiGroupBox1.Location = New System.Drawing.Point(0, 0)
    Me.UiGroupBox1.Name = "UiGroupBox1"
    Me.UiGroupBox1.Size = New System.Drawing.Size(410, 159)
    Me.UiGroupBox1.TabIndex = 4
    Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
    '
    'txtLayoutName
    '
    Me.txtLayoutName.Location = New System.Drawing.Point(32, 64)
    Me.txtLayoutName.Name = "txtLayoutName"
    Me.txtLayoutName.Size = New System.Drawing.Size(341, 21)
    Me.txtLayoutName.TabIndex = 7
    '
    'bttCancel
    '
    Me.bttCancel.Location = New System.Drawing.Point(228, 112)
    Me.bttCancel.Name = "bttCancel"
    Me.bttCancel.Size = New System.Drawing.Size(112, 32)
    Me.bttCancel.TabIndex = 6
    Me.bttCancel.Text = "Cancelar"
    Me.bttCancel.UseThemes = True
    '
    'bttOk
    '
    Me.bttOk.Location = New System.Drawing.Point(76, 112)
    Me.bttOk.Name = "bttOk"
    Me.bttOk.Size = New System.Drawing.Size(112, 32)
    Me.bttOk.TabIndex = 5
    Me.bttOk.Text = "Aceptar"
    Me.bttOk.UseThemes = True
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.Maroon
    Me.Label1.Location = New System.Drawing.Point(29, 20)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(384, 56)
    Me.Label1.TabIndex = 4
    Me.Label1.Text = "Introduzca una descripción para identificar el diseño actual del Grid que desea g" & _
        "uardar"
    '
    'LayoutName
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(410, 159)
    Me.Controls.Add(Me.UiGroupBox1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "LayoutName"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Guardar Diseño"
    CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.UiGroupBox1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
