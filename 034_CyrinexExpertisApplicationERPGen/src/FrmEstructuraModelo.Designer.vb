<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEstructuraModelo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmEstructura As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnContraer As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnExpandir As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TreeEstructura As System.Windows.Forms.TreeView

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEstructuraModelo))
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmEstructura = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TreeEstructura = New System.Windows.Forms.TreeView
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnContraer = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnExpandir = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlButtons.SuspendLayout()
        Me.FrmEstructura.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 422)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(472, 48)
        Me.PnlButtons.TabIndex = 0
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.Location = New System.Drawing.Point(244, 8)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(104, 32)
        Me.BtnCancelar.TabIndex = 1
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "")
        Me.ImgList.Images.SetKeyName(2, "navigate_right2.ico")
        Me.ImgList.Images.SetKeyName(3, "cube_yellow.ico")
        Me.ImgList.Images.SetKeyName(4, "add2.ico")
        Me.ImgList.Images.SetKeyName(5, "xBorrar.ico")
        Me.ImgList.Images.SetKeyName(6, "refresh.ico")
        Me.ImgList.Images.SetKeyName(7, "replace2.ico")
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Enabled = False
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.Location = New System.Drawing.Point(124, 8)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(104, 32)
        Me.BtnAceptar.TabIndex = 0
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmEstructura
        '
        Me.FrmEstructura.Controls.Add(Me.TreeEstructura)
        Me.FrmEstructura.Controls.Add(Me.Panel1)
        Me.FrmEstructura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmEstructura.Location = New System.Drawing.Point(0, 0)
        Me.FrmEstructura.Name = "FrmEstructura"
        Me.FrmEstructura.Size = New System.Drawing.Size(472, 422)
        Me.FrmEstructura.TabIndex = 1
        Me.FrmEstructura.TabStop = False
        Me.FrmEstructura.Text = "Datos Estructura"
        '
        'TreeEstructura
        '
        Me.TreeEstructura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeEstructura.ImageIndex = 3
        Me.TreeEstructura.ImageList = Me.ImgList
        Me.TreeEstructura.Location = New System.Drawing.Point(3, 47)
        Me.TreeEstructura.Name = "TreeEstructura"
        Me.TreeEstructura.SelectedImageIndex = 0
        Me.TreeEstructura.ShowNodeToolTips = True
        Me.TreeEstructura.Size = New System.Drawing.Size(466, 372)
        Me.TreeEstructura.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnContraer)
        Me.Panel1.Controls.Add(Me.BtnExpandir)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(466, 30)
        Me.Panel1.TabIndex = 1
        '
        'BtnContraer
        '
        Me.BtnContraer.ImageIndex = 5
        Me.BtnContraer.ImageList = Me.ImgList
        Me.BtnContraer.Location = New System.Drawing.Point(50, 4)
        Me.BtnContraer.Name = "BtnContraer"
        Me.BtnContraer.Size = New System.Drawing.Size(41, 23)
        Me.BtnContraer.TabIndex = 1
        '
        'BtnExpandir
        '
        Me.BtnExpandir.ImageIndex = 4
        Me.BtnExpandir.ImageList = Me.ImgList
        Me.BtnExpandir.Location = New System.Drawing.Point(3, 4)
        Me.BtnExpandir.Name = "BtnExpandir"
        Me.BtnExpandir.Size = New System.Drawing.Size(41, 23)
        Me.BtnExpandir.TabIndex = 0
        '
        'FrmEstructuraModelo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(472, 470)
        Me.Controls.Add(Me.FrmEstructura)
        Me.Controls.Add(Me.PnlButtons)
        Me.HelpButton = False
        Me.MinimizeBox = False
        Me.Name = "FrmEstructuraModelo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Estructura Modelo: "
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmEstructura.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
