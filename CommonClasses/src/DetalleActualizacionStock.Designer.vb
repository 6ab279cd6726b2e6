<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DetalleActualizacionStock
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblResumen = New System.Windows.Forms.Label
        Me.grdDetalle = New Janus.Windows.GridEX.GridEX
        Me.pnlBotones = New System.Windows.Forms.Panel
        Me.btnCerrar = New System.Windows.Forms.Button
        Me.pnlBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblResumen
        '
        Me.lblResumen.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblResumen.Location = New System.Drawing.Point(0, 0)
        Me.lblResumen.Name = "lblResumen"
        Me.lblResumen.Padding = New System.Windows.Forms.Padding(8, 6, 8, 0)
        Me.lblResumen.Size = New System.Drawing.Size(640, 26)
        Me.lblResumen.TabIndex = 0
        Me.lblResumen.Text = "Resultado de la actualización de stock"
        '
        'grdDetalle
        '
        Me.grdDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDetalle.Location = New System.Drawing.Point(0, 26)
        Me.grdDetalle.Name = "grdDetalle"
        Me.grdDetalle.Size = New System.Drawing.Size(640, 294)
        Me.grdDetalle.TabIndex = 1
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnCerrar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 320)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(640, 40)
        Me.pnlBotones.TabIndex = 2
        '
        'btnCerrar
        '
        Me.btnCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCerrar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnCerrar.Location = New System.Drawing.Point(548, 8)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(84, 24)
        Me.btnCerrar.TabIndex = 0
        Me.btnCerrar.Text = "Cerrar"
        '
        'DetalleActualizacionStock
        '
        Me.AcceptButton = Me.btnCerrar
        Me.CancelButton = Me.btnCerrar
        Me.ClientSize = New System.Drawing.Size(640, 360)
        Me.Controls.Add(Me.grdDetalle)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.lblResumen)
        Me.MinimizeBox = False
        Me.Name = "DetalleActualizacionStock"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Detalle de la actualización de stock"
        Me.pnlBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblResumen As System.Windows.Forms.Label
    Friend WithEvents grdDetalle As Janus.Windows.GridEX.GridEX
    Friend WithEvents pnlBotones As System.Windows.Forms.Panel
    Friend WithEvents btnCerrar As System.Windows.Forms.Button
End Class
