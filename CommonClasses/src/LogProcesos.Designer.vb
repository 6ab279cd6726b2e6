<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogProcesos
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
        Me.GridLog = New Janus.Windows.GridEX.GridEX
        Me.PanelBotones = New System.Windows.Forms.Panel
        Me.cmdAceptar = New System.Windows.Forms.Button
        Me.PanelBotones.SuspendLayout()
        CType(Me.GridLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridLog
        '
        Me.GridLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLog.Location = New System.Drawing.Point(0, 0)
        Me.GridLog.Name = "GridLog"
        Me.GridLog.Size = New System.Drawing.Size(684, 321)
        Me.GridLog.TabIndex = 0
        Me.GridLog.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridLog.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridLog.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridLog.GroupByBoxVisible = False
        '
        'PanelBotones
        '
        Me.PanelBotones.Controls.Add(Me.cmdAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 321)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(684, 40)
        Me.PanelBotones.TabIndex = 1
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdAceptar.Location = New System.Drawing.Point(592, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(80, 24)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        '
        'LogProcesos
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.CancelButton = Me.cmdAceptar
        Me.ClientSize = New System.Drawing.Size(684, 361)
        Me.Controls.Add(Me.GridLog)
        Me.Controls.Add(Me.PanelBotones)
        Me.MinimizeBox = False
        Me.Name = "LogProcesos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Resultado del proceso"
        CType(Me.GridLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents GridLog As Janus.Windows.GridEX.GridEX
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button

End Class
