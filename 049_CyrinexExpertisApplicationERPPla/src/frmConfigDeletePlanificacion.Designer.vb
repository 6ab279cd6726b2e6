<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigDeletePlanificacion
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents rbtDeleteItem As System.Windows.Forms.RadioButton
    Friend WithEvents rbtAllItems As System.Windows.Forms.RadioButton
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.rbtDeleteItem = New System.Windows.Forms.RadioButton
        Me.rbtAllItems = New System.Windows.Forms.RadioButton
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.rbtDeleteItem.Checked = True
        Me.rbtDeleteItem.Location = New System.Drawing.Point(16, 16)
        Me.rbtDeleteItem.Name = "rbtDeleteItem"
        Me.rbtDeleteItem.Size = New System.Drawing.Size(300, 20)
        Me.rbtDeleteItem.TabIndex = 0
        Me.rbtDeleteItem.Text = "Borrar sólo este periodo"
        Me.rbtAllItems.Location = New System.Drawing.Point(16, 44)
        Me.rbtAllItems.Name = "rbtAllItems"
        Me.rbtAllItems.Size = New System.Drawing.Size(300, 20)
        Me.rbtAllItems.TabIndex = 1
        Me.rbtAllItems.Text = "Borrar toda la planificación"
        Me.btnAceptar.Location = New System.Drawing.Point(150, 80)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(80, 24)
        Me.btnAceptar.TabIndex = 2
        Me.btnAceptar.Text = "Aceptar"
        Me.btnCancelar.Location = New System.Drawing.Point(236, 80)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(80, 24)
        Me.btnCancelar.TabIndex = 3
        Me.btnCancelar.Text = "Cancelar"
        Me.AcceptButton = Me.btnAceptar
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(332, 116)
        Me.Controls.Add(Me.rbtDeleteItem)
        Me.Controls.Add(Me.rbtAllItems)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.btnCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigDeletePlanificacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Borrar planificación"
        Me.ResumeLayout(False)
    End Sub

End Class
