<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLecturaPedido
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblPedido = New System.Windows.Forms.Label
        Me.TxtPedido = New System.Windows.Forms.TextBox
        Me.ChkAgrupado = New System.Windows.Forms.CheckBox
        Me.BtnAceptar = New System.Windows.Forms.Button
        Me.BtnCancelar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.LblPedido.AutoSize = True
        Me.LblPedido.Location = New System.Drawing.Point(12, 15)
        Me.LblPedido.Name = "LblPedido"
        Me.LblPedido.Text = "Nº Pedido:"
        Me.TxtPedido.Font = New System.Drawing.Font("Verdana", 14.0!)
        Me.TxtPedido.Location = New System.Drawing.Point(100, 10)
        Me.TxtPedido.Name = "TxtPedido"
        Me.TxtPedido.Size = New System.Drawing.Size(220, 30)
        Me.TxtPedido.TabIndex = 0
        Me.ChkAgrupado.AutoSize = True
        Me.ChkAgrupado.Location = New System.Drawing.Point(100, 50)
        Me.ChkAgrupado.Name = "ChkAgrupado"
        Me.ChkAgrupado.Text = "Agrupar por tipo de IVA"
        Me.ChkAgrupado.TabIndex = 1
        Me.BtnAceptar.Location = New System.Drawing.Point(100, 85)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(105, 35)
        Me.BtnAceptar.Text = "Aceptar"
        Me.BtnAceptar.TabIndex = 2
        Me.BtnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancelar.Location = New System.Drawing.Point(215, 85)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(105, 35)
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.TabIndex = 3
        Me.AcceptButton = Me.BtnAceptar
        Me.CancelButton = Me.BtnCancelar
        Me.ClientSize = New System.Drawing.Size(340, 135)
        Me.Controls.Add(Me.LblPedido)
        Me.Controls.Add(Me.TxtPedido)
        Me.Controls.Add(Me.ChkAgrupado)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.BtnCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLecturaPedido"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lectura de pedido"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents LblPedido As System.Windows.Forms.Label
    Friend WithEvents TxtPedido As System.Windows.Forms.TextBox
    Friend WithEvents ChkAgrupado As System.Windows.Forms.CheckBox
    Friend WithEvents BtnAceptar As System.Windows.Forms.Button
    Friend WithEvents BtnCancelar As System.Windows.Forms.Button
End Class
