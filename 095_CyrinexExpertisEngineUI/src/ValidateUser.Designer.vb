<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ValidateUser
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblHost As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtUser As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblPwd As System.Windows.Forms.Label
    Friend WithEvents lblUser2 As System.Windows.Forms.Label
    Friend WithEvents txtPwd As Janus.Windows.GridEX.EditControls.EditBox
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ValidateUser))
        Me.lblHost = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.txtUser = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPwd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.lblPwd = New System.Windows.Forms.Label
        Me.lblUser2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblHost
        '
        Me.lblHost.BackColor = System.Drawing.Color.Transparent
        Me.lblHost.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHost.ForeColor = System.Drawing.Color.Black
        Me.lblHost.Location = New System.Drawing.Point(94, 19)
        Me.lblHost.Name = "lblHost"
        Me.lblHost.Size = New System.Drawing.Size(291, 14)
        Me.lblHost.TabIndex = 18
        Me.lblHost.Text = "Firma Electronica - Validación de usuario"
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
        'txtUser
        '
        Me.txtUser.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtUser.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtUser.FlatBorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.txtUser.Location = New System.Drawing.Point(178, 168)
        Me.txtUser.MaxLength = 50
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(213, 21)
        Me.txtUser.TabIndex = 0
        Me.txtUser.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'txtPwd
        '
        Me.txtPwd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPwd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPwd.FlatBorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.txtPwd.Location = New System.Drawing.Point(178, 193)
        Me.txtPwd.MaxLength = 50
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(213, 21)
        Me.txtPwd.TabIndex = 1
        Me.txtPwd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lblPwd
        '
        Me.lblPwd.BackColor = System.Drawing.Color.Transparent
        Me.lblPwd.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPwd.ForeColor = System.Drawing.Color.Silver
        Me.lblPwd.Location = New System.Drawing.Point(91, 194)
        Me.lblPwd.Name = "lblPwd"
        Me.lblPwd.Size = New System.Drawing.Size(82, 16)
        Me.lblPwd.TabIndex = 28
        Me.lblPwd.Text = "Password: "
        Me.lblPwd.Visible = False
        '
        'lblUser2
        '
        Me.lblUser2.BackColor = System.Drawing.Color.Transparent
        Me.lblUser2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser2.ForeColor = System.Drawing.Color.Silver
        Me.lblUser2.Location = New System.Drawing.Point(91, 169)
        Me.lblUser2.Name = "lblUser2"
        Me.lblUser2.Size = New System.Drawing.Size(82, 16)
        Me.lblUser2.TabIndex = 27
        Me.lblUser2.Text = "Usuario: "
        Me.lblUser2.Visible = False
        '
        'ValidateUser
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(400, 256)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblPwd)
        Me.Controls.Add(Me.lblUser2)
        Me.Controls.Add(Me.txtPwd)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblHost)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ValidateUser"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
