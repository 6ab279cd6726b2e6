<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeriodosVencimientos
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPeriodo1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPeriodo2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPeriodo3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPeriodo4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbPeriodo1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbPeriodo2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbPeriodo3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbPeriodo4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.SuspendLayout()
        '
        'lblPeriodo1
        '
        Me.lblPeriodo1.Location = New System.Drawing.Point(12, 15)
        Me.lblPeriodo1.Name = "lblPeriodo1"
        Me.lblPeriodo1.Size = New System.Drawing.Size(110, 17)
        Me.lblPeriodo1.Text = "Periodo 1 (días)"
        '
        'lblPeriodo2
        '
        Me.lblPeriodo2.Location = New System.Drawing.Point(12, 42)
        Me.lblPeriodo2.Name = "lblPeriodo2"
        Me.lblPeriodo2.Size = New System.Drawing.Size(110, 17)
        Me.lblPeriodo2.Text = "Periodo 2 (días)"
        '
        'lblPeriodo3
        '
        Me.lblPeriodo3.Location = New System.Drawing.Point(12, 69)
        Me.lblPeriodo3.Name = "lblPeriodo3"
        Me.lblPeriodo3.Size = New System.Drawing.Size(110, 17)
        Me.lblPeriodo3.Text = "Periodo 3 (días)"
        '
        'lblPeriodo4
        '
        Me.lblPeriodo4.Location = New System.Drawing.Point(12, 96)
        Me.lblPeriodo4.Name = "lblPeriodo4"
        Me.lblPeriodo4.Size = New System.Drawing.Size(110, 17)
        Me.lblPeriodo4.Text = "Periodo 4 (días)"
        '
        'ntbPeriodo1
        '
        Me.ntbPeriodo1.Location = New System.Drawing.Point(130, 12)
        Me.ntbPeriodo1.Name = "ntbPeriodo1"
        Me.ntbPeriodo1.Size = New System.Drawing.Size(80, 21)
        Me.ntbPeriodo1.TabIndex = 0
        '
        'ntbPeriodo2
        '
        Me.ntbPeriodo2.Location = New System.Drawing.Point(130, 39)
        Me.ntbPeriodo2.Name = "ntbPeriodo2"
        Me.ntbPeriodo2.Size = New System.Drawing.Size(80, 21)
        Me.ntbPeriodo2.TabIndex = 1
        '
        'ntbPeriodo3
        '
        Me.ntbPeriodo3.Location = New System.Drawing.Point(130, 66)
        Me.ntbPeriodo3.Name = "ntbPeriodo3"
        Me.ntbPeriodo3.Size = New System.Drawing.Size(80, 21)
        Me.ntbPeriodo3.TabIndex = 2
        '
        'ntbPeriodo4
        '
        Me.ntbPeriodo4.Location = New System.Drawing.Point(130, 93)
        Me.ntbPeriodo4.Name = "ntbPeriodo4"
        Me.ntbPeriodo4.Size = New System.Drawing.Size(80, 21)
        Me.ntbPeriodo4.TabIndex = 3
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(40, 128)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(80, 23)
        Me.cmdAceptar.TabIndex = 4
        Me.cmdAceptar.Text = "Aceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(130, 128)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(80, 23)
        Me.cmdCancelar.TabIndex = 5
        Me.cmdCancelar.Text = "Cancelar"
        '
        'frmPeriodosVencimientos
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(230, 165)
        Me.Controls.Add(Me.lblPeriodo1)
        Me.Controls.Add(Me.lblPeriodo2)
        Me.Controls.Add(Me.lblPeriodo3)
        Me.Controls.Add(Me.lblPeriodo4)
        Me.Controls.Add(Me.ntbPeriodo1)
        Me.Controls.Add(Me.ntbPeriodo2)
        Me.Controls.Add(Me.ntbPeriodo3)
        Me.Controls.Add(Me.ntbPeriodo4)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.cmdCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPeriodosVencimientos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Periodos de Vencimiento"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblPeriodo1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPeriodo2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPeriodo3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPeriodo4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbPeriodo1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbPeriodo2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbPeriodo3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbPeriodo4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
End Class
