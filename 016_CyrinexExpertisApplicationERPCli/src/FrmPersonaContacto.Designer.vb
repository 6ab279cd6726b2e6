<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPersonaContacto
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridContactos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.GridContactos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel1.SuspendLayout()
        CType(Me.GridContactos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CmbAceptar)
        Me.Panel1.Controls.Add(Me.cmbCancelar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 229)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(697, 48)
        Me.Panel1.TabIndex = 3
        '
        'CmbAceptar
        '
        Me.CmbAceptar.Location = New System.Drawing.Point(251, 10)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 15
        Me.CmbAceptar.Text = "Aceptar"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(351, 10)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 16
        Me.cmbCancelar.Text = "Cancelar"
        '
        'GridContactos
        '
        Me.GridContactos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridContactos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridContactos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridContactos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridContactos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridContactos.Location = New System.Drawing.Point(0, 0)
        Me.GridContactos.Name = "GridContactos"
        Me.GridContactos.Size = New System.Drawing.Size(697, 229)
        Me.GridContactos.TabIndex = 4
        '
        'FrmPersonaContacto
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(697, 277)
        Me.Controls.Add(Me.GridContactos)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmPersonaContacto"
        Me.Text = "Personas de Contacto"
        Me.Panel1.ResumeLayout(False)
        CType(Me.GridContactos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

End Class
