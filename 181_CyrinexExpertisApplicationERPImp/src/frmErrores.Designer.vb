<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmErrores
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.txtErrores = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 284)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(544, 46)
        Me.Panel1.TabIndex = 0
        '
        'cmdAceptar
        '
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdAceptar.Location = New System.Drawing.Point(215, 9)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(115, 29)
        Me.cmdAceptar.TabIndex = 1
        Me.cmdAceptar.Text = "Aceptar"
        '
        'txtErrores
        '
        Me.txtErrores.DisabledBackColor = System.Drawing.Color.White
        Me.txtErrores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtErrores.Location = New System.Drawing.Point(0, 0)
        Me.txtErrores.Multiline = True
        Me.txtErrores.Name = "txtErrores"
        Me.txtErrores.ReadOnly = True
        Me.txtErrores.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtErrores.Size = New System.Drawing.Size(544, 284)
        Me.txtErrores.TabIndex = 1
        '
        'frmErrores
        '
        Me.ClientSize = New System.Drawing.Size(544, 330)
        Me.Controls.Add(Me.txtErrores)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmErrores"
        Me.Text = "Errores detectados"
        Me.Panel1.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents txtErrores As Cyrinex.Expertis.Engine.UI.TextBox

End Class
