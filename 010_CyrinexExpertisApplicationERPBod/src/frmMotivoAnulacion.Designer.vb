<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMotivoAnulacion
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
        Dim cboMotivoAnulacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMotivoAnulacion))
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboMotivoAnulacion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.fraObservaciones = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.pnlBotones.suspendlayout()
        CType(Me.cboMotivoAnulacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraObservaciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 164)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(403, 60)
        Me.pnlBotones.TabIndex = 0
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(226, 14)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(89, 32)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(87, 14)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(89, 32)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Motivo Anulación"
        '
        'cboMotivoAnulacion
        '
        cboMotivoAnulacion_DesignTimeLayout.LayoutString = resources.GetString("cboMotivoAnulacion_DesignTimeLayout.LayoutString")
        Me.cboMotivoAnulacion.DesignTimeLayout = cboMotivoAnulacion_DesignTimeLayout
        Me.cboMotivoAnulacion.DisabledBackColor = System.Drawing.Color.White
        Me.cboMotivoAnulacion.DisplayMember = "DescCodigo"
        Me.cboMotivoAnulacion.Location = New System.Drawing.Point(121, 20)
        Me.cboMotivoAnulacion.Name = "cboMotivoAnulacion"
        Me.cboMotivoAnulacion.SelectedIndex = -1
        Me.cboMotivoAnulacion.SelectedItem = Nothing
        Me.cboMotivoAnulacion.Size = New System.Drawing.Size(258, 21)
        Me.cboMotivoAnulacion.TabIndex = 2
        Me.cboMotivoAnulacion.ValueMember = "IDCodigo"
        '
        'fraObservaciones
        '
        Me.fraObservaciones.Controls.Add(Me.txtObservaciones)
        Me.fraObservaciones.Location = New System.Drawing.Point(0, 58)
        Me.fraObservaciones.Name = "fraObservaciones"
        Me.fraObservaciones.Size = New System.Drawing.Size(403, 100)
        Me.fraObservaciones.TabIndex = 3
        Me.fraObservaciones.TabStop = False
        Me.fraObservaciones.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtObservaciones.Location = New System.Drawing.Point(3, 17)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(397, 80)
        Me.txtObservaciones.TabIndex = 0
        '
        'frmMotivoAnulacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 224)
        Me.Controls.Add(Me.fraObservaciones)
        Me.Controls.Add(Me.cboMotivoAnulacion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlBotones)
        Me.Name = "frmMotivoAnulacion"
        Me.Text = "Motivo Anulación"
        Me.pnlBotones.ResumeLayout(False)
        CType(Me.cboMotivoAnulacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraObservaciones.ResumeLayout(False)
        Me.fraObservaciones.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cboMotivoAnulacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents fraObservaciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
End Class
