Partial Class frmFoto
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    Friend WithEvents BottomPanel As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TopPanel As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents foto As System.Windows.Forms.PictureBox
    Friend WithEvents cmdOk As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdDelete As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdUpdate As Cyrinex.Expertis.Engine.UI.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.BottomPanel = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdUpdate = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdDelete = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.TopPanel = New Cyrinex.Expertis.Engine.UI.Panel
        Me.foto = New System.Windows.Forms.PictureBox
        Me.BottomPanel.SuspendLayout()
        Me.TopPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.cmdUpdate)
        Me.BottomPanel.Controls.Add(Me.cmdCancel)
        Me.BottomPanel.Controls.Add(Me.cmdDelete)
        Me.BottomPanel.Controls.Add(Me.cmdOk)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(0, 374)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(673, 78)
        Me.BottomPanel.TabIndex = 1
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(36, 28)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(89, 30)
        Me.cmdUpdate.TabIndex = 3
        Me.cmdUpdate.Text = "Modificar"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(543, 28)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(89, 30)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancelar"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(144, 28)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(89, 30)
        Me.cmdDelete.TabIndex = 1
        Me.cmdDelete.Text = "Eliminar"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(435, 28)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(89, 30)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "Aceptar"
        '
        'TopPanel
        '
        Me.TopPanel.Controls.Add(Me.foto)
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TopPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopPanel.Name = "TopPanel"
        Me.TopPanel.Size = New System.Drawing.Size(673, 374)
        Me.TopPanel.TabIndex = 2
        '
        'foto
        '
        Me.foto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.foto.Location = New System.Drawing.Point(0, 0)
        Me.foto.Name = "foto"
        Me.foto.Size = New System.Drawing.Size(673, 374)
        Me.foto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.foto.TabIndex = 0
        Me.foto.TabStop = False
        '
        'frmFoto
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(673, 452)
        Me.Controls.Add(Me.TopPanel)
        Me.Controls.Add(Me.BottomPanel)
        Me.Name = "frmFoto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.BottomPanel.ResumeLayout(False)
        Me.TopPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
