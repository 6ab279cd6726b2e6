Partial Class Splash
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents lblHost As System.Windows.Forms.Label
    Friend WithEvents lblHostName As System.Windows.Forms.Label
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents lblPwd As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnOk As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtUser As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPwd As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblRememberPass As System.Windows.Forms.Label
    Friend WithEvents chkRememberPass As Janus.Windows.EditControls.UICheckBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Splash))
        Me.lblHost = New System.Windows.Forms.Label
        Me.lblHostName = New System.Windows.Forms.Label
        Me.lblUserName = New System.Windows.Forms.Label
        Me.lblPwd = New System.Windows.Forms.Label
        Me.lblUser = New System.Windows.Forms.Label
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.btnOk = New Janus.Windows.EditControls.UIButton
        Me.txtUser = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPwd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.lblRememberPass = New System.Windows.Forms.Label
        Me.chkRememberPass = New Janus.Windows.EditControls.UICheckBox
        Me.SuspendLayout()
        '
        'lblHost
        '
        Me.lblHost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHost.BackColor = System.Drawing.Color.Transparent
        Me.lblHost.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHost.Location = New System.Drawing.Point(139, 330)
        Me.lblHost.Name = "lblHost"
        Me.lblHost.Size = New System.Drawing.Size(82, 16)
        Me.lblHost.TabIndex = 18
        Me.lblHost.Text = "Servidor:"
        Me.lblHost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblHostName
        '
        Me.lblHostName.BackColor = System.Drawing.Color.Transparent
        Me.lblHostName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblHostName.Location = New System.Drawing.Point(239, 330)
        Me.lblHostName.Name = "lblHostName"
        Me.lblHostName.Size = New System.Drawing.Size(210, 16)
        Me.lblHostName.TabIndex = 20
        Me.lblHostName.Text = "Local"
        '
        'lblUserName
        '
        Me.lblUserName.BackColor = System.Drawing.Color.Transparent
        Me.lblUserName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblUserName.Location = New System.Drawing.Point(239, 356)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(210, 16)
        Me.lblUserName.TabIndex = 21
        Me.lblUserName.Visible = False
        '
        'lblPwd
        '
        Me.lblPwd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPwd.BackColor = System.Drawing.Color.Transparent
        Me.lblPwd.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPwd.Location = New System.Drawing.Point(139, 382)
        Me.lblPwd.Name = "lblPwd"
        Me.lblPwd.Size = New System.Drawing.Size(82, 16)
        Me.lblPwd.TabIndex = 26
        Me.lblPwd.Text = "Password:"
        Me.lblPwd.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPwd.Visible = False
        '
        'lblUser
        '
        Me.lblUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUser.BackColor = System.Drawing.Color.Transparent
        Me.lblUser.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.Location = New System.Drawing.Point(139, 356)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(82, 16)
        Me.lblUser.TabIndex = 25
        Me.lblUser.Text = "Usuario:"
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(351, 432)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancelar"
        Me.btnCancel.Visible = False
        Me.btnCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(239, 432)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(97, 24)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "&Aceptar"
        Me.btnOk.Visible = False
        Me.btnOk.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtUser
        '
        Me.txtUser.FlatBorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.txtUser.Location = New System.Drawing.Point(239, 353)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(209, 21)
        Me.txtUser.TabIndex = 0
        Me.txtUser.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtUser.Visible = False
        '
        'txtPwd
        '
        Me.txtPwd.FlatBorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.txtPwd.Location = New System.Drawing.Point(239, 379)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(209, 21)
        Me.txtPwd.TabIndex = 1
        Me.txtPwd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPwd.Visible = False
        '
        'lblRememberPass
        '
        Me.lblRememberPass.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRememberPass.BackColor = System.Drawing.Color.Transparent
        Me.lblRememberPass.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRememberPass.Location = New System.Drawing.Point(139, 408)
        Me.lblRememberPass.Name = "lblRememberPass"
        Me.lblRememberPass.Size = New System.Drawing.Size(82, 16)
        Me.lblRememberPass.TabIndex = 27
        Me.lblRememberPass.Text = "Recordar:"
        Me.lblRememberPass.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblRememberPass.Visible = False
        '
        'chkRememberPass
        '
        Me.chkRememberPass.BackColor = System.Drawing.Color.Transparent
        Me.chkRememberPass.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRememberPass.Location = New System.Drawing.Point(239, 404)
        Me.chkRememberPass.Name = "chkRememberPass"
        Me.chkRememberPass.Size = New System.Drawing.Size(208, 23)
        Me.chkRememberPass.TabIndex = 28
        Me.chkRememberPass.Visible = False
        '
        'Splash
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(550, 501)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkRememberPass)
        Me.Controls.Add(Me.lblRememberPass)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblPwd)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.lblHostName)
        Me.Controls.Add(Me.lblHost)
        Me.Controls.Add(Me.txtPwd)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.lblUserName)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Splash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
