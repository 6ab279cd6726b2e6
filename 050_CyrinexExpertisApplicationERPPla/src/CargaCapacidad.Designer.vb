Partial Class CargaCapacidad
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Form.  
    'No lo modifique con el editor de código.
    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents ActionsCarga As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents PorDia As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ActionsCarga1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents PorDia1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CiControl1 As Cyrinex.Expertis.Application.ERP.CIDisplay.CIControl
    Friend WithEvents PorSemana As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents PorMes As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents PorSemana1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents PorMes1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ToolBar As Janus.Windows.UI.CommandBars.UICommandBar
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CargaCapacidad))
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.ToolBar = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.ActionsCarga1 = New Janus.Windows.UI.CommandBars.UICommand("ActionsCarga")
        Me.ActionsCarga = New Janus.Windows.UI.CommandBars.UICommand("ActionsCarga")
        Me.PorDia1 = New Janus.Windows.UI.CommandBars.UICommand("PorDia")
        Me.PorSemana1 = New Janus.Windows.UI.CommandBars.UICommand("PorSemana")
        Me.PorMes1 = New Janus.Windows.UI.CommandBars.UICommand("PorMes")
        Me.PorDia = New Janus.Windows.UI.CommandBars.UICommand("PorDia")
        Me.PorSemana = New Janus.Windows.UI.CommandBars.UICommand("PorSemana")
        Me.PorMes = New Janus.Windows.UI.CommandBars.UICommand("PorMes")
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.CiControl1 = New Cyrinex.Expertis.Application.ERP.CIDisplay.CIControl
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.ToolBar})
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ActionsCarga, Me.PorDia, Me.PorSemana, Me.PorMes})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.Id = New System.Guid("9152a086-edbc-4cff-adf9-f66e293adf05")
        Me.UiCommandManager1.ImageList = Me.ImgList
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 421)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(544, 0)
        Me.BottomRebar1.TabIndex = 5
        '
        'ToolBar
        '
        Me.ToolBar.CommandManager = Me.UiCommandManager1
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ActionsCarga1})
        Me.ToolBar.Key = "ToolBar"
        Me.ToolBar.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.RowIndex = 0
        Me.ToolBar.Size = New System.Drawing.Size(56, 26)
        Me.ToolBar.TabIndex = 0
        Me.ToolBar.Text = "ToolBar"
        '
        'ActionsCarga1
        '
        Me.ActionsCarga1.Key = "ActionsCarga"
        Me.ActionsCarga1.Name = "ActionsCarga1"
        '
        'ActionsCarga
        '
        Me.ActionsCarga.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.PorDia1, Me.PorSemana1, Me.PorMes1})
        Me.ActionsCarga.CommandType = CType(9, Janus.Windows.UI.CommandBars.CommandType)
        Me.ActionsCarga.ImageIndex = 0
        Me.ActionsCarga.Key = "ActionsCarga"
        Me.ActionsCarga.Name = "ActionsCarga"
        '
        'PorDia1
        '
        Me.PorDia1.Key = "PorDia"
        Me.PorDia1.Name = "PorDia1"
        '
        'PorSemana1
        '
        Me.PorSemana1.Key = "PorSemana"
        Me.PorSemana1.Name = "PorSemana1"
        '
        'PorMes1
        '
        Me.PorMes1.Key = "PorMes"
        Me.PorMes1.Name = "PorMes1"
        '
        'PorDia
        '
        Me.PorDia.Key = "PorDia"
        Me.PorDia.Name = "PorDia"
        Me.PorDia.Text = "Por Día"
        '
        'PorSemana
        '
        Me.PorSemana.Key = "PorSemana"
        Me.PorSemana.Name = "PorSemana"
        Me.PorSemana.Text = "Por Semana"
        '
        'PorMes
        '
        Me.PorMes.Key = "PorMes"
        Me.PorMes.Name = "PorMes"
        Me.PorMes.Text = "Por Mes"
        '
        'ImgList
        '
        Me.ImgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 26)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 395)
        Me.LeftRebar1.TabIndex = 6
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(544, 26)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 395)
        Me.RightRebar1.TabIndex = 7
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.ToolBar})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.ToolBar)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(544, 26)
        Me.TopRebar1.TabIndex = 4
        '
        'CiControl1
        '
        Me.CiControl1.CanPaint = False
        Me.CiControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CiControl1.Levels = 1
        Me.CiControl1.Location = New System.Drawing.Point(0, 26)
        Me.CiControl1.Name = "CiControl1"
        Me.CiControl1.Size = New System.Drawing.Size(544, 395)
        Me.CiControl1.TabIndex = 8
        '
        'CargaCapacidad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 421)
        Me.Controls.Add(Me.CiControl1)
        Me.Controls.Add(Me.RightRebar1)
        Me.Controls.Add(Me.BottomRebar1)
        Me.Controls.Add(Me.LeftRebar1)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "CargaCapacidad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
