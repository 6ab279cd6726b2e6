<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImagen
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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
        Me.CtrlFoto = New Cyrinex.Expertis.Application.ERP.CommonClasses.CtrlImage
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.pnlBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtrlFoto
        '
        Me.CtrlFoto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlFoto.Location = New System.Drawing.Point(0, 0)
        Me.CtrlFoto.Name = "CtrlFoto"
        Me.CtrlFoto.Size = New System.Drawing.Size(424, 318)
        Me.CtrlFoto.TabIndex = 0
        Me.CtrlFoto.TipoRedimensionamientoImagen = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnCerrar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 318)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(424, 40)
        Me.pnlBotones.TabIndex = 1
        '
        'btnCerrar
        '
        Me.btnCerrar.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnCerrar.Location = New System.Drawing.Point(161, 6)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(102, 28)
        Me.btnCerrar.TabIndex = 0
        Me.btnCerrar.Text = "&Cerrar"
        '
        'frmImagen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 358)
        Me.Controls.Add(Me.CtrlFoto)
        Me.Controls.Add(Me.pnlBotones)
        Me.MinimizeBox = False
        Me.Name = "frmImagen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Imagen"
        Me.pnlBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtrlFoto As Cyrinex.Expertis.Application.ERP.CommonClasses.CtrlImage
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnCerrar As Cyrinex.Expertis.Engine.UI.Button
End Class
