<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewPassword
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
	Friend WithEvents lblHost As System.Windows.Forms.Label
	Friend WithEvents lblUsuario As System.Windows.Forms.Label
	Friend WithEvents lblUserName As System.Windows.Forms.Label
	Friend WithEvents lblEnterpriseName As System.Windows.Forms.Label
	Friend WithEvents lblPwd As System.Windows.Forms.Label
	Friend WithEvents lblUser2 As System.Windows.Forms.Label
	Friend WithEvents btnCancel As Button
	Friend WithEvents btnOk As Button
	Friend WithEvents txtNewPwd1 As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents txtNewPwd2 As Janus.Windows.GridEX.EditControls.EditBox

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewPassword))
        Me.lblHost = New System.Windows.Forms.Label
        Me.lblUsuario = New System.Windows.Forms.Label
        Me.lblUserName = New System.Windows.Forms.Label
        Me.lblEnterpriseName = New System.Windows.Forms.Label
        Me.lblPwd = New System.Windows.Forms.Label
        Me.lblUser2 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.txtNewPwd1 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtNewPwd2 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.SuspendLayout()
        '
        'lblHost
        '
        Me.lblHost.BackColor = System.Drawing.Color.Transparent
        Me.lblHost.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHost.ForeColor = System.Drawing.Color.Black
        Me.lblHost.Location = New System.Drawing.Point(94, 19)
        Me.lblHost.Name = "lblHost"
        Me.lblHost.Size = New System.Drawing.Size(261, 16)
        Me.lblHost.TabIndex = 18
        Me.lblHost.Text = "Cambio de contraseña"
        '
        'lblUsuario
        '
        Me.lblUsuario.BackColor = System.Drawing.Color.Transparent
        Me.lblUsuario.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsuario.ForeColor = System.Drawing.Color.Black
        Me.lblUsuario.Location = New System.Drawing.Point(94, 42)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(80, 16)
        Me.lblUsuario.TabIndex = 19
        Me.lblUsuario.Text = "Usuario: "
        '
        'lblUserName
        '
        Me.lblUserName.BackColor = System.Drawing.Color.Transparent
        Me.lblUserName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.ForeColor = System.Drawing.Color.Gray
        Me.lblUserName.Location = New System.Drawing.Point(175, 42)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(210, 16)
        Me.lblUserName.TabIndex = 21
        '
        'lblEnterpriseName
        '
        Me.lblEnterpriseName.BackColor = System.Drawing.Color.Transparent
        Me.lblEnterpriseName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnterpriseName.ForeColor = System.Drawing.Color.Silver
        Me.lblEnterpriseName.Location = New System.Drawing.Point(11, 150)
        Me.lblEnterpriseName.Name = "lblEnterpriseName"
        Me.lblEnterpriseName.Size = New System.Drawing.Size(344, 16)
        Me.lblEnterpriseName.TabIndex = 22
        Me.lblEnterpriseName.Visible = False
        '
        'lblPwd
        '
        Me.lblPwd.BackColor = System.Drawing.Color.Transparent
        Me.lblPwd.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPwd.ForeColor = System.Drawing.Color.Silver
        Me.lblPwd.Location = New System.Drawing.Point(14, 199)
        Me.lblPwd.Name = "lblPwd"
        Me.lblPwd.Size = New System.Drawing.Size(162, 16)
        Me.lblPwd.TabIndex = 26
        Me.lblPwd.Text = "Repita la contraseña:"
        '
        'lblUser2
        '
        Me.lblUser2.BackColor = System.Drawing.Color.Transparent
        Me.lblUser2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser2.ForeColor = System.Drawing.Color.Silver
        Me.lblUser2.Location = New System.Drawing.Point(14, 174)
        Me.lblUser2.Name = "lblUser2"
        Me.lblUser2.Size = New System.Drawing.Size(204, 16)
        Me.lblUser2.TabIndex = 25
        Me.lblUser2.Text = "Introduzca una contraseña:"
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
        'txtNewPwd1
        '
        Me.txtNewPwd1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtNewPwd1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtNewPwd1.FlatBorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.txtNewPwd1.Location = New System.Drawing.Point(224, 168)
        Me.txtNewPwd1.MaxLength = 50
        Me.txtNewPwd1.Name = "txtNewPwd1"
        Me.txtNewPwd1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPwd1.Size = New System.Drawing.Size(167, 21)
        Me.txtNewPwd1.TabIndex = 0
        Me.txtNewPwd1.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'txtNewPwd2
        '
        Me.txtNewPwd2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtNewPwd2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtNewPwd2.FlatBorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.txtNewPwd2.Location = New System.Drawing.Point(224, 193)
        Me.txtNewPwd2.MaxLength = 50
        Me.txtNewPwd2.Name = "txtNewPwd2"
        Me.txtNewPwd2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPwd2.Size = New System.Drawing.Size(167, 21)
        Me.txtNewPwd2.TabIndex = 1
        Me.txtNewPwd2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'NewPassword
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(400, 256)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtNewPwd2)
        Me.Controls.Add(Me.txtNewPwd1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblPwd)
        Me.Controls.Add(Me.lblUser2)
        Me.Controls.Add(Me.lblEnterpriseName)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.lblUsuario)
        Me.Controls.Add(Me.lblHost)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewPassword"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
End Class
