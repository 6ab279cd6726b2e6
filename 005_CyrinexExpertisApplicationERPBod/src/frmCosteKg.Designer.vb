<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCosteKg
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblEntradas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNumEntradas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCoste As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxCoste As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblEntradas = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumEntradas = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCoste = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxCoste = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.SuspendLayout()
        '
        'lblEntradas
        '
        Me.lblEntradas.Location = New System.Drawing.Point(24, 24)
        Me.lblEntradas.Name = "lblEntradas"
        Me.lblEntradas.Size = New System.Drawing.Size(120, 13)
        Me.lblEntradas.TabIndex = 0
        Me.lblEntradas.Text = "Entradas marcadas"
        '
        'lblNumEntradas
        '
        Me.lblNumEntradas.Location = New System.Drawing.Point(150, 24)
        Me.lblNumEntradas.Name = "lblNumEntradas"
        Me.lblNumEntradas.Size = New System.Drawing.Size(80, 13)
        Me.lblNumEntradas.TabIndex = 1
        '
        'lblCoste
        '
        Me.lblCoste.Location = New System.Drawing.Point(24, 54)
        Me.lblCoste.Name = "lblCoste"
        Me.lblCoste.Size = New System.Drawing.Size(120, 13)
        Me.lblCoste.TabIndex = 2
        Me.lblCoste.Text = "Coste por Kg. de Uva"
        '
        'nbxCoste
        '
        Me.nbxCoste.Location = New System.Drawing.Point(150, 50)
        Me.nbxCoste.Name = "nbxCoste"
        Me.nbxCoste.Size = New System.Drawing.Size(100, 21)
        Me.nbxCoste.TabIndex = 3
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(40, 90)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(88, 32)
        Me.BtnAceptar.TabIndex = 4
        Me.BtnAceptar.Text = "Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(144, 90)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(88, 32)
        Me.BtnCancelar.TabIndex = 5
        Me.BtnCancelar.Text = "Cancelar"
        '
        'frmCosteKg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(272, 140)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.nbxCoste)
        Me.Controls.Add(Me.lblCoste)
        Me.Controls.Add(Me.lblNumEntradas)
        Me.Controls.Add(Me.lblEntradas)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCosteKg"
        Me.Text = "Coste por Kg. de Uva"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
