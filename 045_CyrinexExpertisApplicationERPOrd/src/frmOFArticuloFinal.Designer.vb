Partial Class frmOFArticuloFinal
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents CmdOpen As Cyrinex.Expertis.Engine.UI.Button

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Friend WithEvents CmdOk As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblPrompt As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImgOF As System.Windows.Forms.ImageList
    Friend WithEvents tvwOF As System.Windows.Forms.TreeView

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOFArticuloFinal))
        Me.CmdOpen = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblPrompt = New Cyrinex.Expertis.Engine.UI.Label
        Me.tvwOF = New System.Windows.Forms.TreeView
        Me.ImgOF = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlButtons = New System.Windows.Forms.Panel
        Me.PnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdOpen
        '
        Me.CmdOpen.Location = New System.Drawing.Point(17, 16)
        Me.CmdOpen.Name = "CmdOpen"
        Me.CmdOpen.Size = New System.Drawing.Size(104, 32)
        Me.CmdOpen.TabIndex = 2
        Me.CmdOpen.Text = "Abrir Orden"
        '
        'CmdOk
        '
        Me.CmdOk.Location = New System.Drawing.Point(153, 16)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.Size = New System.Drawing.Size(104, 32)
        Me.CmdOk.TabIndex = 1
        Me.CmdOk.Text = "Aceptar"
        '
        'LblPrompt
        '
        Me.LblPrompt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPrompt.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblPrompt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPrompt.Location = New System.Drawing.Point(0, 0)
        Me.LblPrompt.Name = "LblPrompt"
        Me.LblPrompt.Size = New System.Drawing.Size(274, 48)
        Me.LblPrompt.TabIndex = 3
        '
        'tvwOF
        '
        Me.tvwOF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwOF.ImageIndex = 0
        Me.tvwOF.ImageList = Me.ImgOF
        Me.tvwOF.Location = New System.Drawing.Point(0, 48)
        Me.tvwOF.Name = "tvwOF"
        Me.tvwOF.SelectedImageIndex = 0
        Me.tvwOF.Size = New System.Drawing.Size(274, 328)
        Me.tvwOF.TabIndex = 4
        '
        'ImgOF
        '
        Me.ImgOF.ImageStream = CType(resources.GetObject("ImgOF.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgOF.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgOF.Images.SetKeyName(0, "")
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.CmdOpen)
        Me.PnlButtons.Controls.Add(Me.CmdOk)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 320)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(274, 56)
        Me.PnlButtons.TabIndex = 5
        '
        'frmOFArticuloFinal
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(274, 376)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.tvwOF)
        Me.Controls.Add(Me.LblPrompt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOFArticuloFinal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ordenes finales"
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As System.Windows.Forms.Panel

End Class
