<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UsrCalc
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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer
        Me.Button1 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Button2 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Button3 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Button4 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Button5 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Button6 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Button7 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Button8 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Button9 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Button10 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Button11 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Button12 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Button13 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Button14 = New Cyrinex.Expertis.Engine.UI.Button
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button14)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button13)
        Me.SplitContainer1.Size = New System.Drawing.Size(263, 236)
        Me.SplitContainer1.SplitterDistance = 197
        Me.SplitContainer1.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer3)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer4)
        Me.SplitContainer2.Size = New System.Drawing.Size(197, 236)
        Me.SplitContainer2.SplitterDistance = 116
        Me.SplitContainer2.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.Button3)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Button2)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Button1)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.Button4)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Button5)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Button6)
        Me.SplitContainer3.Size = New System.Drawing.Size(197, 116)
        Me.SplitContainer3.SplitterDistance = 57
        Me.SplitContainer3.TabIndex = 0
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.Button7)
        Me.SplitContainer4.Panel1.Controls.Add(Me.Button8)
        Me.SplitContainer4.Panel1.Controls.Add(Me.Button9)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.Button10)
        Me.SplitContainer4.Panel2.Controls.Add(Me.Button11)
        Me.SplitContainer4.Panel2.Controls.Add(Me.Button12)
        Me.SplitContainer4.Size = New System.Drawing.Size(197, 116)
        Me.SplitContainer4.SplitterDistance = 58
        Me.SplitContainer4.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 50)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(69, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(60, 50)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Button2"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(135, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(60, 50)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Button3"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(135, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(60, 50)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "Button4"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(69, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(60, 50)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Button5"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(3, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(60, 50)
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "Button6"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(135, 3)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(60, 50)
        Me.Button7.TabIndex = 5
        Me.Button7.Text = "Button7"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(69, 3)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(60, 50)
        Me.Button8.TabIndex = 4
        Me.Button8.Text = "Button8"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(3, 3)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(60, 50)
        Me.Button9.TabIndex = 3
        Me.Button9.Text = "Button9"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(135, 3)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(60, 50)
        Me.Button10.TabIndex = 5
        Me.Button10.Text = "Button10"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(69, 3)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(60, 50)
        Me.Button11.TabIndex = 4
        Me.Button11.Text = "Button11"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(3, 3)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(60, 50)
        Me.Button12.TabIndex = 3
        Me.Button12.Text = "Button12"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(3, 3)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(54, 111)
        Me.Button13.TabIndex = 0
        Me.Button13.Text = "Button13"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(3, 122)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(54, 111)
        Me.Button14.TabIndex = 1
        Me.Button14.Text = "Button14"
        '
        'UsrCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "UsrCalc"
        Me.Size = New System.Drawing.Size(263, 236)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents Button3 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Button2 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Button1 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Button4 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Button5 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Button6 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents Button7 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Button8 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Button9 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Button10 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Button11 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Button12 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Button14 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Button13 As Cyrinex.Expertis.Engine.UI.Button

End Class
