<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PedidosGeneradosInfo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Necesario para el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolTipForm As System.Windows.Forms.ToolTip

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PedidosGeneradosInfo))
        Me.icons = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.tvw = New System.Windows.Forms.TreeView
        Me.ToolTipForm = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'icons
        '
        Me.icons.ImageStream = CType(resources.GetObject("icons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.icons.TransparentColor = System.Drawing.Color.Transparent
        Me.icons.Images.SetKeyName(0, "")
        Me.icons.Images.SetKeyName(1, "")
        Me.icons.Images.SetKeyName(2, "")
        Me.icons.Images.SetKeyName(3, "")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdOk)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 230)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(720, 48)
        Me.Panel1.TabIndex = 1
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(312, 8)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(96, 32)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "Aceptar"
        '
        'tvw
        '
        Me.tvw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvw.ImageIndex = 0
        Me.tvw.ImageList = Me.icons
        Me.tvw.Location = New System.Drawing.Point(0, 0)
        Me.tvw.Name = "tvw"
        Me.tvw.SelectedImageIndex = 0
        Me.tvw.Size = New System.Drawing.Size(720, 230)
        Me.tvw.TabIndex = 2
        '
        'PedidosGeneradosInfo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(720, 278)
        Me.Controls.Add(Me.tvw)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "PedidosGeneradosInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "<title>"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents icons As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdOk As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents tvw As System.Windows.Forms.TreeView
End Class
