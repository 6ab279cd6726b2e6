<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAyuda
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmAyuda))
        Me.LinkAEAT = New System.Windows.Forms.LinkLabel()
        Me.LblWebPrincipalAEAT = New Cyrinex.Expertis.Engine.UI.Label()
        Me.BtnCerrar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LinkAEATDES = New System.Windows.Forms.LinkLabel()
        Me.FrmAyudaAEAT = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.PnlButton = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FrmAyudaAEAT.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.PnlButton.SuspendLayout()
        Me.SuspendLayout()
        '
        'LinkAEAT
        '
        Me.LinkAEAT.Dock = System.Windows.Forms.DockStyle.Right
        Me.LinkAEAT.Location = New System.Drawing.Point(527, 17)
        Me.LinkAEAT.Name = "LinkAEAT"
        Me.LinkAEAT.Size = New System.Drawing.Size(120, 36)
        Me.LinkAEAT.TabIndex = 8
        Me.LinkAEAT.TabStop = True
        Me.LinkAEAT.Text = "Web Ayuda AEAT"
        Me.LinkAEAT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblWebPrincipalAEAT
        '
        Me.LblWebPrincipalAEAT.AutoSize = False
        Me.LblWebPrincipalAEAT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblWebPrincipalAEAT.Location = New System.Drawing.Point(3, 17)
        Me.LblWebPrincipalAEAT.Name = "LblWebPrincipalAEAT"
        Me.LblWebPrincipalAEAT.Size = New System.Drawing.Size(524, 36)
        Me.LblWebPrincipalAEAT.TabIndex = 9
        Me.LblWebPrincipalAEAT.Text = "Aquí se encuentra toda la información que nos proporciona la agencia tributaria. E" & _
            "ntre la información que encontraremos será el diseño y formularios de los diferen" & _
            "tes Modelos."
        Me.LblWebPrincipalAEAT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnCerrar
        '
        Me.BtnCerrar.ImageIndex = 0
        Me.BtnCerrar.ImageList = Me.ImgList
        Me.BtnCerrar.Location = New System.Drawing.Point(269, 8)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(112, 24)
        Me.BtnCerrar.TabIndex = 10
        Me.BtnCerrar.Text = "&Cerrar"
        '
        'ImgList
        '
        Me.ImgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(3, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(524, 52)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Aquí se encuentra toda la información que nos proporciona la agencia tributaria pa" & _
            "ra el tema de desarrollo de ficheros. Entre la información disponible estarán lo" & _
            "s programas de impresión, generación y comprobación de Ficheros."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LinkAEATDES
        '
        Me.LinkAEATDES.Dock = System.Windows.Forms.DockStyle.Right
        Me.LinkAEATDES.Location = New System.Drawing.Point(527, 17)
        Me.LinkAEATDES.Name = "LinkAEATDES"
        Me.LinkAEATDES.Size = New System.Drawing.Size(120, 52)
        Me.LinkAEATDES.TabIndex = 12
        Me.LinkAEATDES.TabStop = True
        Me.LinkAEATDES.Text = "Web Ayuda Desarrolladores AEAT"
        Me.LinkAEATDES.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmAyudaAEAT
        '
        Me.FrmAyudaAEAT.Controls.Add(Me.LblWebPrincipalAEAT)
        Me.FrmAyudaAEAT.Controls.Add(Me.LinkAEAT)
        Me.FrmAyudaAEAT.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmAyudaAEAT.Location = New System.Drawing.Point(0, 0)
        Me.FrmAyudaAEAT.Name = "FrmAyudaAEAT"
        Me.FrmAyudaAEAT.Size = New System.Drawing.Size(650, 56)
        Me.FrmAyudaAEAT.TabIndex = 13
        Me.FrmAyudaAEAT.TabStop = False
        Me.FrmAyudaAEAT.Text = "Web Principal de la AEAT"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.LinkAEATDES)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame1.Location = New System.Drawing.Point(0, 56)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(650, 72)
        Me.Frame1.TabIndex = 14
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Web Ayuda a Desarrolladores de la AEAT"
        '
        'PnlButton
        '
        Me.PnlButton.Controls.Add(Me.BtnCerrar)
        Me.PnlButton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButton.Location = New System.Drawing.Point(0, 128)
        Me.PnlButton.Name = "PnlButton"
        Me.PnlButton.Size = New System.Drawing.Size(650, 40)
        Me.PnlButton.TabIndex = 15
        '
        'FrmAyuda
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(650, 168)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.PnlButton)
        Me.Controls.Add(Me.FrmAyudaAEAT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAyuda"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ayuda AEAT"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.FrmAyudaAEAT.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.PnlButton.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LinkAEAT As System.Windows.Forms.LinkLabel
    Friend WithEvents BtnCerrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblWebPrincipalAEAT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LinkAEATDES As System.Windows.Forms.LinkLabel
    Friend WithEvents FrmAyudaAEAT As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlButton As Cyrinex.Expertis.Engine.UI.Panel
End Class
