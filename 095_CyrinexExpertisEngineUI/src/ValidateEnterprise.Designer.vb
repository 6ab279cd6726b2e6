Partial Class ValidateEnterprise
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblEnterprise As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ValidateEnterprise))
        Me.lblInfo = New System.Windows.Forms.Label
        Me.lblEnterprise = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.txtEnterpriseCode = New Janus.Windows.GridEX.EditControls.EditBox
        Me.lblHostName = New System.Windows.Forms.Label
        Me.lblHost = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Black
        Me.lblInfo.Location = New System.Drawing.Point(81, 15)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(316, 44)
        Me.lblInfo.TabIndex = 18
        Me.lblInfo.Text = "<Info>"
        '
        'lblEnterprise
        '
        Me.lblEnterprise.BackColor = System.Drawing.Color.Transparent
        Me.lblEnterprise.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnterprise.ForeColor = System.Drawing.Color.Silver
        Me.lblEnterprise.Location = New System.Drawing.Point(12, 188)
        Me.lblEnterprise.Name = "lblEnterprise"
        Me.lblEnterprise.Size = New System.Drawing.Size(139, 16)
        Me.lblEnterprise.TabIndex = 25
        Me.lblEnterprise.Text = "Cód. de Empresa:"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(294, 221)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancelar"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(182, 221)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(97, 24)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "&Aceptar"
        '
        'txtEnterpriseCode
        '
        Me.txtEnterpriseCode.FlatBorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.txtEnterpriseCode.Location = New System.Drawing.Point(135, 185)
        Me.txtEnterpriseCode.Name = "txtEnterpriseCode"
        Me.txtEnterpriseCode.Size = New System.Drawing.Size(256, 21)
        Me.txtEnterpriseCode.TabIndex = 0
        Me.txtEnterpriseCode.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lblHostName
        '
        Me.lblHostName.BackColor = System.Drawing.Color.Transparent
        Me.lblHostName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHostName.ForeColor = System.Drawing.Color.Silver
        Me.lblHostName.Location = New System.Drawing.Point(64, 156)
        Me.lblHostName.Name = "lblHostName"
        Me.lblHostName.Size = New System.Drawing.Size(327, 16)
        Me.lblHostName.TabIndex = 27
        '
        'lblHost
        '
        Me.lblHost.AutoSize = True
        Me.lblHost.BackColor = System.Drawing.Color.Transparent
        Me.lblHost.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHost.ForeColor = System.Drawing.Color.Silver
        Me.lblHost.Location = New System.Drawing.Point(12, 156)
        Me.lblHost.Name = "lblHost"
        Me.lblHost.Size = New System.Drawing.Size(46, 14)
        Me.lblHost.TabIndex = 26
        Me.lblHost.Text = "Host: "
        '
        'ValidateEnterprise
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(409, 254)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblHostName)
        Me.Controls.Add(Me.lblHost)
        Me.Controls.Add(Me.txtEnterpriseCode)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblEnterprise)
        Me.Controls.Add(Me.lblInfo)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ValidateEnterprise"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHostName As System.Windows.Forms.Label
    Friend WithEvents lblHost As System.Windows.Forms.Label
    Friend WithEvents txtEnterpriseCode As Janus.Windows.GridEX.EditControls.EditBox

End Class
