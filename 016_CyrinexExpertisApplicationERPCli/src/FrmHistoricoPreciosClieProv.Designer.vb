<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHistoricoPreciosClieProv
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents PanelCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblEntidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblActual As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridHistorico As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.PanelCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblEntidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblActual = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.GridHistorico = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PanelCabecera.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GridHistorico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelCabecera
        '
        Me.PanelCabecera.Controls.Add(Me.lblEntidad)
        Me.PanelCabecera.Controls.Add(Me.lblArticulo)
        Me.PanelCabecera.Controls.Add(Me.lblActual)
        Me.PanelCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PanelCabecera.Name = "PanelCabecera"
        Me.PanelCabecera.Size = New System.Drawing.Size(697, 66)
        Me.PanelCabecera.TabIndex = 0
        '
        'lblEntidad
        '
        Me.lblEntidad.Location = New System.Drawing.Point(8, 6)
        Me.lblEntidad.Name = "lblEntidad"
        Me.lblEntidad.Size = New System.Drawing.Size(680, 16)
        Me.lblEntidad.TabIndex = 0
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(8, 25)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(680, 16)
        Me.lblArticulo.TabIndex = 1
        '
        'lblActual
        '
        Me.lblActual.Location = New System.Drawing.Point(8, 44)
        Me.lblActual.Name = "lblActual"
        Me.lblActual.Size = New System.Drawing.Size(680, 16)
        Me.lblActual.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CmbAceptar)
        Me.Panel1.Controls.Add(Me.cmbCancelar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 295)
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
        'GridHistorico
        '
        Me.GridHistorico.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridHistorico.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridHistorico.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridHistorico.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridHistorico.Location = New System.Drawing.Point(0, 66)
        Me.GridHistorico.Name = "GridHistorico"
        Me.GridHistorico.Size = New System.Drawing.Size(697, 229)
        Me.GridHistorico.TabIndex = 4
        '
        'FrmHistoricoPreciosClieProv
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(697, 343)
        Me.Controls.Add(Me.GridHistorico)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelCabecera)
        Me.Name = "FrmHistoricoPreciosClieProv"
        Me.Text = "Histórico de Precios"
        Me.PanelCabecera.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.GridHistorico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

End Class
