<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlTimeLineObras
    Inherits System.Windows.Forms.UserControl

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pnlHerramientas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblEscala = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboEscala = New System.Windows.Forms.ComboBox
        Me.lblLeyenda = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlScroll = New System.Windows.Forms.Panel
        Me.pnlDibujo = New CtrlTimeLineObras.PanelDibujo
        Me.mnuTrabajo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuVerFicha = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNuevoTrabajo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAvance = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlHerramientas.SuspendLayout()
        Me.pnlScroll.SuspendLayout()
        Me.mnuTrabajo.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlHerramientas
        '
        Me.pnlHerramientas.Controls.Add(Me.lblEscala)
        Me.pnlHerramientas.Controls.Add(Me.cboEscala)
        Me.pnlHerramientas.Controls.Add(Me.lblLeyenda)
        Me.pnlHerramientas.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHerramientas.Location = New System.Drawing.Point(0, 0)
        Me.pnlHerramientas.Name = "pnlHerramientas"
        Me.pnlHerramientas.Size = New System.Drawing.Size(600, 30)
        Me.pnlHerramientas.TabIndex = 0
        '
        'lblEscala
        '
        Me.lblEscala.Location = New System.Drawing.Point(6, 8)
        Me.lblEscala.Name = "lblEscala"
        Me.lblEscala.Size = New System.Drawing.Size(50, 13)
        Me.lblEscala.TabIndex = 0
        Me.lblEscala.Text = "Escala"
        '
        'cboEscala
        '
        Me.cboEscala.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEscala.Location = New System.Drawing.Point(60, 4)
        Me.cboEscala.Name = "cboEscala"
        Me.cboEscala.Size = New System.Drawing.Size(100, 21)
        Me.cboEscala.TabIndex = 1
        '
        'lblLeyenda
        '
        Me.lblLeyenda.Location = New System.Drawing.Point(176, 8)
        Me.lblLeyenda.Name = "lblLeyenda"
        Me.lblLeyenda.Size = New System.Drawing.Size(420, 13)
        Me.lblLeyenda.TabIndex = 2
        Me.lblLeyenda.Text = "Arrastre una barra para mover el trabajo o su extremo derecho para cambiar su fin."
        '
        'pnlScroll
        '
        Me.pnlScroll.AutoScroll = True
        Me.pnlScroll.BackColor = System.Drawing.Color.White
        Me.pnlScroll.Controls.Add(Me.pnlDibujo)
        Me.pnlScroll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlScroll.Location = New System.Drawing.Point(0, 30)
        Me.pnlScroll.Name = "pnlScroll"
        Me.pnlScroll.Size = New System.Drawing.Size(600, 270)
        Me.pnlScroll.TabIndex = 1
        '
        'pnlDibujo
        '
        Me.pnlDibujo.Location = New System.Drawing.Point(0, 0)
        Me.pnlDibujo.Name = "pnlDibujo"
        Me.pnlDibujo.Size = New System.Drawing.Size(600, 270)
        Me.pnlDibujo.TabIndex = 0
        '
        'mnuTrabajo
        '
        Me.mnuTrabajo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuVerFicha, Me.mnuNuevoTrabajo, Me.mnuAvance})
        Me.mnuTrabajo.Name = "mnuTrabajo"
        Me.mnuTrabajo.Size = New System.Drawing.Size(180, 70)
        '
        'mnuVerFicha
        '
        Me.mnuVerFicha.Name = "mnuVerFicha"
        Me.mnuVerFicha.Size = New System.Drawing.Size(180, 22)
        Me.mnuVerFicha.Text = "Ver Ficha"
        '
        'mnuNuevoTrabajo
        '
        Me.mnuNuevoTrabajo.Name = "mnuNuevoTrabajo"
        Me.mnuNuevoTrabajo.Size = New System.Drawing.Size(180, 22)
        Me.mnuNuevoTrabajo.Text = "Nuevo Trabajo"
        '
        'mnuAvance
        '
        Me.mnuAvance.Name = "mnuAvance"
        Me.mnuAvance.Size = New System.Drawing.Size(180, 22)
        Me.mnuAvance.Text = "Avance"
        '
        'CtrlTimeLineObras
        '
        Me.Controls.Add(Me.pnlScroll)
        Me.Controls.Add(Me.pnlHerramientas)
        Me.Name = "CtrlTimeLineObras"
        Me.Size = New System.Drawing.Size(600, 300)
        Me.pnlHerramientas.ResumeLayout(False)
        Me.pnlScroll.ResumeLayout(False)
        Me.mnuTrabajo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlHerramientas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblEscala As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboEscala As System.Windows.Forms.ComboBox
    Friend WithEvents lblLeyenda As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlScroll As System.Windows.Forms.Panel
    Friend WithEvents pnlDibujo As CtrlTimeLineObras.PanelDibujo
    Friend WithEvents mnuTrabajo As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuVerFicha As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNuevoTrabajo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAvance As System.Windows.Forms.ToolStripMenuItem
End Class
