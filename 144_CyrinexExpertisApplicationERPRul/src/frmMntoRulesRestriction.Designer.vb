<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMntoRulesRestriction
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not components Is Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridRestricciones_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMntoRulesRestriction))
        Me.PanelBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.GridRestricciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PanelBotones.SuspendLayout()
        CType(Me.GridRestricciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.Controls.Add(Me.cmdAceptar)
        Me.PanelBotones.Controls.Add(Me.cmdCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 262)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(404, 44)
        Me.PanelBotones.TabIndex = 1
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(104, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(94, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(206, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(94, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        '
        'GridRestricciones
        '
        GridRestricciones_DesignTimeLayout.LayoutString = resources.GetString("GridRestricciones_DesignTimeLayout.LayoutString")
        Me.GridRestricciones.DesignTimeLayout = GridRestricciones_DesignTimeLayout
        Me.GridRestricciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRestricciones.EntityName = Nothing
        Me.GridRestricciones.Location = New System.Drawing.Point(0, 0)
        Me.GridRestricciones.Name = "GridRestricciones"
        Me.GridRestricciones.PrimaryDataFields = Nothing
        Me.GridRestricciones.SecondaryDataFields = Nothing
        Me.GridRestricciones.Size = New System.Drawing.Size(404, 262)
        Me.GridRestricciones.TabIndex = 0
        Me.GridRestricciones.ViewName = Nothing
        '
        'frmMntoRulesRestriction
        '
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(404, 306)
        Me.Controls.Add(Me.GridRestricciones)
        Me.Controls.Add(Me.PanelBotones)
        Me.Name = "frmMntoRulesRestriction"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Grupos"
        Me.PanelBotones.ResumeLayout(False)
        CType(Me.GridRestricciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents GridRestricciones As Cyrinex.Expertis.Engine.UI.Grid
End Class
