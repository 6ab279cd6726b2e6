<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMostrarLog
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
        Me.splLog = New System.Windows.Forms.SplitContainer
        Me.GridErrores = New Cyrinex.Expertis.Engine.UI.Grid
        Me.lblErrores = New Cyrinex.Expertis.Engine.UI.Label
        Me.GridCreados = New Cyrinex.Expertis.Engine.UI.Grid
        Me.lblCreados = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.splLog.Panel1.SuspendLayout()
        Me.splLog.Panel2.SuspendLayout()
        Me.splLog.SuspendLayout()
        CType(Me.GridErrores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridCreados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMensaje
        '
        Me.lblMensaje.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMensaje.Location = New System.Drawing.Point(0, 0)
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.lblMensaje.Size = New System.Drawing.Size(624, 30)
        Me.lblMensaje.TabIndex = 0
        Me.lblMensaje.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMensaje.Visible = False
        '
        'splLog
        '
        Me.splLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splLog.Location = New System.Drawing.Point(0, 30)
        Me.splLog.Name = "splLog"
        Me.splLog.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splLog.Panel1
        '
        Me.splLog.Panel1.Controls.Add(Me.GridErrores)
        Me.splLog.Panel1.Controls.Add(Me.lblErrores)
        '
        'splLog.Panel2
        '
        Me.splLog.Panel2.Controls.Add(Me.GridCreados)
        Me.splLog.Panel2.Controls.Add(Me.lblCreados)
        Me.splLog.Size = New System.Drawing.Size(624, 326)
        Me.splLog.SplitterDistance = 170
        Me.splLog.TabIndex = 1
        '
        'lblErrores
        '
        Me.lblErrores.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblErrores.Location = New System.Drawing.Point(0, 0)
        Me.lblErrores.Name = "lblErrores"
        Me.lblErrores.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblErrores.Size = New System.Drawing.Size(624, 20)
        Me.lblErrores.TabIndex = 0
        Me.lblErrores.Text = "Errores"
        Me.lblErrores.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridErrores
        '
        Me.GridErrores.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridErrores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridErrores.EntityName = Nothing
        Me.GridErrores.Location = New System.Drawing.Point(0, 20)
        Me.GridErrores.Name = "GridErrores"
        Me.GridErrores.PrimaryDataFields = Nothing
        Me.GridErrores.SecondaryDataFields = Nothing
        Me.GridErrores.Size = New System.Drawing.Size(624, 150)
        Me.GridErrores.TabIndex = 1
        Me.GridErrores.ViewName = Nothing
        '
        'lblCreados
        '
        Me.lblCreados.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCreados.Location = New System.Drawing.Point(0, 0)
        Me.lblCreados.Name = "lblCreados"
        Me.lblCreados.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblCreados.Size = New System.Drawing.Size(624, 20)
        Me.lblCreados.TabIndex = 0
        Me.lblCreados.Text = "Elementos generados"
        Me.lblCreados.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridCreados
        '
        Me.GridCreados.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridCreados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCreados.EntityName = Nothing
        Me.GridCreados.Location = New System.Drawing.Point(0, 20)
        Me.GridCreados.Name = "GridCreados"
        Me.GridCreados.PrimaryDataFields = Nothing
        Me.GridCreados.SecondaryDataFields = Nothing
        Me.GridCreados.Size = New System.Drawing.Size(624, 132)
        Me.GridCreados.TabIndex = 1
        Me.GridCreados.ViewName = Nothing
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 356)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(624, 40)
        Me.pnlBotones.TabIndex = 2
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(406, 6)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(102, 28)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(514, 6)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(102, 28)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        '
        'frmMostrarLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 396)
        Me.Controls.Add(Me.splLog)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.lblMensaje)
        Me.MinimizeBox = False
        Me.Name = "frmMostrarLog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Resultado del proceso"
        Me.splLog.Panel1.ResumeLayout(False)
        Me.splLog.Panel2.ResumeLayout(False)
        Me.splLog.ResumeLayout(False)
        CType(Me.GridErrores, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridCreados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMensaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents splLog As System.Windows.Forms.SplitContainer
    Friend WithEvents lblErrores As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridErrores As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblCreados As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridCreados As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
End Class
