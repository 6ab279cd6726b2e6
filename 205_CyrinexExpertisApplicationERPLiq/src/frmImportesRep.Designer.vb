<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportesRep
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GridImportes = New Janus.Windows.GridEX.GridEX
        Me.PanelBotones = New System.Windows.Forms.Panel
        Me.cmdAceptar = New System.Windows.Forms.Button
        Me.cmdCancelar = New System.Windows.Forms.Button
        Me.PanelBotones.SuspendLayout()
        CType(Me.GridImportes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridImportes
        '
        Me.GridImportes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridImportes.Location = New System.Drawing.Point(0, 0)
        Me.GridImportes.Name = "GridImportes"
        Me.GridImportes.Size = New System.Drawing.Size(484, 241)
        Me.GridImportes.TabIndex = 0
        Me.GridImportes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridImportes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridImportes.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridImportes.GroupByBoxVisible = False
        '
        'PanelBotones
        '
        Me.PanelBotones.Controls.Add(Me.cmdAceptar)
        Me.PanelBotones.Controls.Add(Me.cmdCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 241)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(484, 40)
        Me.PanelBotones.TabIndex = 1
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdAceptar.Location = New System.Drawing.Point(306, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(80, 24)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Liquidar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(394, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        '
        'frmImportesRep
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(484, 281)
        Me.Controls.Add(Me.GridImportes)
        Me.Controls.Add(Me.PanelBotones)
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.Name = "frmImportesRep"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Importes a liquidar por representante"
        CType(Me.GridImportes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents GridImportes As Janus.Windows.GridEX.GridEX
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button

End Class
