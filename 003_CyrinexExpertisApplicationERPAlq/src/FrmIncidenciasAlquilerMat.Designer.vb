<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIncidenciasAlquilerMat
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridIncidencias As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.GridIncidencias = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel1.SuspendLayout()
        CType(Me.GridIncidencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Panel1.Controls.Add(Me.CmbAceptar)
        Me.Panel1.Controls.Add(Me.cmbCancelar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 229)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(697, 48)
        Me.Panel1.TabIndex = 1
        Me.CmbAceptar.Location = New System.Drawing.Point(251, 10)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 2
        Me.CmbAceptar.Text = "Aceptar"
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(351, 10)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 3
        Me.cmbCancelar.Text = "Cancelar"
        Me.GridIncidencias.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridIncidencias.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridIncidencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridIncidencias.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridIncidencias.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridIncidencias.Location = New System.Drawing.Point(0, 0)
        Me.GridIncidencias.Name = "GridIncidencias"
        Me.GridIncidencias.Size = New System.Drawing.Size(697, 229)
        Me.GridIncidencias.TabIndex = 0
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmbCancelar
        Me.ClientSize = New System.Drawing.Size(697, 277)
        Me.Controls.Add(Me.GridIncidencias)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmIncidenciasAlquilerMat"
        Me.Text = "Incidencias del Material"
        Me.Panel1.ResumeLayout(False)
        CType(Me.GridIncidencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

End Class
