<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelImgRecurso
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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
        Dim resources As System.ComponentModel.ComponentResourceManager = _
            New System.ComponentModel.ComponentResourceManager(GetType(FrmSelImgRecurso))
        Me.FrmPic = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PicFondo = New System.Windows.Forms.PictureBox
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnExaminar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnQuitar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnGuardar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmPic.SuspendLayout()
        CType(Me.PicFondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'FrmPic
        '
        Me.FrmPic.Controls.Add(Me.PicFondo)
        Me.FrmPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPic.Location = New System.Drawing.Point(0, 0)
        Me.FrmPic.Name = "FrmPic"
        Me.FrmPic.Size = New System.Drawing.Size(563, 347)
        Me.FrmPic.TabIndex = 0
        Me.FrmPic.TabStop = False
        Me.FrmPic.Text = "Imagen Recurso"
        '
        'PicFondo
        '
        Me.PicFondo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicFondo.Location = New System.Drawing.Point(3, 17)
        Me.PicFondo.Name = "PicFondo"
        Me.PicFondo.Size = New System.Drawing.Size(557, 327)
        Me.PicFondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicFondo.TabIndex = 0
        Me.PicFondo.TabStop = False
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCerrar)
        Me.PnlButtons.Controls.Add(Me.BtnExaminar)
        Me.PnlButtons.Controls.Add(Me.BtnQuitar)
        Me.PnlButtons.Controls.Add(Me.BtnGuardar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 347)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(563, 49)
        Me.PnlButtons.TabIndex = 1
        '
        'BtnCerrar
        '
        Me.BtnCerrar.ImageIndex = 2
        Me.BtnCerrar.ImageList = Me.ImgList
        Me.BtnCerrar.Location = New System.Drawing.Point(473, 6)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(87, 34)
        Me.BtnCerrar.TabIndex = 3
        Me.BtnCerrar.Text = "&Cerrar"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "disk_blue.ico")
        Me.ImgList.Images.SetKeyName(1, "delete2.ico")
        Me.ImgList.Images.SetKeyName(2, "delete.ico")
        Me.ImgList.Images.SetKeyName(3, "folder_view.ico")
        '
        'BtnExaminar
        '
        Me.BtnExaminar.ImageIndex = 3
        Me.BtnExaminar.ImageList = Me.ImgList
        Me.BtnExaminar.Location = New System.Drawing.Point(12, 6)
        Me.BtnExaminar.Name = "BtnExaminar"
        Me.BtnExaminar.Size = New System.Drawing.Size(88, 34)
        Me.BtnExaminar.TabIndex = 2
        Me.BtnExaminar.Text = "&Examinar"
        '
        'BtnQuitar
        '
        Me.BtnQuitar.ImageIndex = 1
        Me.BtnQuitar.ImageList = Me.ImgList
        Me.BtnQuitar.Location = New System.Drawing.Point(199, 6)
        Me.BtnQuitar.Name = "BtnQuitar"
        Me.BtnQuitar.Size = New System.Drawing.Size(88, 34)
        Me.BtnQuitar.TabIndex = 1
        Me.BtnQuitar.Text = "&Quitar"
        '
        'BtnGuardar
        '
        Me.BtnGuardar.Enabled = False
        Me.BtnGuardar.ImageIndex = 0
        Me.BtnGuardar.ImageList = Me.ImgList
        Me.BtnGuardar.Location = New System.Drawing.Point(106, 6)
        Me.BtnGuardar.Name = "BtnGuardar"
        Me.BtnGuardar.Size = New System.Drawing.Size(87, 34)
        Me.BtnGuardar.TabIndex = 0
        Me.BtnGuardar.Text = "&Guardar"
        '
        'FrmSelImgRecurso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(563, 396)
        Me.Controls.Add(Me.FrmPic)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSelImgRecurso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleccione Imagen para el Recurso..."
        Me.FrmPic.ResumeLayout(False)
        CType(Me.PicFondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmPic As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PicFondo As System.Windows.Forms.PictureBox
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnExaminar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnQuitar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnGuardar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents BtnCerrar As Cyrinex.Expertis.Engine.UI.Button
End Class
