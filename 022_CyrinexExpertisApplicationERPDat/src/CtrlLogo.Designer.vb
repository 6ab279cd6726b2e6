<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlLogo
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CtrlLogo))
        Me.FrmTitle = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblTitle = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmOptions = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnDelLogo = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnSelLogo = New Cyrinex.Expertis.Engine.UI.Button
        Me.PictureLogo = New System.Windows.Forms.PictureBox
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.FrmTitle.SuspendLayout()
        Me.FrmOptions.SuspendLayout()
        CType(Me.PictureLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrmTitle
        '
        Me.FrmTitle.Controls.Add(Me.LblTitle)
        Me.FrmTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmTitle.Location = New System.Drawing.Point(0, 0)
        Me.FrmTitle.Name = "FrmTitle"
        Me.FrmTitle.Size = New System.Drawing.Size(221, 37)
        Me.FrmTitle.TabIndex = 0
        Me.FrmTitle.TabStop = False
        '
        'LblTitle
        '
        Me.LblTitle.AutoSize = False
        Me.LblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTitle.Location = New System.Drawing.Point(3, 17)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(215, 17)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "Titulo"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmOptions
        '
        Me.FrmOptions.Controls.Add(Me.BtnDelLogo)
        Me.FrmOptions.Controls.Add(Me.BtnSelLogo)
        Me.FrmOptions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmOptions.Location = New System.Drawing.Point(0, 126)
        Me.FrmOptions.Name = "FrmOptions"
        Me.FrmOptions.Size = New System.Drawing.Size(221, 67)
        Me.FrmOptions.TabIndex = 1
        Me.FrmOptions.TabStop = False
        Me.FrmOptions.Text = "Opciones"
        '
        'BtnDelLogo
        '
        Me.BtnDelLogo.Enabled = False
        Me.BtnDelLogo.Image = CType(resources.GetObject("BtnDelLogo.Image"), System.Drawing.Image)
        Me.BtnDelLogo.Location = New System.Drawing.Point(113, 20)
        Me.BtnDelLogo.Name = "BtnDelLogo"
        Me.BtnDelLogo.Size = New System.Drawing.Size(101, 39)
        Me.BtnDelLogo.TabIndex = 1
        Me.BtnDelLogo.Text = "Borrar Logo"
        '
        'BtnSelLogo
        '
        Me.BtnSelLogo.Image = CType(resources.GetObject("BtnSelLogo.Image"), System.Drawing.Image)
        Me.BtnSelLogo.Location = New System.Drawing.Point(6, 20)
        Me.BtnSelLogo.Name = "BtnSelLogo"
        Me.BtnSelLogo.Size = New System.Drawing.Size(101, 39)
        Me.BtnSelLogo.TabIndex = 0
        Me.BtnSelLogo.Text = "Elegir Logo"
        '
        'PictureLogo
        '
        Me.PictureLogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureLogo.Location = New System.Drawing.Point(0, 37)
        Me.PictureLogo.Name = "PictureLogo"
        Me.PictureLogo.Size = New System.Drawing.Size(221, 89)
        Me.PictureLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureLogo.TabIndex = 2
        Me.PictureLogo.TabStop = False
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "book_blue_view.ico")
        Me.ImgList.Images.SetKeyName(1, "book_blue_delete.ico")
        '
        'CtrlLogo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PictureLogo)
        Me.Controls.Add(Me.FrmOptions)
        Me.Controls.Add(Me.FrmTitle)
        Me.Name = "CtrlLogo"
        Me.Size = New System.Drawing.Size(221, 193)
        Me.FrmTitle.ResumeLayout(False)
        Me.FrmOptions.ResumeLayout(False)
        CType(Me.PictureLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmTitle As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmOptions As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PictureLogo As System.Windows.Forms.PictureBox
    Friend WithEvents LblTitle As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents BtnDelLogo As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnSelLogo As Cyrinex.Expertis.Engine.UI.Button

End Class
