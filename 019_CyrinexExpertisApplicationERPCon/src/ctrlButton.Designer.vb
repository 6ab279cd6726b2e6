<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlButton
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.TxtButton = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnImage = New Cyrinex.Expertis.Engine.UI.Button
        Me.SuspendLayout()
        '
        'TxtButton
        '
        Me.TxtButton.AutoSize = False
        Me.TxtButton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtButton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TxtButton.Location = New System.Drawing.Point(0, 66)
        Me.TxtButton.Name = "TxtButton"
        Me.TxtButton.Size = New System.Drawing.Size(82, 13)
        Me.TxtButton.TabIndex = 1
        Me.TxtButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnImage
        '
        Me.BtnImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnImage.Location = New System.Drawing.Point(0, 0)
        Me.BtnImage.Name = "BtnImage"
        Me.BtnImage.Size = New System.Drawing.Size(82, 66)
        Me.BtnImage.TabIndex = 2
        Me.BtnImage.UseThemes = True
        Me.BtnImage.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'ctrlButton
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.BtnImage)
        Me.Controls.Add(Me.TxtButton)
        Me.Name = "ctrlButton"
        Me.Size = New System.Drawing.Size(82, 79)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TxtButton As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnImage As Cyrinex.Expertis.Engine.UI.Button

End Class
