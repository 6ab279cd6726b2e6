<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAltaEntrada
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblHora = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxHora = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.chkEntrada = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblMotivoAusencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advMotivoAusencia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.SuspendLayout()
        '
        'LblOperario
        '
        Me.LblOperario.Location = New System.Drawing.Point(12, 18)
        Me.LblOperario.Name = "LblOperario"
        Me.LblOperario.Size = New System.Drawing.Size(100, 13)
        Me.LblOperario.Text = "Operario"
        '
        'advIDOperario
        '
        Me.advIDOperario.EntityName = "Operario"
        Me.advIDOperario.SecondaryDataFields = "IDOperario"
        Me.advIDOperario.Location = New System.Drawing.Point(120, 13)
        Me.advIDOperario.Name = "advIDOperario"
        Me.advIDOperario.Size = New System.Drawing.Size(150, 23)
        Me.advIDOperario.TabIndex = 0
        '
        'LblFecha
        '
        Me.LblFecha.Location = New System.Drawing.Point(12, 48)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(100, 13)
        Me.LblFecha.Text = "Fecha"
        '
        'cbxFecha
        '
        Me.cbxFecha.Location = New System.Drawing.Point(120, 43)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Size = New System.Drawing.Size(110, 21)
        Me.cbxFecha.TabIndex = 1
        '
        'LblHora
        '
        Me.LblHora.Location = New System.Drawing.Point(12, 78)
        Me.LblHora.Name = "LblHora"
        Me.LblHora.Size = New System.Drawing.Size(100, 13)
        Me.LblHora.Text = "Hora"
        '
        'cbxHora
        '
        Me.cbxHora.CustomFormat = "HH:mm"
        Me.cbxHora.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Time
        Me.cbxHora.ShowDropDown = False
        Me.cbxHora.ShowUpDown = True
        Me.cbxHora.Location = New System.Drawing.Point(120, 73)
        Me.cbxHora.Name = "cbxHora"
        Me.cbxHora.Size = New System.Drawing.Size(80, 21)
        Me.cbxHora.TabIndex = 2
        '
        'chkEntrada
        '
        Me.chkEntrada.Location = New System.Drawing.Point(120, 103)
        Me.chkEntrada.Name = "chkEntrada"
        Me.chkEntrada.Size = New System.Drawing.Size(150, 18)
        Me.chkEntrada.TabIndex = 3
        Me.chkEntrada.Text = "Entrada"
        '
        'LblMotivoAusencia
        '
        Me.LblMotivoAusencia.Location = New System.Drawing.Point(12, 133)
        Me.LblMotivoAusencia.Name = "LblMotivoAusencia"
        Me.LblMotivoAusencia.Size = New System.Drawing.Size(100, 13)
        Me.LblMotivoAusencia.Text = "Motivo Ausencia"
        '
        'advMotivoAusencia
        '
        Me.advMotivoAusencia.EntityName = "MotivoAusencia"
        Me.advMotivoAusencia.SecondaryDataFields = "IDMotivo"
        Me.advMotivoAusencia.Location = New System.Drawing.Point(120, 128)
        Me.advMotivoAusencia.Name = "advMotivoAusencia"
        Me.advMotivoAusencia.Size = New System.Drawing.Size(150, 23)
        Me.advMotivoAusencia.TabIndex = 4
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(84, 168)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(90, 25)
        Me.BtnAceptar.TabIndex = 5
        Me.BtnAceptar.Text = "Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(180, 168)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(90, 25)
        Me.BtnCancelar.TabIndex = 6
        Me.BtnCancelar.Text = "Cancelar"
        '
        'FrmAltaEntrada
        '
        Me.AcceptButton = Me.BtnAceptar
        Me.CancelButton = Me.BtnCancelar
        Me.ClientSize = New System.Drawing.Size(290, 205)
        Me.Controls.Add(Me.LblOperario)
        Me.Controls.Add(Me.advIDOperario)
        Me.Controls.Add(Me.LblFecha)
        Me.Controls.Add(Me.cbxFecha)
        Me.Controls.Add(Me.LblHora)
        Me.Controls.Add(Me.cbxHora)
        Me.Controls.Add(Me.chkEntrada)
        Me.Controls.Add(Me.LblMotivoAusencia)
        Me.Controls.Add(Me.advMotivoAusencia)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.BtnCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAltaEntrada"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Alta nueva entrada"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblHora As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxHora As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents chkEntrada As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents LblMotivoAusencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advMotivoAusencia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
End Class
