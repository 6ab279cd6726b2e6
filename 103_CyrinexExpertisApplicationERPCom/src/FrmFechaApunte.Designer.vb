<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFechaApunte
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ClbFechaApunte = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaApunte = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnCancelar)
        Me.Panel1.Controls.Add(Me.BtnAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 53)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(284, 47)
        Me.Panel1.TabIndex = 2
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(145, 9)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(94, 29)
        Me.BtnCancelar.TabIndex = 4
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(45, 9)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(94, 29)
        Me.BtnAceptar.TabIndex = 3
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'ClbFechaApunte
        '
        Me.ClbFechaApunte.Location = New System.Drawing.Point(120, 17)
        Me.ClbFechaApunte.Name = "ClbFechaApunte"
        Me.ClbFechaApunte.Size = New System.Drawing.Size(120, 21)
        Me.ClbFechaApunte.TabIndex = 1
        '
        'LblFechaApunte
        '
        Me.LblFechaApunte.Location = New System.Drawing.Point(20, 21)
        Me.LblFechaApunte.Name = "LblFechaApunte"
        Me.LblFechaApunte.Size = New System.Drawing.Size(95, 13)
        Me.LblFechaApunte.TabIndex = 0
        Me.LblFechaApunte.Text = "Fecha Asiento"
        '
        'FrmFechaApunte
        '
        Me.ClientSize = New System.Drawing.Size(284, 100)
        Me.Controls.Add(Me.ClbFechaApunte)
        Me.Controls.Add(Me.LblFechaApunte)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFechaApunte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fecha del Asiento"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ClbFechaApunte As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaApunte As Cyrinex.Expertis.Engine.UI.Label
End Class
