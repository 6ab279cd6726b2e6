<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnoIRPF
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents lblAño As System.Windows.Forms.Label
    Friend WithEvents cbxAño As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFirma As System.Windows.Forms.Label
    Friend WithEvents txtFirma As System.Windows.Forms.TextBox
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblAño = New System.Windows.Forms.Label()
        Me.cbxAño = New System.Windows.Forms.NumericUpDown()
        Me.lblFirma = New System.Windows.Forms.Label()
        Me.txtFirma = New System.Windows.Forms.TextBox()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAño
        '
        Me.lblAño.AutoSize = True
        Me.lblAño.Location = New System.Drawing.Point(12, 15)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Text = "Año"
        '
        'cbxAño
        '
        Me.cbxAño.Location = New System.Drawing.Point(80, 12)
        Me.cbxAño.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.cbxAño.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.cbxAño.Name = "cbxAño"
        Me.cbxAño.Size = New System.Drawing.Size(80, 20)
        Me.cbxAño.TabIndex = 0
        Me.cbxAño.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'lblFirma
        '
        Me.lblFirma.AutoSize = True
        Me.lblFirma.Location = New System.Drawing.Point(12, 43)
        Me.lblFirma.Name = "lblFirma"
        Me.lblFirma.Text = "Firma"
        '
        'txtFirma
        '
        Me.txtFirma.Location = New System.Drawing.Point(80, 40)
        Me.txtFirma.Name = "txtFirma"
        Me.txtFirma.Size = New System.Drawing.Size(250, 20)
        Me.txtFirma.TabIndex = 1
        '
        'cmdAceptar
        '
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdAceptar.Location = New System.Drawing.Point(174, 72)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(75, 23)
        Me.cmdAceptar.TabIndex = 2
        Me.cmdAceptar.Text = "Aceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(255, 72)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancelar.TabIndex = 3
        Me.cmdCancelar.Text = "Cancelar"
        '
        'frmAnoIRPF
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(344, 106)
        Me.Controls.Add(Me.lblAño)
        Me.Controls.Add(Me.cbxAño)
        Me.Controls.Add(Me.lblFirma)
        Me.Controls.Add(Me.txtFirma)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.cmdCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAnoIRPF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Documentos IRPF"
        CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
