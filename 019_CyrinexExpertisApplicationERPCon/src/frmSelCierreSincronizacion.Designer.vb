<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelCierreSincronizacion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrdCierres_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelCierreSincronizacion))
        Me.FrmSelCierre = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdCierres = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmSelCierre.SuspendLayout()
        CType(Me.GrdCierres, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'FrmSelCierre
        '
        Me.FrmSelCierre.Controls.Add(Me.GrdCierres)
        Me.FrmSelCierre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmSelCierre.Location = New System.Drawing.Point(0, 0)
        Me.FrmSelCierre.Name = "FrmSelCierre"
        Me.FrmSelCierre.Size = New System.Drawing.Size(761, 310)
        Me.FrmSelCierre.TabIndex = 0
        Me.FrmSelCierre.TabStop = False
        Me.FrmSelCierre.Text = "Seleccionar un Cierre..."
        '
        'GrdCierres
        '
        Me.GrdCierres.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdCierres.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdCierres.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GrdCierres_DesignTimeLayout.LayoutString = resources.GetString("GrdCierres_DesignTimeLayout.LayoutString")
        Me.GrdCierres.DesignTimeLayout = GrdCierres_DesignTimeLayout
        Me.GrdCierres.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdCierres.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdCierres.EntityName = Nothing
        Me.GrdCierres.Location = New System.Drawing.Point(3, 17)
        Me.GrdCierres.Name = "GrdCierres"
        Me.GrdCierres.PrimaryDataFields = Nothing
        Me.GrdCierres.SecondaryDataFields = Nothing
        Me.GrdCierres.Size = New System.Drawing.Size(755, 290)
        Me.GrdCierres.TabIndex = 0
        Me.GrdCierres.UseCheck = True
        Me.GrdCierres.ViewName = Nothing
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 310)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(761, 47)
        Me.PnlButtons.TabIndex = 1
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(389, 7)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(92, 32)
        Me.BtnCancelar.TabIndex = 1
        Me.BtnCancelar.Text = "Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(279, 7)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(92, 32)
        Me.BtnAceptar.TabIndex = 0
        Me.BtnAceptar.Text = "Aceptar"
        '
        'frmSelCierreSincronizacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(761, 357)
        Me.Controls.Add(Me.FrmSelCierre)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelCierreSincronizacion"
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cierres Sincronización"
        Me.TopMost = True
        Me.FrmSelCierre.ResumeLayout(False)
        CType(Me.GrdCierres, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmSelCierre As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdCierres As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
End Class
