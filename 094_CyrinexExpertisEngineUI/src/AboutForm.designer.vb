<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutForm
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

    Friend WithEvents cmdOk As Button
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents topPanel As System.Windows.Forms.Panel
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents MiddlePanel As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents tvwModulos As System.Windows.Forms.TreeView
    Friend WithEvents lblEnterprise As System.Windows.Forms.Label
    Friend WithEvents lblProvider As System.Windows.Forms.Label
    Friend WithEvents lblSerialCode As System.Windows.Forms.Label
    Friend WithEvents picVistaCert As System.Windows.Forms.PictureBox
    Friend WithEvents picAppLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdMoreInfo As Button

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutForm))
        Me.cmdOk = New Button
        Me.topPanel = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.picAppLogo = New System.Windows.Forms.PictureBox
        Me.picVistaCert = New System.Windows.Forms.PictureBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblVersion = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblEnterprise = New System.Windows.Forms.Label
        Me.lblProvider = New System.Windows.Forms.Label
        Me.lblSerialCode = New System.Windows.Forms.Label
        Me.txtInfo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.BottomPanel = New System.Windows.Forms.Panel
        Me.cmdMoreInfo = New Button
        Me.MiddlePanel = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.tvwModulos = New System.Windows.Forms.TreeView
        Me.topPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picAppLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVistaCert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        Me.MiddlePanel.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(296, 8)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(128, 24)
        Me.cmdOk.TabIndex = 27
        Me.cmdOk.Text = "Aceptar"
        '
        'topPanel
        '
        Me.topPanel.Controls.Add(Me.Panel1)
        Me.topPanel.Controls.Add(Me.picVistaCert)
        Me.topPanel.Controls.Add(Me.GroupBox3)
        Me.topPanel.Controls.Add(Me.GroupBox1)
        Me.topPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.topPanel.Location = New System.Drawing.Point(0, 0)
        Me.topPanel.Name = "topPanel"
        Me.topPanel.Size = New System.Drawing.Size(568, 272)
        Me.topPanel.TabIndex = 28
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.picAppLogo)
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(96, 56)
        Me.Panel1.TabIndex = 38
        '
        'picAppLogo
        '
        Me.picAppLogo.Location = New System.Drawing.Point(31, 11)
        Me.picAppLogo.Name = "picAppLogo"
        Me.picAppLogo.Size = New System.Drawing.Size(32, 32)
        Me.picAppLogo.TabIndex = 37
        Me.picAppLogo.TabStop = False
        '
        'picVistaCert
        '
        Me.picVistaCert.Image = CType(resources.GetObject("picVistaCert.Image"), System.Drawing.Image)
        Me.picVistaCert.Location = New System.Drawing.Point(8, 72)
        Me.picVistaCert.Name = "picVistaCert"
        Me.picVistaCert.Size = New System.Drawing.Size(96, 102)
        Me.picVistaCert.TabIndex = 36
        Me.picVistaCert.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblVersion)
        Me.GroupBox3.Location = New System.Drawing.Point(112, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(448, 64)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.Black
        Me.lblVersion.Location = New System.Drawing.Point(8, 24)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(0, 14)
        Me.lblVersion.TabIndex = 29
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblEnterprise)
        Me.GroupBox1.Controls.Add(Me.lblProvider)
        Me.GroupBox1.Controls.Add(Me.lblSerialCode)
        Me.GroupBox1.Controls.Add(Me.txtInfo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(112, 64)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(448, 200)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Info. Licencia"
        '
        'lblEnterprise
        '
        Me.lblEnterprise.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEnterprise.Location = New System.Drawing.Point(104, 90)
        Me.lblEnterprise.Name = "lblEnterprise"
        Me.lblEnterprise.Size = New System.Drawing.Size(336, 32)
        Me.lblEnterprise.TabIndex = 36
        Me.lblEnterprise.Text = "<empresa>"
        '
        'lblProvider
        '
        Me.lblProvider.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProvider.Location = New System.Drawing.Point(104, 57)
        Me.lblProvider.Name = "lblProvider"
        Me.lblProvider.Size = New System.Drawing.Size(336, 32)
        Me.lblProvider.TabIndex = 35
        Me.lblProvider.Text = "<proveedor>"
        '
        'lblSerialCode
        '
        Me.lblSerialCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSerialCode.Location = New System.Drawing.Point(104, 24)
        Me.lblSerialCode.Name = "lblSerialCode"
        Me.lblSerialCode.Size = New System.Drawing.Size(336, 32)
        Me.lblSerialCode.TabIndex = 34
        Me.lblSerialCode.Text = "000000000-000"
        '
        'txtInfo
        '
        Me.txtInfo.Location = New System.Drawing.Point(8, 128)
        Me.txtInfo.Multiline = True
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInfo.Size = New System.Drawing.Size(432, 64)
        Me.txtInfo.TabIndex = 33
        Me.txtInfo.TabStop = False
        Me.txtInfo.Text = "estado y tipo de licencia"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Nº de registro:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Proveedor:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Compañía:"
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.cmdMoreInfo)
        Me.BottomPanel.Controls.Add(Me.cmdOk)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(0, 496)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(568, 40)
        Me.BottomPanel.TabIndex = 29
        '
        'cmdMoreInfo
        '
        Me.cmdMoreInfo.Location = New System.Drawing.Point(432, 8)
        Me.cmdMoreInfo.Name = "cmdMoreInfo"
        Me.cmdMoreInfo.Size = New System.Drawing.Size(128, 24)
        Me.cmdMoreInfo.TabIndex = 28
        Me.cmdMoreInfo.Text = "Más información ..."
        '
        'MiddlePanel
        '
        Me.MiddlePanel.Controls.Add(Me.GroupBox2)
        Me.MiddlePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MiddlePanel.Location = New System.Drawing.Point(0, 272)
        Me.MiddlePanel.Name = "MiddlePanel"
        Me.MiddlePanel.Size = New System.Drawing.Size(568, 224)
        Me.MiddlePanel.TabIndex = 30
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tvwModulos)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(568, 224)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Módulos"
        '
        'tvwModulos
        '
        Me.tvwModulos.BackColor = System.Drawing.SystemColors.Control
        Me.tvwModulos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvwModulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwModulos.Location = New System.Drawing.Point(3, 17)
        Me.tvwModulos.Name = "tvwModulos"
        Me.tvwModulos.Size = New System.Drawing.Size(562, 204)
        Me.tvwModulos.TabIndex = 0
        Me.tvwModulos.TabStop = False
        '
        'AboutForm
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(568, 536)
        Me.Controls.Add(Me.MiddlePanel)
        Me.Controls.Add(Me.BottomPanel)
        Me.Controls.Add(Me.topPanel)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.topPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.picAppLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVistaCert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.BottomPanel.ResumeLayout(False)
        Me.MiddlePanel.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
