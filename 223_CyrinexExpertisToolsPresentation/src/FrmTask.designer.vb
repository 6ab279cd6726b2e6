<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTask
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTask))
        Me.PnlWelcome = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblWelcome = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.TimerPrincipal = New System.Windows.Forms.Timer(Me.components)
        Me.LblNoCitas = New Cyrinex.Expertis.Engine.UI.Label
        Me.TimerPages = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.PicBannerWelcome = New System.Windows.Forms.PictureBox
        Me.PicBannerPie = New System.Windows.Forms.PictureBox
        Me.LblPie = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlPie = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PnlCitas = New System.Windows.Forms.Panel
        Me.ImgNoCitas = New System.Windows.Forms.PictureBox
        Me.PnlWelcome.SuspendLayout()
        CType(Me.PicBannerWelcome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBannerPie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlPie.SuspendLayout()
        CType(Me.ImgNoCitas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlWelcome
        '
        Me.PnlWelcome.Controls.Add(Me.LblWelcome)
        Me.PnlWelcome.Controls.Add(Me.LblFecha)
        Me.PnlWelcome.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlWelcome.Location = New System.Drawing.Point(0, 110)
        Me.PnlWelcome.Name = "PnlWelcome"
        Me.PnlWelcome.Size = New System.Drawing.Size(1292, 70)
        Me.PnlWelcome.TabIndex = 1
        Me.PnlWelcome.Visible = False
        '
        'LblWelcome
        '
        Me.LblWelcome.AutoSize = False
        Me.LblWelcome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblWelcome.Location = New System.Drawing.Point(0, 0)
        Me.LblWelcome.Name = "LblWelcome"
        Me.LblWelcome.Size = New System.Drawing.Size(970, 70)
        Me.LblWelcome.TabIndex = 0
        Me.LblWelcome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFecha
        '
        Me.LblFecha.AutoSize = False
        Me.LblFecha.Dock = System.Windows.Forms.DockStyle.Right
        Me.LblFecha.Location = New System.Drawing.Point(970, 0)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(322, 70)
        Me.LblFecha.TabIndex = 1
        '
        'TimerPrincipal
        '
        Me.TimerPrincipal.Enabled = True
        '
        'LblNoCitas
        '
        Me.LblNoCitas.AutoSize = False
        Me.LblNoCitas.Location = New System.Drawing.Point(43, 302)
        Me.LblNoCitas.Name = "LblNoCitas"
        Me.LblNoCitas.Size = New System.Drawing.Size(152, 110)
        Me.LblNoCitas.TabIndex = 5
        Me.LblNoCitas.Text = "No hay Citas para mostrar para el día de hoy"
        Me.LblNoCitas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblNoCitas.Visible = False
        '
        'TimerPages
        '
        Me.TimerPages.Interval = 5000
        '
        'PicBannerWelcome
        '
        Me.PicBannerWelcome.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicBannerWelcome.Location = New System.Drawing.Point(0, 0)
        Me.PicBannerWelcome.Name = "PicBannerWelcome"
        Me.PicBannerWelcome.Size = New System.Drawing.Size(1292, 110)
        Me.PicBannerWelcome.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBannerWelcome.TabIndex = 6
        Me.PicBannerWelcome.TabStop = False
        Me.PicBannerWelcome.Visible = False
        '
        'PicBannerPie
        '
        Me.PicBannerPie.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicBannerPie.Location = New System.Drawing.Point(0, 702)
        Me.PicBannerPie.Name = "PicBannerPie"
        Me.PicBannerPie.Size = New System.Drawing.Size(1292, 110)
        Me.PicBannerPie.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBannerPie.TabIndex = 9
        Me.PicBannerPie.TabStop = False
        Me.PicBannerPie.Visible = False
        '
        'LblPie
        '
        Me.LblPie.AutoSize = False
        Me.LblPie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPie.Location = New System.Drawing.Point(0, 0)
        Me.LblPie.Name = "LblPie"
        Me.LblPie.Size = New System.Drawing.Size(1292, 84)
        Me.LblPie.TabIndex = 8
        Me.LblPie.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlPie
        '
        Me.PnlPie.Controls.Add(Me.LblPie)
        Me.PnlPie.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlPie.Location = New System.Drawing.Point(0, 618)
        Me.PnlPie.Name = "PnlPie"
        Me.PnlPie.Size = New System.Drawing.Size(1292, 84)
        Me.PnlPie.TabIndex = 10
        Me.PnlPie.Visible = False
        '
        'PnlCitas
        '
        Me.PnlCitas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlCitas.Location = New System.Drawing.Point(0, 180)
        Me.PnlCitas.Name = "PnlCitas"
        Me.PnlCitas.Size = New System.Drawing.Size(1292, 438)
        Me.PnlCitas.TabIndex = 11
        '
        'ImgNoCitas
        '
        Me.ImgNoCitas.Location = New System.Drawing.Point(471, 106)
        Me.ImgNoCitas.Name = "ImgNoCitas"
        Me.ImgNoCitas.Size = New System.Drawing.Size(150, 125)
        Me.ImgNoCitas.TabIndex = 0
        Me.ImgNoCitas.TabStop = False
        Me.ImgNoCitas.Visible = False
        '
        'FrmTask
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1292, 812)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlCitas)
        Me.Controls.Add(Me.PnlPie)
        Me.Controls.Add(Me.PnlWelcome)
        Me.Controls.Add(Me.PicBannerWelcome)
        Me.Controls.Add(Me.LblNoCitas)
        Me.Controls.Add(Me.ImgNoCitas)
        Me.Controls.Add(Me.PicBannerPie)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmTask"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlWelcome.ResumeLayout(False)
        CType(Me.PicBannerWelcome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBannerPie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlPie.ResumeLayout(False)
        CType(Me.ImgNoCitas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlWelcome As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblWelcome As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TimerPrincipal As System.Windows.Forms.Timer
    Friend WithEvents LblNoCitas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TimerPages As System.Windows.Forms.Timer
    Friend WithEvents ToolTipMain As System.Windows.Forms.ToolTip
    Friend WithEvents PicBannerWelcome As System.Windows.Forms.PictureBox
    Friend WithEvents LblPie As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PicBannerPie As System.Windows.Forms.PictureBox
    Friend WithEvents PnlPie As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlCitas As System.Windows.Forms.Panel
    Friend WithEvents ImgNoCitas As System.Windows.Forms.PictureBox

End Class
