<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdatostransporte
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
        Me.lblFormaEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDetalles = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCifTransp = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblConductor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDniConductor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMatricula = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRemolque = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFormaEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDescFormaEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbDetalles = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtCifTransp = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtConductor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDniConductor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtMatricula = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtRemolque = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.pnlBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFormaEnvio
        '
        Me.lblFormaEnvio.Location = New System.Drawing.Point(8, 15)
        Me.lblFormaEnvio.Name = "lblFormaEnvio"
        Me.lblFormaEnvio.Size = New System.Drawing.Size(86, 13)
        Me.lblFormaEnvio.Text = "F. Envío"
        '
        'lblDetalles
        '
        Me.lblDetalles.Location = New System.Drawing.Point(8, 42)
        Me.lblDetalles.Name = "lblDetalles"
        Me.lblDetalles.Size = New System.Drawing.Size(86, 13)
        Me.lblDetalles.Text = "Detalle"
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(8, 69)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(86, 13)
        Me.lblEmpresa.Text = "Empresa"
        '
        'lblCifTransp
        '
        Me.lblCifTransp.Location = New System.Drawing.Point(8, 96)
        Me.lblCifTransp.Name = "lblCifTransp"
        Me.lblCifTransp.Size = New System.Drawing.Size(86, 13)
        Me.lblCifTransp.Text = "Cif Transp."
        '
        'lblConductor
        '
        Me.lblConductor.Location = New System.Drawing.Point(8, 123)
        Me.lblConductor.Name = "lblConductor"
        Me.lblConductor.Size = New System.Drawing.Size(86, 13)
        Me.lblConductor.Text = "Conductor"
        '
        'lblDniConductor
        '
        Me.lblDniConductor.Location = New System.Drawing.Point(8, 150)
        Me.lblDniConductor.Name = "lblDniConductor"
        Me.lblDniConductor.Size = New System.Drawing.Size(86, 13)
        Me.lblDniConductor.Text = "Dni Conductor"
        '
        'lblMatricula
        '
        Me.lblMatricula.Location = New System.Drawing.Point(8, 177)
        Me.lblMatricula.Name = "lblMatricula"
        Me.lblMatricula.Size = New System.Drawing.Size(86, 13)
        Me.lblMatricula.Text = "Matrícula"
        '
        'lblRemolque
        '
        Me.lblRemolque.Location = New System.Drawing.Point(8, 204)
        Me.lblRemolque.Name = "lblRemolque"
        Me.lblRemolque.Size = New System.Drawing.Size(86, 13)
        Me.lblRemolque.Text = "Remolque"
        '
        'AdvFormaEnvio
        '
        Me.AdvFormaEnvio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFormaEnvio", Me.lblDescFormaEnvio)})
        Me.AdvFormaEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFormaEnvio.DisplayField = "IDFormaEnvio"
        Me.AdvFormaEnvio.EntityName = "FormaEnvio"
        Me.AdvFormaEnvio.Location = New System.Drawing.Point(100, 11)
        Me.AdvFormaEnvio.Name = "AdvFormaEnvio"
        Me.AdvFormaEnvio.PrimaryDataFields = "IDFormaEnvio"
        Me.AdvFormaEnvio.SecondaryDataFields = "IDFormaEnvio"
        Me.AdvFormaEnvio.Size = New System.Drawing.Size(90, 21)
        Me.AdvFormaEnvio.TabIndex = 0
        Me.AdvFormaEnvio.ViewName = "tbMaestroFormaEnvio"
        '
        'lblDescFormaEnvio
        '
        Me.lblDescFormaEnvio.Location = New System.Drawing.Point(196, 15)
        Me.lblDescFormaEnvio.Name = "lblDescFormaEnvio"
        Me.lblDescFormaEnvio.Size = New System.Drawing.Size(176, 13)
        '
        'cmbDetalles
        '
        Me.cmbDetalles.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.cmbDetalles.DisabledBackColor = System.Drawing.Color.White
        Me.cmbDetalles.Location = New System.Drawing.Point(100, 38)
        Me.cmbDetalles.Name = "cmbDetalles"
        Me.cmbDetalles.Size = New System.Drawing.Size(272, 21)
        Me.cmbDetalles.TabIndex = 1
        '
        'txtEmpresa
        '
        Me.txtEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.txtEmpresa.Location = New System.Drawing.Point(100, 65)
        Me.txtEmpresa.MaxLength = 100
        Me.txtEmpresa.Name = "txtEmpresa"
        Me.txtEmpresa.Size = New System.Drawing.Size(272, 21)
        Me.txtEmpresa.TabIndex = 2
        '
        'txtCifTransp
        '
        Me.txtCifTransp.DisabledBackColor = System.Drawing.Color.White
        Me.txtCifTransp.Location = New System.Drawing.Point(100, 92)
        Me.txtCifTransp.MaxLength = 25
        Me.txtCifTransp.Name = "txtCifTransp"
        Me.txtCifTransp.Size = New System.Drawing.Size(150, 21)
        Me.txtCifTransp.TabIndex = 3
        '
        'txtConductor
        '
        Me.txtConductor.DisabledBackColor = System.Drawing.Color.White
        Me.txtConductor.Location = New System.Drawing.Point(100, 119)
        Me.txtConductor.MaxLength = 100
        Me.txtConductor.Name = "txtConductor"
        Me.txtConductor.Size = New System.Drawing.Size(272, 21)
        Me.txtConductor.TabIndex = 4
        '
        'txtDniConductor
        '
        Me.txtDniConductor.DisabledBackColor = System.Drawing.Color.White
        Me.txtDniConductor.Location = New System.Drawing.Point(100, 146)
        Me.txtDniConductor.MaxLength = 25
        Me.txtDniConductor.Name = "txtDniConductor"
        Me.txtDniConductor.Size = New System.Drawing.Size(150, 21)
        Me.txtDniConductor.TabIndex = 5
        '
        'txtMatricula
        '
        Me.txtMatricula.DisabledBackColor = System.Drawing.Color.White
        Me.txtMatricula.Location = New System.Drawing.Point(100, 173)
        Me.txtMatricula.MaxLength = 25
        Me.txtMatricula.Name = "txtMatricula"
        Me.txtMatricula.Size = New System.Drawing.Size(150, 21)
        Me.txtMatricula.TabIndex = 6
        '
        'txtRemolque
        '
        Me.txtRemolque.DisabledBackColor = System.Drawing.Color.White
        Me.txtRemolque.Location = New System.Drawing.Point(100, 200)
        Me.txtRemolque.MaxLength = 25
        Me.txtRemolque.Name = "txtRemolque"
        Me.txtRemolque.Size = New System.Drawing.Size(150, 21)
        Me.txtRemolque.TabIndex = 7
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 232)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(384, 40)
        Me.pnlBotones.TabIndex = 20
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(84, 6)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(102, 28)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(198, 6)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(102, 28)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        '
        'frmdatostransporte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 272)
        Me.Controls.Add(Me.lblFormaEnvio)
        Me.Controls.Add(Me.lblDetalles)
        Me.Controls.Add(Me.lblEmpresa)
        Me.Controls.Add(Me.lblCifTransp)
        Me.Controls.Add(Me.lblConductor)
        Me.Controls.Add(Me.lblDniConductor)
        Me.Controls.Add(Me.lblMatricula)
        Me.Controls.Add(Me.lblRemolque)
        Me.Controls.Add(Me.AdvFormaEnvio)
        Me.Controls.Add(Me.lblDescFormaEnvio)
        Me.Controls.Add(Me.cmbDetalles)
        Me.Controls.Add(Me.txtEmpresa)
        Me.Controls.Add(Me.txtCifTransp)
        Me.Controls.Add(Me.txtConductor)
        Me.Controls.Add(Me.txtDniConductor)
        Me.Controls.Add(Me.txtMatricula)
        Me.Controls.Add(Me.txtRemolque)
        Me.Controls.Add(Me.pnlBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmdatostransporte"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Datos de Transporte"
        Me.pnlBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblFormaEnvio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDetalles As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCifTransp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblConductor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDniConductor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMatricula As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRemolque As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtCifTransp As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtConductor As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDniConductor As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtMatricula As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtRemolque As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents AdvFormaEnvio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDescFormaEnvio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbDetalles As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
End Class
