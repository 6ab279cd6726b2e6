<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContFactura
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents IDContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.IDContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.SuspendLayout()
        Me.lblContador.Location = New System.Drawing.Point(24, 24)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(100, 13)
        Me.lblContador.TabIndex = 0
        Me.lblContador.Text = "Contador"
        Me.IDContador.EntityName = "EntidadContador"
        Me.IDContador.Location = New System.Drawing.Point(130, 20)
        Me.IDContador.Name = "IDContador"
        Me.IDContador.SecondaryDataFields = "IDContador"
        Me.IDContador.Size = New System.Drawing.Size(120, 23)
        Me.IDContador.TabIndex = 1
        Me.IDContador.ViewName = "tbEntidadContador"
        Me.BtnAceptar.Location = New System.Drawing.Point(40, 60)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(88, 32)
        Me.BtnAceptar.TabIndex = 2
        Me.BtnAceptar.Text = "Aceptar"
        Me.BtnCancelar.Location = New System.Drawing.Point(144, 60)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(88, 32)
        Me.BtnCancelar.TabIndex = 3
        Me.BtnCancelar.Text = "Cancelar"
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(272, 110)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.IDContador)
        Me.Controls.Add(Me.lblContador)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContFactura"
        Me.Text = "Contador de Facturas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
