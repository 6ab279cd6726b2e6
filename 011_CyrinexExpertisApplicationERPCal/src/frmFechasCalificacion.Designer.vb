<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFechasCalificacion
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
    Friend WithEvents PnlFechas As Engine.UI.Panel
    Friend WithEvents PnlButtons As Engine.UI.Panel
    Friend WithEvents CmdCancelar As Engine.UI.Button
    Friend WithEvents CmdAceptar As Engine.UI.Button
    Friend WithEvents LblFechaHasta As Engine.UI.Label
    Friend WithEvents ClbFechaHasta As Engine.UI.CalendarBox
    Friend WithEvents LblFechaDesde As Engine.UI.Label
    Friend WithEvents ClbFechaDesde As Engine.UI.CalendarBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PnlFechas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlFechas.SuspendLayout()
        Me.PnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlFechas
        '
        Me.PnlFechas.Controls.Add(Me.LblFechaHasta)
        Me.PnlFechas.Controls.Add(Me.ClbFechaHasta)
        Me.PnlFechas.Controls.Add(Me.LblFechaDesde)
        Me.PnlFechas.Controls.Add(Me.ClbFechaDesde)
        Me.PnlFechas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlFechas.Location = New System.Drawing.Point(0, 0)
        Me.PnlFechas.Name = "PnlFechas"
        Me.PnlFechas.Size = New System.Drawing.Size(242, 119)
        Me.PnlFechas.TabIndex = 6
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(21, 40)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(74, 17)
        Me.LblFechaHasta.TabIndex = 8
        Me.LblFechaHasta.Text = "Fecha Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.Location = New System.Drawing.Point(109, 40)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaHasta.TabIndex = 1
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(21, 16)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(76, 17)
        Me.LblFechaDesde.TabIndex = 9
        Me.LblFechaDesde.Text = "Fecha Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.Location = New System.Drawing.Point(109, 16)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaDesde.TabIndex = 0
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.CmdCancelar)
        Me.PnlButtons.Controls.Add(Me.CmdAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 71)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(242, 48)
        Me.PnlButtons.TabIndex = 7
        '
        'CmdCancelar
        '
        Me.CmdCancelar.Location = New System.Drawing.Point(124, 8)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(99, 32)
        Me.CmdCancelar.TabIndex = 5
        Me.CmdCancelar.Text = "&Cancelar"
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(20, 8)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(99, 32)
        Me.CmdAceptar.TabIndex = 4
        Me.CmdAceptar.Text = "&Aceptar"
        '
        'frmFechasCalificacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(242, 119)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.PnlFechas)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFechasCalificacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = """Fechas Calificación"""
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.PnlFechas.ResumeLayout(False)
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
