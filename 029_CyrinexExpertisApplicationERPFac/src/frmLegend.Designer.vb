<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmLegend
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLegend))
        Me.FrmEstados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblEstado7 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblEstado7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.ULblEstado6 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblEstado6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblEstado5 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblEstado5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblEstado4 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblEstado4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblEstado3 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblEstado3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblEstado2 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblEstado2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblEstado1 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblEstado1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblEstado0 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblEstado0 = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblEstado8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblEstado8 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FrmEstados.SuspendLayout()
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'FrmEstados
        '
        Me.FrmEstados.Controls.Add(Me.ULblEstado8)
        Me.FrmEstados.Controls.Add(Me.LblEstado8)
        Me.FrmEstados.Controls.Add(Me.ULblEstado7)
        Me.FrmEstados.Controls.Add(Me.LblEstado7)
        Me.FrmEstados.Controls.Add(Me.ULblEstado6)
        Me.FrmEstados.Controls.Add(Me.LblEstado6)
        Me.FrmEstados.Controls.Add(Me.ULblEstado5)
        Me.FrmEstados.Controls.Add(Me.LblEstado5)
        Me.FrmEstados.Controls.Add(Me.ULblEstado4)
        Me.FrmEstados.Controls.Add(Me.LblEstado4)
        Me.FrmEstados.Controls.Add(Me.ULblEstado3)
        Me.FrmEstados.Controls.Add(Me.LblEstado3)
        Me.FrmEstados.Controls.Add(Me.ULblEstado2)
        Me.FrmEstados.Controls.Add(Me.LblEstado2)
        Me.FrmEstados.Controls.Add(Me.ULblEstado1)
        Me.FrmEstados.Controls.Add(Me.LblEstado1)
        Me.FrmEstados.Controls.Add(Me.ULblEstado0)
        Me.FrmEstados.Controls.Add(Me.LblEstado0)
        Me.FrmEstados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmEstados.Location = New System.Drawing.Point(0, 0)
        Me.FrmEstados.Name = "FrmEstados"
        Me.FrmEstados.Size = New System.Drawing.Size(302, 230)
        Me.FrmEstados.TabIndex = 0
        Me.FrmEstados.TabStop = False
        Me.FrmEstados.Text = "Estados"
        '
        'ULblEstado7
        '
        Me.ULblEstado7.Location = New System.Drawing.Point(44, 183)
        Me.ULblEstado7.Name = "ULblEstado7"
        Me.ULblEstado7.Size = New System.Drawing.Size(250, 18)
        Me.ULblEstado7.TabIndex = 15
        Me.ULblEstado7.Text = "Error / Documento Cerrado"
        '
        'LblEstado7
        '
        Me.LblEstado7.AutoSize = False
        Me.LblEstado7.ImageIndex = 7
        Me.LblEstado7.ImageList = Me.ImgList
        Me.LblEstado7.Location = New System.Drawing.Point(12, 178)
        Me.LblEstado7.Name = "LblEstado7"
        Me.LblEstado7.Size = New System.Drawing.Size(26, 23)
        Me.LblEstado7.TabIndex = 14
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "delete.ico")
        Me.ImgList.Images.SetKeyName(1, "Add.ico")
        Me.ImgList.Images.SetKeyName(2, "arrow_right_blue.ico")
        Me.ImgList.Images.SetKeyName(3, "arrow_down_green.ico")
        Me.ImgList.Images.SetKeyName(4, "check2.ico")
        Me.ImgList.Images.SetKeyName(5, "forbidden.ico")
        Me.ImgList.Images.SetKeyName(6, "brush1.ico")
        Me.ImgList.Images.SetKeyName(7, "breakpoints_delete.ico")
        Me.ImgList.Images.SetKeyName(8, "error.ico")
        '
        'ULblEstado6
        '
        Me.ULblEstado6.Location = New System.Drawing.Point(44, 160)
        Me.ULblEstado6.Name = "ULblEstado6"
        Me.ULblEstado6.Size = New System.Drawing.Size(250, 18)
        Me.ULblEstado6.TabIndex = 13
        Me.ULblEstado6.Text = "Documento Modificado / Cerrado"
        '
        'LblEstado6
        '
        Me.LblEstado6.AutoSize = False
        Me.LblEstado6.ImageIndex = 6
        Me.LblEstado6.ImageList = Me.ImgList
        Me.LblEstado6.Location = New System.Drawing.Point(12, 155)
        Me.LblEstado6.Name = "LblEstado6"
        Me.LblEstado6.Size = New System.Drawing.Size(26, 23)
        Me.LblEstado6.TabIndex = 12
        '
        'ULblEstado5
        '
        Me.ULblEstado5.Location = New System.Drawing.Point(44, 137)
        Me.ULblEstado5.Name = "ULblEstado5"
        Me.ULblEstado5.Size = New System.Drawing.Size(250, 18)
        Me.ULblEstado5.TabIndex = 11
        Me.ULblEstado5.Text = "Documento Rechazado"
        '
        'LblEstado5
        '
        Me.LblEstado5.AutoSize = False
        Me.LblEstado5.ImageIndex = 5
        Me.LblEstado5.ImageList = Me.ImgList
        Me.LblEstado5.Location = New System.Drawing.Point(12, 132)
        Me.LblEstado5.Name = "LblEstado5"
        Me.LblEstado5.Size = New System.Drawing.Size(26, 23)
        Me.LblEstado5.TabIndex = 10
        '
        'ULblEstado4
        '
        Me.ULblEstado4.Location = New System.Drawing.Point(44, 114)
        Me.ULblEstado4.Name = "ULblEstado4"
        Me.ULblEstado4.Size = New System.Drawing.Size(250, 18)
        Me.ULblEstado4.TabIndex = 9
        Me.ULblEstado4.Text = "Documento Aceptado"
        '
        'LblEstado4
        '
        Me.LblEstado4.AutoSize = False
        Me.LblEstado4.ImageIndex = 4
        Me.LblEstado4.ImageList = Me.ImgList
        Me.LblEstado4.Location = New System.Drawing.Point(12, 109)
        Me.LblEstado4.Name = "LblEstado4"
        Me.LblEstado4.Size = New System.Drawing.Size(26, 23)
        Me.LblEstado4.TabIndex = 8
        '
        'ULblEstado3
        '
        Me.ULblEstado3.Location = New System.Drawing.Point(44, 91)
        Me.ULblEstado3.Name = "ULblEstado3"
        Me.ULblEstado3.Size = New System.Drawing.Size(250, 18)
        Me.ULblEstado3.TabIndex = 7
        Me.ULblEstado3.Text = "Descargado / Pendiente de Conf. - Rech."
        '
        'LblEstado3
        '
        Me.LblEstado3.AutoSize = False
        Me.LblEstado3.ImageIndex = 3
        Me.LblEstado3.ImageList = Me.ImgList
        Me.LblEstado3.Location = New System.Drawing.Point(12, 86)
        Me.LblEstado3.Name = "LblEstado3"
        Me.LblEstado3.Size = New System.Drawing.Size(26, 23)
        Me.LblEstado3.TabIndex = 6
        '
        'ULblEstado2
        '
        Me.ULblEstado2.Location = New System.Drawing.Point(44, 68)
        Me.ULblEstado2.Name = "ULblEstado2"
        Me.ULblEstado2.Size = New System.Drawing.Size(250, 18)
        Me.ULblEstado2.TabIndex = 5
        Me.ULblEstado2.Text = "Nuevo / Disponible para Descarga"
        '
        'LblEstado2
        '
        Me.LblEstado2.AutoSize = False
        Me.LblEstado2.ImageIndex = 2
        Me.LblEstado2.ImageList = Me.ImgList
        Me.LblEstado2.Location = New System.Drawing.Point(12, 63)
        Me.LblEstado2.Name = "LblEstado2"
        Me.LblEstado2.Size = New System.Drawing.Size(26, 23)
        Me.LblEstado2.TabIndex = 4
        '
        'ULblEstado1
        '
        Me.ULblEstado1.Location = New System.Drawing.Point(44, 45)
        Me.ULblEstado1.Name = "ULblEstado1"
        Me.ULblEstado1.Size = New System.Drawing.Size(250, 18)
        Me.ULblEstado1.TabIndex = 3
        Me.ULblEstado1.Text = "Nuevo / Procesando en Servidor"
        '
        'LblEstado1
        '
        Me.LblEstado1.AutoSize = False
        Me.LblEstado1.ImageIndex = 1
        Me.LblEstado1.ImageList = Me.ImgList
        Me.LblEstado1.Location = New System.Drawing.Point(12, 40)
        Me.LblEstado1.Name = "LblEstado1"
        Me.LblEstado1.Size = New System.Drawing.Size(26, 23)
        Me.LblEstado1.TabIndex = 2
        '
        'ULblEstado0
        '
        Me.ULblEstado0.Location = New System.Drawing.Point(44, 22)
        Me.ULblEstado0.Name = "ULblEstado0"
        Me.ULblEstado0.Size = New System.Drawing.Size(250, 18)
        Me.ULblEstado0.TabIndex = 1
        Me.ULblEstado0.Text = "Problemas en Servidor"
        '
        'LblEstado0
        '
        Me.LblEstado0.AutoSize = False
        Me.LblEstado0.ImageIndex = 0
        Me.LblEstado0.ImageList = Me.ImgList
        Me.LblEstado0.Location = New System.Drawing.Point(12, 17)
        Me.LblEstado0.Name = "LblEstado0"
        Me.LblEstado0.Size = New System.Drawing.Size(26, 23)
        Me.LblEstado0.TabIndex = 0
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCerrar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 230)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(302, 43)
        Me.PnlButtons.TabIndex = 1
        '
        'BtnCerrar
        '
        Me.BtnCerrar.Location = New System.Drawing.Point(106, 6)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(90, 31)
        Me.BtnCerrar.TabIndex = 0
        Me.BtnCerrar.Text = "&Cerrar"
        '
        'LblEstado8
        '
        Me.LblEstado8.AutoSize = False
        Me.LblEstado8.ImageIndex = 8
        Me.LblEstado8.ImageList = Me.ImgList
        Me.LblEstado8.Location = New System.Drawing.Point(10, 202)
        Me.LblEstado8.Name = "LblEstado8"
        Me.LblEstado8.Size = New System.Drawing.Size(26, 23)
        Me.LblEstado8.TabIndex = 16
        '
        'ULblEstado8
        '
        Me.ULblEstado8.Location = New System.Drawing.Point(44, 205)
        Me.ULblEstado8.Name = "ULblEstado8"
        Me.ULblEstado8.Size = New System.Drawing.Size(250, 18)
        Me.ULblEstado8.TabIndex = 17
        Me.ULblEstado8.Text = "Error / Documento Rechazado"
        '
        'frmLegend
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 273)
        Me.Controls.Add(Me.FrmEstados)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLegend"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Leyenda"
        Me.FrmEstados.ResumeLayout(False)
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmEstados As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCerrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents ULblEstado2 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblEstado2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblEstado1 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblEstado1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblEstado0 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblEstado0 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblEstado7 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblEstado7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblEstado6 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblEstado6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblEstado5 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblEstado5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblEstado4 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblEstado4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblEstado3 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblEstado3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblEstado8 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblEstado8 As Cyrinex.Expertis.Engine.UI.Label
End Class
