<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlCheckList
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkTodos = New System.Windows.Forms.CheckBox
        Me.lstValores = New System.Windows.Forms.CheckedListBox
        Me.SuspendLayout()
        '
        'chkTodos
        '
        Me.chkTodos.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(218, 20)
        Me.chkTodos.TabIndex = 0
        Me.chkTodos.Text = "Todos"
        '
        'lstValores
        '
        Me.lstValores.CheckOnClick = True
        Me.lstValores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstValores.Name = "lstValores"
        Me.lstValores.TabIndex = 1
        '
        'CtrlCheckList
        '
        Me.Controls.Add(Me.lstValores)
        Me.Controls.Add(Me.chkTodos)
        Me.Name = "CtrlCheckList"
        Me.Size = New System.Drawing.Size(218, 200)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents chkTodos As System.Windows.Forms.CheckBox
    Friend WithEvents lstValores As System.Windows.Forms.CheckedListBox

End Class
