<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DesignContainer
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PnlContainer = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'PnlContainer
        '
        Me.PnlContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlContainer.Location = New System.Drawing.Point(1, 1)
        Me.PnlContainer.Name = "PnlContainer"
        Me.PnlContainer.Size = New System.Drawing.Size(192, 92)
        Me.PnlContainer.TabIndex = 0
        '
        'DesignContainer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Highlight
        Me.Controls.Add(Me.PnlContainer)
        Me.Name = "DesignContainer"
        Me.Padding = New System.Windows.Forms.Padding(1, 1, 6, 6)
        Me.Size = New System.Drawing.Size(199, 99)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlContainer As System.Windows.Forms.Panel

End Class
