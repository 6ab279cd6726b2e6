<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCambioDeposito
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
    Friend WithEvents txtDepositoAnterior As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDepositoAnterior As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDepositoNuevo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvNuevoDeposito As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.txtDepositoAnterior = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDepositoAnterior = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblDepositoNuevo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvNuevoDeposito = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.pnlBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmbCancelar)
        Me.pnlBottom.Controls.Add(Me.CmbAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 72)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(340, 39)
        Me.pnlBottom.TabIndex = 3
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(172, 5)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 3
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.Location = New System.Drawing.Point(72, 5)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 2
        Me.CmbAceptar.Text = "Aceptar"
        '
        'txtDepositoAnterior
        '
        Me.txtDepositoAnterior.DisabledBackColor = System.Drawing.Color.White
        Me.txtDepositoAnterior.Enabled = False
        Me.txtDepositoAnterior.Location = New System.Drawing.Point(126, 12)
        Me.txtDepositoAnterior.Name = "txtDepositoAnterior"
        Me.txtDepositoAnterior.Size = New System.Drawing.Size(119, 21)
        Me.txtDepositoAnterior.TabIndex = 0
        '
        'lblDepositoAnterior
        '
        Me.lblDepositoAnterior.Location = New System.Drawing.Point(9, 15)
        Me.lblDepositoAnterior.Name = "lblDepositoAnterior"
        Me.lblDepositoAnterior.Size = New System.Drawing.Size(110, 13)
        Me.lblDepositoAnterior.TabIndex = 4
        Me.lblDepositoAnterior.Text = "Depósito Anterior"
        '
        'lblDepositoNuevo
        '
        Me.lblDepositoNuevo.Location = New System.Drawing.Point(9, 42)
        Me.lblDepositoNuevo.Name = "lblDepositoNuevo"
        Me.lblDepositoNuevo.Size = New System.Drawing.Size(110, 13)
        Me.lblDepositoNuevo.TabIndex = 5
        Me.lblDepositoNuevo.Text = "Depósito Nuevo"
        '
        'AdvNuevoDeposito
        '
        Me.AdvNuevoDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.AdvNuevoDeposito.EntityName = "BdgDeposito"
        Me.AdvNuevoDeposito.Location = New System.Drawing.Point(126, 38)
        Me.AdvNuevoDeposito.Name = "AdvNuevoDeposito"
        Me.AdvNuevoDeposito.SecondaryDataFields = "IDDeposito"
        Me.AdvNuevoDeposito.Size = New System.Drawing.Size(119, 23)
        Me.AdvNuevoDeposito.TabIndex = 1
        '
        'frmCambioDeposito
        '
        Me.AcceptButton = Me.CmbAceptar
        Me.CancelButton = Me.cmbCancelar
        Me.ClientSize = New System.Drawing.Size(340, 111)
        Me.Controls.Add(Me.AdvNuevoDeposito)
        Me.Controls.Add(Me.lblDepositoNuevo)
        Me.Controls.Add(Me.lblDepositoAnterior)
        Me.Controls.Add(Me.txtDepositoAnterior)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCambioDeposito"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cambio de Depósito"
        Me.pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
