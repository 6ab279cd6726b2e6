<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.wbsHelp = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'wbsHelp
        '
        Me.wbsHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbsHelp.Location = New System.Drawing.Point(0, 0)
        Me.wbsHelp.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbsHelp.Name = "wbsHelp"
        Me.wbsHelp.Size = New System.Drawing.Size(544, 357)
        Me.wbsHelp.TabIndex = 0
        '
        'frmHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 357)
        Me.Controls.Add(Me.wbsHelp)
        Me.Name = "frmHelp"
        Me.Text = "frmHelp"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wbsHelp As System.Windows.Forms.WebBrowser
End Class
