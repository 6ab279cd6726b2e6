<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Attributes
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lstAttributes As System.Windows.Forms.ListBox
    Friend WithEvents dlgColor As System.Windows.Forms.ColorDialog

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstAttributes = New System.Windows.Forms.ListBox
        Me.dlgColor = New System.Windows.Forms.ColorDialog
        Me.SuspendLayout()
        '
        'lstAttributes
        '
        Me.lstAttributes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstAttributes.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstAttributes.IntegralHeight = False
        Me.lstAttributes.ItemHeight = 18
        Me.lstAttributes.Location = New System.Drawing.Point(0, 0)
        Me.lstAttributes.Name = "lstAttributes"
        Me.lstAttributes.Size = New System.Drawing.Size(194, 331)
        Me.lstAttributes.TabIndex = 0
        '
        'dlgColor
        '
        Me.dlgColor.FullOpen = True
        '
        'Attributes
        '
        Me.Controls.Add(Me.lstAttributes)
        Me.Name = "Attributes"
        Me.Size = New System.Drawing.Size(194, 331)
        Me.ResumeLayout(False)

    End Sub

End Class
