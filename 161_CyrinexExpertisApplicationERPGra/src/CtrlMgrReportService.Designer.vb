<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlMgrReportService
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
        Me.components = New System.ComponentModel.Container
        Me.LblURL = New System.Windows.Forms.Label
        Me.WebReport = New System.Windows.Forms.WebBrowser
        Me.Tips = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'LblURL
        '
        Me.LblURL.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblURL.Location = New System.Drawing.Point(0, 0)
        Me.LblURL.Name = "LblURL"
        Me.LblURL.Size = New System.Drawing.Size(441, 18)
        Me.LblURL.TabIndex = 0
        '
        'WebReport
        '
        Me.WebReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebReport.Location = New System.Drawing.Point(0, 18)
        Me.WebReport.Name = "WebReport"
        Me.WebReport.Size = New System.Drawing.Size(441, 315)
        Me.WebReport.TabIndex = 1
        '
        'Tips
        '
        Me.Tips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CtrlMgrReportService
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.WebReport)
        Me.Controls.Add(Me.LblURL)
        Me.Name = "CtrlMgrReportService"
        Me.Size = New System.Drawing.Size(441, 333)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblURL As System.Windows.Forms.Label
    Friend WithEvents WebReport As System.Windows.Forms.WebBrowser
    Friend WithEvents Tips As System.Windows.Forms.ToolTip

End Class
