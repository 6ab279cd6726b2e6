Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CtrlContenedorRecurso
    Inherits System.Windows.Forms.UserControl

    'Control reemplaza al método Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CtrlContenedorRecurso))
        Me.UICmdContenedor = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.CmdAltaRecurso = New Janus.Windows.UI.CommandBars.UICommand("CmdAltaRecurso")
        Me.CmdModificarRecurso = New Janus.Windows.UI.CommandBars.UICommand("CmdModificarRecurso")
        Me.CmdEliminarRecurso = New Janus.Windows.UI.CommandBars.UICommand("CmdEliminarRecurso")
        Me.CTxtCalendario = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.CmdAltaRecurso1 = New Janus.Windows.UI.CommandBars.UICommand("CmdAltaRecurso")
        Me.CmdModificarRecurso1 = New Janus.Windows.UI.CommandBars.UICommand("CmdModificarRecurso")
        Me.CmdEliminarRecurso1 = New Janus.Windows.UI.CommandBars.UICommand("CmdEliminarRecurso")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.SchdRecursos = New Janus.Windows.Schedule.Schedule
        Me.FlwMateriales = New System.Windows.Forms.FlowLayoutPanel
        Me.SplContenedor = New System.Windows.Forms.SplitContainer
        Me.FrmSchdRecursos = New Cyrinex.Expertis.Engine.UI.Frame
        CType(Me.UICmdContenedor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CTxtCalendario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchdRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplContenedor.Panel1.SuspendLayout()
        Me.SplContenedor.Panel2.SuspendLayout()
        Me.SplContenedor.SuspendLayout()
        Me.FrmSchdRecursos.SuspendLayout()
        Me.SuspendLayout()
        '
        'UICmdContenedor
        '
        Me.UICmdContenedor.BottomRebar = Me.BottomRebar1
        Me.UICmdContenedor.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.CmdAltaRecurso, Me.CmdModificarRecurso, Me.CmdEliminarRecurso})
        Me.UICmdContenedor.ContainerControl = Me
        Me.UICmdContenedor.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.CTxtCalendario})
        Me.UICmdContenedor.Id = New System.Guid("59bad79b-f02b-4e6e-b3b5-46d54b28e24e")
        Me.UICmdContenedor.LeftRebar = Me.LeftRebar1
        Me.UICmdContenedor.RightRebar = Me.RightRebar1
        Me.UICmdContenedor.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UICmdContenedor
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 594)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(827, 0)
        '
        'CmdAltaRecurso
        '
        Me.CmdAltaRecurso.Icon = CType(resources.GetObject("CmdAltaRecurso.Icon"), System.Drawing.Icon)
        Me.CmdAltaRecurso.Key = "CmdAltaRecurso"
        Me.CmdAltaRecurso.Name = "CmdAltaRecurso"
        Me.CmdAltaRecurso.Text = "Alta Recurso"
        '
        'CmdModificarRecurso
        '
        Me.CmdModificarRecurso.Icon = CType(resources.GetObject("CmdModificarRecurso.Icon"), System.Drawing.Icon)
        Me.CmdModificarRecurso.Key = "CmdModificarRecurso"
        Me.CmdModificarRecurso.Name = "CmdModificarRecurso"
        Me.CmdModificarRecurso.Text = "Modificar Recurso"
        '
        'CmdEliminarRecurso
        '
        Me.CmdEliminarRecurso.Icon = CType(resources.GetObject("CmdEliminarRecurso.Icon"), System.Drawing.Icon)
        Me.CmdEliminarRecurso.Key = "CmdEliminarRecurso"
        Me.CmdEliminarRecurso.Name = "CmdEliminarRecurso"
        Me.CmdEliminarRecurso.Text = "Eliminar Recurso"
        '
        'CTxtCalendario
        '
        Me.CTxtCalendario.CommandManager = Me.UICmdContenedor
        Me.CTxtCalendario.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.CmdAltaRecurso1, Me.CmdModificarRecurso1, Me.CmdEliminarRecurso1})
        Me.CTxtCalendario.Key = "CTxtCalendario"
        '
        'CmdAltaRecurso1
        '
        Me.CmdAltaRecurso1.Key = "CmdAltaRecurso"
        Me.CmdAltaRecurso1.Name = "CmdAltaRecurso1"
        '
        'CmdModificarRecurso1
        '
        Me.CmdModificarRecurso1.Key = "CmdModificarRecurso"
        Me.CmdModificarRecurso1.Name = "CmdModificarRecurso1"
        '
        'CmdEliminarRecurso1
        '
        Me.CmdEliminarRecurso1.Key = "CmdEliminarRecurso"
        Me.CmdEliminarRecurso1.Name = "CmdEliminarRecurso1"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UICmdContenedor
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 594)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UICmdContenedor
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(827, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 594)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandManager = Me.UICmdContenedor
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(827, 0)
        '
        'SchdRecursos
        '
        Me.SchdRecursos.AllowAppointmentDrag = Janus.Windows.Schedule.AllowAppointmentDrag.False
        Me.SchdRecursos.AllowDayResize = False
        Me.SchdRecursos.AllowDelete = False
        Me.SchdRecursos.AllowEdit = False
        Me.UICmdContenedor.SetContextMenu(Me.SchdRecursos, Me.CTxtCalendario)
        Me.SchdRecursos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SchdRecursos.FirstDayOfWeek = Janus.Windows.Schedule.ScheduleDayOfWeek.Monday
        Me.SchdRecursos.FirstVisibleTime = System.TimeSpan.Parse("00:00:00")
        Me.SchdRecursos.Location = New System.Drawing.Point(3, 17)
        Me.SchdRecursos.Name = "SchdRecursos"
        Me.SchdRecursos.ShowTimeHintOnAppointments = Janus.Windows.Schedule.TimeHintOnAppointments.Always
        Me.SchdRecursos.Size = New System.Drawing.Size(398, 574)
        Me.SchdRecursos.TabIndex = 2
        Me.SchdRecursos.VerticalScrollPosition = 0
        Me.SchdRecursos.VisualStyle = Janus.Windows.Schedule.VisualStyle.Office2007
        Me.SchdRecursos.WorkEndTime = System.TimeSpan.Parse("18:00:00")
        Me.SchdRecursos.WorkingHourBackgroundStyle.BackColor = System.Drawing.Color.LemonChiffon
        '
        'FlwMateriales
        '
        Me.FlwMateriales.BackgroundImage = CType(resources.GetObject("FlwMateriales.BackgroundImage"), System.Drawing.Image)
        Me.FlwMateriales.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlwMateriales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlwMateriales.Location = New System.Drawing.Point(0, 0)
        Me.FlwMateriales.Name = "FlwMateriales"
        Me.FlwMateriales.Size = New System.Drawing.Size(419, 594)
        Me.FlwMateriales.TabIndex = 0
        '
        'SplContenedor
        '
        Me.SplContenedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplContenedor.Location = New System.Drawing.Point(0, 0)
        Me.SplContenedor.Name = "SplContenedor"
        '
        'SplContenedor.Panel1
        '
        Me.SplContenedor.Panel1.Controls.Add(Me.FlwMateriales)
        '
        'SplContenedor.Panel2
        '
        Me.SplContenedor.Panel2.Controls.Add(Me.FrmSchdRecursos)
        Me.SplContenedor.Size = New System.Drawing.Size(827, 594)
        Me.SplContenedor.SplitterDistance = 419
        Me.SplContenedor.TabIndex = 1
        '
        'FrmSchdRecursos
        '
        Me.FrmSchdRecursos.Controls.Add(Me.SchdRecursos)
        Me.FrmSchdRecursos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmSchdRecursos.Location = New System.Drawing.Point(0, 0)
        Me.FrmSchdRecursos.Name = "FrmSchdRecursos"
        Me.FrmSchdRecursos.Size = New System.Drawing.Size(404, 594)
        Me.FrmSchdRecursos.TabIndex = 4
        Me.FrmSchdRecursos.TabStop = False
        Me.FrmSchdRecursos.Text = "Horas Reservadas"
        '
        'CtrlContenedorRecurso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplContenedor)
        Me.Controls.Add(Me.LeftRebar1)
        Me.Controls.Add(Me.RightRebar1)
        Me.Controls.Add(Me.TopRebar1)
        Me.Controls.Add(Me.BottomRebar1)
        Me.Name = "CtrlContenedorRecurso"
        Me.Size = New System.Drawing.Size(827, 594)
        CType(Me.UICmdContenedor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CTxtCalendario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchdRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplContenedor.Panel1.ResumeLayout(False)
        Me.SplContenedor.Panel2.ResumeLayout(False)
        Me.SplContenedor.ResumeLayout(False)
        Me.FrmSchdRecursos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UICmdContenedor As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents CmdAltaRecurso As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdModificarRecurso As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdEliminarRecurso As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents CTxtCalendario As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents CmdAltaRecurso1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdModificarRecurso1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdEliminarRecurso1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents SplContenedor As System.Windows.Forms.SplitContainer
    Friend WithEvents FlwMateriales As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FrmSchdRecursos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents SchdRecursos As Janus.Windows.Schedule.Schedule

End Class
