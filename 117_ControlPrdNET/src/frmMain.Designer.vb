Partial Class frmMain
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
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlOperario As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlMaquina As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlOF As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents btnOperario As Boton
    Friend WithEvents btnMaquina As Boton
    Friend WithEvents btnOrden As Boton
    Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMaquina As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOrden As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlMenu As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlOperario = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnOperario = New ControlPrdNET.Boton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlMaquina = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnMaquina = New ControlPrdNET.Boton
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lblMaquina = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlOF = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnOrden = New ControlPrdNET.Boton
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.lblOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlMenu = New Cyrinex.Expertis.Engine.UI.Panel
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.pnlTop.suspendlayout()
        Me.pnlOperario.suspendlayout()
        Me.pnlMaquina.suspendlayout()
        Me.pnlOF.suspendlayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.pnlOperario)
        Me.pnlTop.Controls.Add(Me.pnlMaquina)
        Me.pnlTop.Controls.Add(Me.pnlOF)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(416, 120)
        Me.pnlTop.TabIndex = 0
        '
        'pnlOperario
        '
        Me.pnlOperario.Controls.Add(Me.btnOperario)
        Me.pnlOperario.Controls.Add(Me.PictureBox1)
        Me.pnlOperario.Controls.Add(Me.lblOperario)
        Me.pnlOperario.Location = New System.Drawing.Point(8, 8)
        Me.pnlOperario.Name = "pnlOperario"
        Me.pnlOperario.Size = New System.Drawing.Size(128, 104)
        Me.pnlOperario.TabIndex = 0
        '
        'btnOperario
        '
        Me.btnOperario.BackColor = System.Drawing.Color.AliceBlue
        Me.btnOperario.Caption = ""
        Me.btnOperario.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnOperario.Location = New System.Drawing.Point(0, 40)
        Me.btnOperario.Name = "btnOperario"
        Me.btnOperario.Selected = False
        Me.btnOperario.Size = New System.Drawing.Size(128, 64)
        Me.btnOperario.TabIndex = 2
        Me.btnOperario.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lblOperario
        '
        Me.lblOperario.AutoSize = False
        Me.lblOperario.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperario.Location = New System.Drawing.Point(8, 8)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(120, 32)
        Me.lblOperario.TabIndex = 0
        Me.lblOperario.Text = "OPERARIO"
        Me.lblOperario.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblOperario.UseMnemonic = False
        '
        'pnlMaquina
        '
        Me.pnlMaquina.Controls.Add(Me.btnMaquina)
        Me.pnlMaquina.Controls.Add(Me.PictureBox2)
        Me.pnlMaquina.Controls.Add(Me.lblMaquina)
        Me.pnlMaquina.Location = New System.Drawing.Point(144, 8)
        Me.pnlMaquina.Name = "pnlMaquina"
        Me.pnlMaquina.Size = New System.Drawing.Size(128, 104)
        Me.pnlMaquina.TabIndex = 1
        '
        'btnMaquina
        '
        Me.btnMaquina.BackColor = System.Drawing.Color.AliceBlue
        Me.btnMaquina.Caption = ""
        Me.btnMaquina.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnMaquina.Location = New System.Drawing.Point(0, 40)
        Me.btnMaquina.Name = "btnMaquina"
        Me.btnMaquina.Selected = False
        Me.btnMaquina.Size = New System.Drawing.Size(128, 64)
        Me.btnMaquina.TabIndex = 3
        Me.btnMaquina.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'lblMaquina
        '
        Me.lblMaquina.AutoSize = False
        Me.lblMaquina.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblMaquina.Location = New System.Drawing.Point(8, 8)
        Me.lblMaquina.Name = "lblMaquina"
        Me.lblMaquina.Size = New System.Drawing.Size(112, 32)
        Me.lblMaquina.TabIndex = 1
        Me.lblMaquina.Text = "MAQUINA"
        Me.lblMaquina.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMaquina.UseMnemonic = False
        '
        'pnlOF
        '
        Me.pnlOF.Controls.Add(Me.btnOrden)
        Me.pnlOF.Controls.Add(Me.PictureBox3)
        Me.pnlOF.Controls.Add(Me.lblOrden)
        Me.pnlOF.Location = New System.Drawing.Point(280, 8)
        Me.pnlOF.Name = "pnlOF"
        Me.pnlOF.Size = New System.Drawing.Size(128, 104)
        Me.pnlOF.TabIndex = 1
        '
        'btnOrden
        '
        Me.btnOrden.BackColor = System.Drawing.Color.AliceBlue
        Me.btnOrden.Caption = ""
        Me.btnOrden.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnOrden.Location = New System.Drawing.Point(0, 40)
        Me.btnOrden.Name = "btnOrden"
        Me.btnOrden.Selected = False
        Me.btnOrden.Size = New System.Drawing.Size(128, 64)
        Me.btnOrden.TabIndex = 3
        Me.btnOrden.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'lblOrden
        '
        Me.lblOrden.AutoSize = False
        Me.lblOrden.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblOrden.Location = New System.Drawing.Point(8, 8)
        Me.lblOrden.Name = "lblOrden"
        Me.lblOrden.Size = New System.Drawing.Size(112, 32)
        Me.lblOrden.TabIndex = 1
        Me.lblOrden.Text = "ORDEN"
        Me.lblOrden.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblOrden.UseMnemonic = False
        '
        'pnlMenu
        '
        Me.pnlMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMenu.Location = New System.Drawing.Point(0, 120)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(416, 72)
        Me.pnlMenu.TabIndex = 1
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Enabled = False
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = ""
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(416, 177)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlTop)
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMain"
        Me.Text = "Lornezo - Control de Producción"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlTop.ResumeLayout(False)
        Me.pnlOperario.ResumeLayout(False)
        Me.pnlMaquina.ResumeLayout(False)
        Me.pnlOF.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
