<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlCita
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.SplCont1 = New System.Windows.Forms.SplitContainer()
        Me.LblHorario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.SplCont2 = New System.Windows.Forms.SplitContainer()
        Me.LblSala = New Cyrinex.Expertis.Engine.UI.Label()
        Me.SplCont3 = New System.Windows.Forms.SplitContainer()
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblObservaciones = New Cyrinex.Expertis.Engine.UI.Label()
        Me.SplCont1.Panel1.SuspendLayout()
        Me.SplCont1.Panel2.SuspendLayout()
        Me.SplCont1.SuspendLayout()
        Me.SplCont2.Panel1.SuspendLayout()
        Me.SplCont2.Panel2.SuspendLayout()
        Me.SplCont2.SuspendLayout()
        Me.SplCont3.Panel1.SuspendLayout()
        Me.SplCont3.Panel2.SuspendLayout()
        Me.SplCont3.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplCont1
        '
        Me.SplCont1.BackColor = System.Drawing.Color.Transparent
        Me.SplCont1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplCont1.IsSplitterFixed = True
        Me.SplCont1.Location = New System.Drawing.Point(0, 0)
        Me.SplCont1.Name = "SplCont1"
        '
        'SplCont1.Panel1
        '
        Me.SplCont1.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplCont1.Panel1.Controls.Add(Me.LblHorario)
        '
        'SplCont1.Panel2
        '
        Me.SplCont1.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplCont1.Panel2.Controls.Add(Me.SplCont2)
        Me.SplCont1.Size = New System.Drawing.Size(789, 102)
        Me.SplCont1.SplitterDistance = 169
        Me.SplCont1.SplitterWidth = 1
        Me.SplCont1.TabIndex = 0
        '
        'LblHorario
        '
        Me.LblHorario.AutoSize = False
        Me.LblHorario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblHorario.Location = New System.Drawing.Point(0, 0)
        Me.LblHorario.Name = "LblHorario"
        Me.LblHorario.Size = New System.Drawing.Size(169, 102)
        Me.LblHorario.TabIndex = 0
        Me.LblHorario.Text = "De XX:XX A YY:YY"
        Me.LblHorario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SplCont2
        '
        Me.SplCont2.BackColor = System.Drawing.Color.Transparent
        Me.SplCont2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplCont2.IsSplitterFixed = True
        Me.SplCont2.Location = New System.Drawing.Point(0, 0)
        Me.SplCont2.Name = "SplCont2"
        '
        'SplCont2.Panel1
        '
        Me.SplCont2.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplCont2.Panel1.Controls.Add(Me.LblSala)
        '
        'SplCont2.Panel2
        '
        Me.SplCont2.Panel2.Controls.Add(Me.SplCont3)
        Me.SplCont2.Size = New System.Drawing.Size(619, 102)
        Me.SplCont2.SplitterDistance = 130
        Me.SplCont2.SplitterWidth = 1
        Me.SplCont2.TabIndex = 0
        '
        'LblSala
        '
        Me.LblSala.AutoSize = False
        Me.LblSala.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblSala.Location = New System.Drawing.Point(0, 0)
        Me.LblSala.Name = "LblSala"
        Me.LblSala.Size = New System.Drawing.Size(130, 102)
        Me.LblSala.TabIndex = 0
        Me.LblSala.Text = "Sala X"
        Me.LblSala.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SplCont3
        '
        Me.SplCont3.BackColor = System.Drawing.Color.Transparent
        Me.SplCont3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplCont3.IsSplitterFixed = True
        Me.SplCont3.Location = New System.Drawing.Point(0, 0)
        Me.SplCont3.Name = "SplCont3"
        '
        'SplCont3.Panel1
        '
        Me.SplCont3.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplCont3.Panel1.Controls.Add(Me.LblCliente)
        '
        'SplCont3.Panel2
        '
        Me.SplCont3.Panel2.Controls.Add(Me.LblObservaciones)
        Me.SplCont3.Size = New System.Drawing.Size(488, 102)
        Me.SplCont3.SplitterDistance = 236
        Me.SplCont3.SplitterWidth = 1
        Me.SplCont3.TabIndex = 0
        '
        'LblCliente
        '
        Me.LblCliente.AutoSize = False
        Me.LblCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCliente.Location = New System.Drawing.Point(0, 0)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(236, 102)
        Me.LblCliente.TabIndex = 0
        Me.LblCliente.Text = "Cliente XX"
        Me.LblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblObservaciones
        '
        Me.LblObservaciones.AutoSize = False
        Me.LblObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblObservaciones.Location = New System.Drawing.Point(0, 0)
        Me.LblObservaciones.Name = "LblObservaciones"
        Me.LblObservaciones.Size = New System.Drawing.Size(251, 102)
        Me.LblObservaciones.TabIndex = 0
        Me.LblObservaciones.Text = "Observaciones"
        Me.LblObservaciones.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlCita
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Controls.Add(Me.SplCont1)
        Me.Name = "CtrlCita"
        Me.Size = New System.Drawing.Size(789, 102)
        Me.SplCont1.Panel1.ResumeLayout(False)
        Me.SplCont1.Panel2.ResumeLayout(False)
        Me.SplCont1.ResumeLayout(False)
        Me.SplCont2.Panel1.ResumeLayout(False)
        Me.SplCont2.Panel2.ResumeLayout(False)
        Me.SplCont2.ResumeLayout(False)
        Me.SplCont3.Panel1.ResumeLayout(False)
        Me.SplCont3.Panel2.ResumeLayout(False)
        Me.SplCont3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplCont1 As System.Windows.Forms.SplitContainer
    Friend WithEvents LblHorario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents SplCont2 As System.Windows.Forms.SplitContainer
    Friend WithEvents LblSala As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents SplCont3 As System.Windows.Forms.SplitContainer
    Friend WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblObservaciones As Cyrinex.Expertis.Engine.UI.Label

End Class
