Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMntoEjerContImpPlan
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Designer
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lbladvIDEjercicio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.advIDEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lbladvIDEjercicio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlBottom.suspendlayout()
        Me.SuspendLayout()
        '
        'cmbAceptar
        '
        Me.cmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmbAceptar.Location = New System.Drawing.Point(162, 12)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(89, 25)
        Me.cmbAceptar.TabIndex = 2
        Me.cmbAceptar.Text = "Aceptar"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(258, 12)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(89, 25)
        Me.cmbCancelar.TabIndex = 1
        Me.cmbCancelar.Text = "Cancelar"
        '
        'advIDEjercicio
        '
        Me.advIDEjercicio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEjercicio", Me.lbladvIDEjercicio)})
        Me.advIDEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEjercicio.EntityName = "EjercicioContable"
        Me.advIDEjercicio.Location = New System.Drawing.Point(50, 40)
        Me.advIDEjercicio.Name = "advIDEjercicio"
        Me.advIDEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.advIDEjercicio.Size = New System.Drawing.Size(94, 23)
        Me.advIDEjercicio.TabIndex = 0
        Me.advIDEjercicio.ViewName = "tbMaestroEjercicio"
        '
        'lbladvIDEjercicio
        '
        Me.lbladvIDEjercicio.Location = New System.Drawing.Point(146, 38)
        Me.lbladvIDEjercicio.Name = "lbladvIDEjercicio"
        Me.lbladvIDEjercicio.Size = New System.Drawing.Size(317, 23)
        Me.lbladvIDEjercicio.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(419, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Elija el Ejercicio Contable desde el cual desea importar el Plan Contable"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmbCancelar)
        Me.pnlBottom.Controls.Add(Me.cmbAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 78)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(499, 48)
        Me.pnlBottom.TabIndex = 5
        '
        'frmMntoEjerContImpPlan
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(499, 126)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.lbladvIDEjercicio)
        Me.Controls.Add(Me.advIDEjercicio)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmMntoEjerContImpPlan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importación del Plan Contable"
        Me.pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
