<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmErroresMedidasCont
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GridErrores = New System.Windows.Forms.DataGridView
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.GridErrores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridErrores
        '
        Me.GridErrores.AllowUserToAddRows = False
        Me.GridErrores.AllowUserToDeleteRows = False
        Me.GridErrores.ReadOnly = True
        Me.GridErrores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridErrores.Name = "GridErrores"
        Me.GridErrores.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(544, 46)
        Me.Panel1.TabIndex = 1
        '
        'cmdAceptar
        '
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdAceptar.Location = New System.Drawing.Point(215, 9)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(115, 29)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        '
        'frmErroresMedidasCont
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.ClientSize = New System.Drawing.Size(544, 330)
        Me.Controls.Add(Me.GridErrores)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmErroresMedidasCont"
        Me.Text = "Errores en la actualización de contadores"
        CType(Me.GridErrores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents GridErrores As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button

End Class
