Partial Class frmRowsSelection
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents chklRows As System.Windows.Forms.CheckedListBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.chklRows = New System.Windows.Forms.CheckedListBox
        Me.SuspendLayout()
        '
        'chklRows
        '
        Me.chklRows.CheckOnClick = True
        Me.chklRows.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chklRows.Location = New System.Drawing.Point(0, 0)
        Me.chklRows.Name = "chklRows"
        Me.chklRows.Size = New System.Drawing.Size(292, 259)
        Me.chklRows.TabIndex = 0
        '
        'frmRowsSelection
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.chklRows)
        Me.Name = "frmRowsSelection"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleccione los datos a ver"
        Me.ResumeLayout(False)

    End Sub

End Class
