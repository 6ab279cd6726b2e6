<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMostrarErrores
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
        Me.lblMensaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.GridErrores = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.GridErrores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMensaje
        '
        Me.lblMensaje.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMensaje.Location = New System.Drawing.Point(0, 0)
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.lblMensaje.Size = New System.Drawing.Size(584, 36)
        Me.lblMensaje.TabIndex = 0
        Me.lblMensaje.Text = "Se han producido los siguientes errores."
        Me.lblMensaje.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridErrores
        '
        Me.GridErrores.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridErrores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridErrores.EntityName = Nothing
        Me.GridErrores.Location = New System.Drawing.Point(0, 36)
        Me.GridErrores.Name = "GridErrores"
        Me.GridErrores.PrimaryDataFields = Nothing
        Me.GridErrores.SecondaryDataFields = Nothing
        Me.GridErrores.Size = New System.Drawing.Size(584, 270)
        Me.GridErrores.TabIndex = 1
        Me.GridErrores.ViewName = Nothing
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 306)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(584, 40)
        Me.pnlBotones.TabIndex = 2
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(474, 6)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(102, 28)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        '
        'frmMostrarErrores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 346)
        Me.Controls.Add(Me.GridErrores)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.lblMensaje)
        Me.MinimizeBox = False
        Me.Name = "frmMostrarErrores"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Errores"
        CType(Me.GridErrores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMensaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridErrores As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
End Class
