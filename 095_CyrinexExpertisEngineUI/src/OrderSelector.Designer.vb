Partial Class OrderSelector
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    Friend WithEvents uibDown As Janus.Windows.EditControls.UIButton
    Friend WithEvents uibUp As Janus.Windows.EditControls.UIButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(OrderSelector))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.uibDown = New Janus.Windows.EditControls.UIButton
        Me.uibUp = New Janus.Windows.EditControls.UIButton
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.Controls.Add(Me.uibDown)
        Me.Panel1.Controls.Add(Me.uibUp)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(56, 112)
        Me.Panel1.TabIndex = 0
        '
        'uibDown
        '
        Me.uibDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.uibDown.Enabled = False
        Me.uibDown.Icon = CType(resources.GetObject("uibDown.Icon"), System.Drawing.Icon)
        Me.uibDown.Location = New System.Drawing.Point(0, 88)
        Me.uibDown.Name = "uibDown"
        Me.uibDown.Size = New System.Drawing.Size(56, 24)
        Me.uibDown.TabIndex = 3
        Me.uibDown.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'uibUp
        '
        Me.uibUp.Dock = System.Windows.Forms.DockStyle.Top
        Me.uibUp.Enabled = False
        Me.uibUp.Image = CType(resources.GetObject("uibUp.Image"), System.Drawing.Image)
        Me.uibUp.Location = New System.Drawing.Point(0, 0)
        Me.uibUp.Name = "uibUp"
        Me.uibUp.Size = New System.Drawing.Size(56, 24)
        Me.uibUp.TabIndex = 2
        Me.uibUp.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'usrOrder
        '
        Me.Controls.Add(Me.Panel1)
        Me.Name = "usrOrder"
        Me.Size = New System.Drawing.Size(56, 112)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
