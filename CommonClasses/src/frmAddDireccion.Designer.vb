<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddDireccion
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
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCif = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCifCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblRazonSocial = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCodPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCodPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDescPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTelefono = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblEmail = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtEmail = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.chkEnvio = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkFactura = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkGiro = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNObra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDescAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.pnlBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(12, 16)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(96, 13)
        Me.lblCliente.Text = "Cliente"
        '
        'txtIDCliente
        '
        Me.txtIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDCliente.Enabled = False
        Me.txtIDCliente.Location = New System.Drawing.Point(108, 12)
        Me.txtIDCliente.MaxLength = 25
        Me.txtIDCliente.Name = "txtIDCliente"
        Me.txtIDCliente.Size = New System.Drawing.Size(90, 21)
        Me.txtIDCliente.TabIndex = 0
        '
        'txtDescCliente
        '
        Me.txtDescCliente.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescCliente.Enabled = False
        Me.txtDescCliente.Location = New System.Drawing.Point(204, 12)
        Me.txtDescCliente.MaxLength = 300
        Me.txtDescCliente.Name = "txtDescCliente"
        Me.txtDescCliente.Size = New System.Drawing.Size(250, 21)
        Me.txtDescCliente.TabIndex = 1
        '
        'lblCif
        '
        Me.lblCif.Location = New System.Drawing.Point(12, 43)
        Me.lblCif.Name = "lblCif"
        Me.lblCif.Size = New System.Drawing.Size(96, 13)
        Me.lblCif.Text = "CIF"
        '
        'txtCifCliente
        '
        Me.txtCifCliente.DisabledBackColor = System.Drawing.Color.White
        Me.txtCifCliente.Enabled = False
        Me.txtCifCliente.Location = New System.Drawing.Point(108, 39)
        Me.txtCifCliente.MaxLength = 25
        Me.txtCifCliente.Name = "txtCifCliente"
        Me.txtCifCliente.Size = New System.Drawing.Size(120, 21)
        Me.txtCifCliente.TabIndex = 2
        '
        'lblRazonSocial
        '
        Me.lblRazonSocial.Location = New System.Drawing.Point(12, 70)
        Me.lblRazonSocial.Name = "lblRazonSocial"
        Me.lblRazonSocial.Size = New System.Drawing.Size(96, 13)
        Me.lblRazonSocial.Text = "Razón Social"
        '
        'txtRazonSocial
        '
        Me.txtRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.txtRazonSocial.Location = New System.Drawing.Point(108, 66)
        Me.txtRazonSocial.MaxLength = 300
        Me.txtRazonSocial.Name = "txtRazonSocial"
        Me.txtRazonSocial.Size = New System.Drawing.Size(346, 21)
        Me.txtRazonSocial.TabIndex = 3
        '
        'lblDireccion
        '
        Me.lblDireccion.Location = New System.Drawing.Point(12, 97)
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Size = New System.Drawing.Size(96, 13)
        Me.lblDireccion.Text = "Dirección"
        '
        'txtDireccion
        '
        Me.txtDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccion.Location = New System.Drawing.Point(108, 93)
        Me.txtDireccion.MaxLength = 300
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(346, 21)
        Me.txtDireccion.TabIndex = 4
        '
        'lblCodPostal
        '
        Me.lblCodPostal.Location = New System.Drawing.Point(12, 124)
        Me.lblCodPostal.Name = "lblCodPostal"
        Me.lblCodPostal.Size = New System.Drawing.Size(96, 13)
        Me.lblCodPostal.Text = "C. Postal"
        '
        'txtCodPostal
        '
        Me.txtCodPostal.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodPostal.Location = New System.Drawing.Point(108, 120)
        Me.txtCodPostal.MaxLength = 25
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodPostal.Size = New System.Drawing.Size(90, 21)
        Me.txtCodPostal.TabIndex = 5
        '
        'lblPoblacion
        '
        Me.lblPoblacion.Location = New System.Drawing.Point(12, 151)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(96, 13)
        Me.lblPoblacion.Text = "Población"
        '
        'txtPoblacion
        '
        Me.txtPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacion.Location = New System.Drawing.Point(108, 147)
        Me.txtPoblacion.MaxLength = 100
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Size = New System.Drawing.Size(346, 21)
        Me.txtPoblacion.TabIndex = 6
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(12, 178)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(96, 13)
        Me.lblProvincia.Text = "Provincia"
        '
        'txtProvincia
        '
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Location = New System.Drawing.Point(108, 174)
        Me.txtProvincia.MaxLength = 100
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(346, 21)
        Me.txtProvincia.TabIndex = 7
        '
        'lblPais
        '
        Me.lblPais.Location = New System.Drawing.Point(12, 205)
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Size = New System.Drawing.Size(96, 13)
        Me.lblPais.Text = "País"
        '
        'lblDescPais
        '
        Me.lblDescPais.Location = New System.Drawing.Point(204, 209)
        Me.lblDescPais.Name = "lblDescPais"
        Me.lblDescPais.Size = New System.Drawing.Size(250, 13)
        Me.lblDescPais.Text = ""
        '
        'AdvPais
        '
        Me.AdvPais.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescPais", Me.lblDescPais)})
        Me.AdvPais.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPais.DisplayField = "IDPais"
        Me.AdvPais.EntityName = "Pais"
        Me.AdvPais.Location = New System.Drawing.Point(108, 201)
        Me.AdvPais.Name = "AdvPais"
        Me.AdvPais.PrimaryDataFields = "IDPais"
        Me.AdvPais.SecondaryDataFields = "IDPais"
        Me.AdvPais.Size = New System.Drawing.Size(90, 21)
        Me.AdvPais.TabIndex = 8
        Me.AdvPais.ViewName = "tbMaestroPais"
        '
        'lblTelefono
        '
        Me.lblTelefono.Location = New System.Drawing.Point(12, 232)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(96, 13)
        Me.lblTelefono.Text = "Teléfono"
        '
        'txtTelefono
        '
        Me.txtTelefono.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefono.Location = New System.Drawing.Point(108, 228)
        Me.txtTelefono.MaxLength = 50
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(120, 21)
        Me.txtTelefono.TabIndex = 9
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(12, 259)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(96, 13)
        Me.lblEmail.Text = "E-mail"
        '
        'txtEmail
        '
        Me.txtEmail.DisabledBackColor = System.Drawing.Color.White
        Me.txtEmail.Location = New System.Drawing.Point(108, 255)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(346, 21)
        Me.txtEmail.TabIndex = 10
        '
        'chkEnvio
        '
        Me.chkEnvio.Location = New System.Drawing.Point(108, 284)
        Me.chkEnvio.Name = "chkEnvio"
        Me.chkEnvio.Size = New System.Drawing.Size(90, 20)
        Me.chkEnvio.TabIndex = 11
        Me.chkEnvio.Text = "Envío"
        '
        'chkFactura
        '
        Me.chkFactura.Location = New System.Drawing.Point(208, 284)
        Me.chkFactura.Name = "chkFactura"
        Me.chkFactura.Size = New System.Drawing.Size(90, 20)
        Me.chkFactura.TabIndex = 12
        Me.chkFactura.Text = "Factura"
        '
        'chkGiro
        '
        Me.chkGiro.Location = New System.Drawing.Point(308, 284)
        Me.chkGiro.Name = "chkGiro"
        Me.chkGiro.Size = New System.Drawing.Size(90, 20)
        Me.chkGiro.TabIndex = 13
        Me.chkGiro.Text = "Giro"
        '
        'lblObra
        '
        Me.lblObra.Location = New System.Drawing.Point(12, 316)
        Me.lblObra.Name = "lblObra"
        Me.lblObra.Size = New System.Drawing.Size(96, 13)
        Me.lblObra.Text = "Obra"
        '
        'txtNObra
        '
        Me.txtNObra.DisabledBackColor = System.Drawing.Color.White
        Me.txtNObra.Enabled = False
        Me.txtNObra.Location = New System.Drawing.Point(108, 312)
        Me.txtNObra.MaxLength = 25
        Me.txtNObra.Name = "txtNObra"
        Me.txtNObra.Size = New System.Drawing.Size(120, 21)
        Me.txtNObra.TabIndex = 14
        '
        'lblAlmacen
        '
        Me.lblAlmacen.Location = New System.Drawing.Point(12, 343)
        Me.lblAlmacen.Name = "lblAlmacen"
        Me.lblAlmacen.Size = New System.Drawing.Size(96, 13)
        Me.lblAlmacen.Text = "Almacén depósito"
        '
        'lblDescAlmacen
        '
        Me.lblDescAlmacen.Location = New System.Drawing.Point(204, 347)
        Me.lblDescAlmacen.Name = "lblDescAlmacen"
        Me.lblDescAlmacen.Size = New System.Drawing.Size(250, 13)
        Me.lblDescAlmacen.Text = ""
        '
        'AdvAlmacen
        '
        Me.AdvAlmacen.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescAlmacen", Me.lblDescAlmacen)})
        Me.AdvAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAlmacen.DisplayField = "IDAlmacen"
        Me.AdvAlmacen.EntityName = "Almacen"
        Me.AdvAlmacen.Location = New System.Drawing.Point(108, 339)
        Me.AdvAlmacen.Name = "AdvAlmacen"
        Me.AdvAlmacen.PrimaryDataFields = "IDAlmacen"
        Me.AdvAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.AdvAlmacen.Size = New System.Drawing.Size(90, 21)
        Me.AdvAlmacen.TabIndex = 15
        Me.AdvAlmacen.ViewName = "tbMaestroAlmacen"
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 372)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(470, 40)
        Me.pnlBotones.TabIndex = 30
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(128, 6)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(102, 28)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(240, 6)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(102, 28)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        '
        'frmAddDireccion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 412)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.txtIDCliente)
        Me.Controls.Add(Me.txtDescCliente)
        Me.Controls.Add(Me.lblCif)
        Me.Controls.Add(Me.txtCifCliente)
        Me.Controls.Add(Me.lblRazonSocial)
        Me.Controls.Add(Me.txtRazonSocial)
        Me.Controls.Add(Me.lblDireccion)
        Me.Controls.Add(Me.txtDireccion)
        Me.Controls.Add(Me.lblCodPostal)
        Me.Controls.Add(Me.txtCodPostal)
        Me.Controls.Add(Me.lblPoblacion)
        Me.Controls.Add(Me.txtPoblacion)
        Me.Controls.Add(Me.lblProvincia)
        Me.Controls.Add(Me.txtProvincia)
        Me.Controls.Add(Me.lblPais)
        Me.Controls.Add(Me.lblDescPais)
        Me.Controls.Add(Me.AdvPais)
        Me.Controls.Add(Me.lblTelefono)
        Me.Controls.Add(Me.txtTelefono)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.chkEnvio)
        Me.Controls.Add(Me.chkFactura)
        Me.Controls.Add(Me.chkGiro)
        Me.Controls.Add(Me.lblObra)
        Me.Controls.Add(Me.txtNObra)
        Me.Controls.Add(Me.lblAlmacen)
        Me.Controls.Add(Me.lblDescAlmacen)
        Me.Controls.Add(Me.AdvAlmacen)
        Me.Controls.Add(Me.pnlBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddDireccion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nueva Dirección"
        Me.pnlBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCif As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCifCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblRazonSocial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtRazonSocial As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDireccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCodPostal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCodPostal As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPais As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDescPais As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTelefono As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTelefono As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblEmail As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtEmail As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents chkEnvio As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkFactura As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkGiro As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNObra As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDescAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
End Class
