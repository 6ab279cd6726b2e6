<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDetalleRecurso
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
        Me.PnlInfoRecurso = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.SplInfoRecurso = New System.Windows.Forms.SplitContainer()
        Me.FrmInfoRecurso = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.PicImgRecurso = New System.Windows.Forms.PictureBox()
        Me.FrmSchdRecursos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.SchdRecursos = New Janus.Windows.Schedule.Schedule()
        Me.PnlInfoRecurso.SuspendLayout()
        Me.SplInfoRecurso.Panel1.SuspendLayout()
        Me.SplInfoRecurso.Panel2.SuspendLayout()
        Me.SplInfoRecurso.SuspendLayout()
        Me.FrmInfoRecurso.SuspendLayout()
        CType(Me.PicImgRecurso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmSchdRecursos.SuspendLayout()
        CType(Me.SchdRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlInfoRecurso
        '
        Me.PnlInfoRecurso.Controls.Add(Me.SplInfoRecurso)
        Me.PnlInfoRecurso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlInfoRecurso.Location = New System.Drawing.Point(0, 0)
        Me.PnlInfoRecurso.Name = "PnlInfoRecurso"
        Me.PnlInfoRecurso.Size = New System.Drawing.Size(360, 494)
        Me.PnlInfoRecurso.TabIndex = 24
        '
        'SplInfoRecurso
        '
        Me.SplInfoRecurso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplInfoRecurso.Location = New System.Drawing.Point(0, 0)
        Me.SplInfoRecurso.Name = "SplInfoRecurso"
        Me.SplInfoRecurso.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplInfoRecurso.Panel1
        '
        Me.SplInfoRecurso.Panel1.Controls.Add(Me.FrmInfoRecurso)
        '
        'SplInfoRecurso.Panel2
        '
        Me.SplInfoRecurso.Panel2.Controls.Add(Me.FrmSchdRecursos)
        Me.SplInfoRecurso.Size = New System.Drawing.Size(360, 494)
        Me.SplInfoRecurso.SplitterDistance = 161
        Me.SplInfoRecurso.TabIndex = 4
        '
        'FrmInfoRecurso
        '
        Me.FrmInfoRecurso.Controls.Add(Me.PicImgRecurso)
        Me.FrmInfoRecurso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmInfoRecurso.Location = New System.Drawing.Point(0, 0)
        Me.FrmInfoRecurso.Name = "FrmInfoRecurso"
        Me.FrmInfoRecurso.Size = New System.Drawing.Size(360, 161)
        Me.FrmInfoRecurso.TabIndex = 2
        Me.FrmInfoRecurso.TabStop = False
        Me.FrmInfoRecurso.Text = "Recurso: "
        '
        'PicImgRecurso
        '
        Me.PicImgRecurso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicImgRecurso.Location = New System.Drawing.Point(3, 17)
        Me.PicImgRecurso.Name = "PicImgRecurso"
        Me.PicImgRecurso.Size = New System.Drawing.Size(354, 141)
        Me.PicImgRecurso.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicImgRecurso.TabIndex = 0
        Me.PicImgRecurso.TabStop = False
        '
        'FrmSchdRecursos
        '
        Me.FrmSchdRecursos.Controls.Add(Me.SchdRecursos)
        Me.FrmSchdRecursos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmSchdRecursos.Location = New System.Drawing.Point(0, 0)
        Me.FrmSchdRecursos.Name = "FrmSchdRecursos"
        Me.FrmSchdRecursos.Size = New System.Drawing.Size(360, 329)
        Me.FrmSchdRecursos.TabIndex = 3
        Me.FrmSchdRecursos.TabStop = False
        Me.FrmSchdRecursos.Text = "Horas Reservadas"
        '
        'SchdRecursos
        '
        Me.SchdRecursos.AllowAppointmentDrag = Janus.Windows.Schedule.AllowAppointmentDrag.No
        Me.SchdRecursos.AllowDayResize = False
        Me.SchdRecursos.AllowDelete = False
        Me.SchdRecursos.AllowEdit = False
        Me.SchdRecursos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SchdRecursos.FirstDayOfWeek = Janus.Windows.Schedule.ScheduleDayOfWeek.Monday
        Me.SchdRecursos.FirstVisibleTime = System.TimeSpan.Parse("00:00:00")
        Me.SchdRecursos.Location = New System.Drawing.Point(3, 17)
        Me.SchdRecursos.Name = "SchdRecursos"
        Me.SchdRecursos.ShowTimeHintOnAppointments = Janus.Windows.Schedule.TimeHintOnAppointments.None
        Me.SchdRecursos.Size = New System.Drawing.Size(354, 309)
        Me.SchdRecursos.TabIndex = 2
        Me.SchdRecursos.VerticalScrollPosition = 0
        Me.SchdRecursos.VisualStyle = Janus.Windows.Schedule.VisualStyle.VisualStudio2005
        Me.SchdRecursos.WorkEndTime = System.TimeSpan.Parse("18:00:00")
        Me.SchdRecursos.WorkingHourBackgroundStyle.BackColor = System.Drawing.Color.LemonChiffon
        '
        'FrmDetalleRecurso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 494)
        Me.Controls.Add(Me.PnlInfoRecurso)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDetalleRecurso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Detalle Recurso"
        Me.PnlInfoRecurso.ResumeLayout(False)
        Me.SplInfoRecurso.Panel1.ResumeLayout(False)
        Me.SplInfoRecurso.Panel2.ResumeLayout(False)
        Me.SplInfoRecurso.ResumeLayout(False)
        Me.FrmInfoRecurso.ResumeLayout(False)
        CType(Me.PicImgRecurso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmSchdRecursos.ResumeLayout(False)
        CType(Me.SchdRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlInfoRecurso As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents SplInfoRecurso As System.Windows.Forms.SplitContainer
    Friend WithEvents FrmInfoRecurso As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PicImgRecurso As System.Windows.Forms.PictureBox
    Friend WithEvents FrmSchdRecursos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents SchdRecursos As Janus.Windows.Schedule.Schedule
End Class
