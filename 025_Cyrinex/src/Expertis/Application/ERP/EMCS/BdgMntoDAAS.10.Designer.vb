Option Compare Text


Namespace Expertis.Application.ERP.EMCS
Partial Public Class BdgMntoDAAS
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoDAAS))
        Dim cbxTipoDestino_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTipoGaranteIntra_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridDetallesTransporte_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        '
        'FrmCEELugarEntrega
        '
        Me.FrmCEELugarEntrega.Controls.Add(Me.TxtRazonSocial)
        Me.FrmCEELugarEntrega.Controls.Add(Me.LblSYNOLORLugarEntrega)
        Me.FrmCEELugarEntrega.Controls.Add(Me.TxtIDCAE)
        Me.FrmCEELugarEntrega.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCEELugarEntrega.Location = New System.Drawing.Point(0, 156)
        Me.FrmCEELugarEntrega.Name = "FrmCEELugarEntrega"
        Me.FrmCEELugarEntrega.Size = New System.Drawing.Size(756, 72)
        Me.FrmCEELugarEntrega.TabIndex = 1
        Me.FrmCEELugarEntrega.TabStop = False
        Me.FrmCEELugarEntrega.Text = "7. Lugar de Entrega"
        '
        'TxtPoblacion
        '
        Me.TryDataBinding(Me.TxtPoblacion, New System.Windows.Forms.Binding("Text", Me, "PoblacionLugarEntrega", True))
        Me.TxtPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtPoblacion.Location = New System.Drawing.Point(552, 40)
        Me.TxtPoblacion.Name = "TxtPoblacion"
        Me.TxtPoblacion.Size = New System.Drawing.Size(192, 21)
        Me.TxtPoblacion.TabIndex = 23
        '
        'LblPoblacion
        '
        Me.LblPoblacion.Location = New System.Drawing.Point(488, 44)
        Me.LblPoblacion.Name = "LblPoblacion"
        Me.LblPoblacion.Size = New System.Drawing.Size(65, 13)
        Me.LblPoblacion.TabIndex = 8
        Me.LblPoblacion.Text = "7f. Ciudad"
        Me.LblPoblacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCodigoPostal
        '
        Me.LblCodigoPostal.Location = New System.Drawing.Point(256, 44)
        Me.LblCodigoPostal.Name = "LblCodigoPostal"
        Me.LblCodigoPostal.Size = New System.Drawing.Size(107, 13)
        Me.LblCodigoPostal.TabIndex = 6
        Me.LblCodigoPostal.Text = "7e. Código Postal"
        Me.LblCodigoPostal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCodigoPostal
        '
        Me.TryDataBinding(Me.TxtCodigoPostal, New System.Windows.Forms.Binding("Text", Me, "CodPostalLugarEntrega", True))
        Me.TxtCodigoPostal.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodigoPostal.Location = New System.Drawing.Point(376, 40)
        Me.TxtCodigoPostal.Name = "TxtCodigoPostal"
        Me.TxtCodigoPostal.Size = New System.Drawing.Size(104, 21)
        Me.TxtCodigoPostal.TabIndex = 21
        '
        'LblDireccionLugarEntrega
        '
        Me.LblDireccionLugarEntrega.Location = New System.Drawing.Point(1, 44)
        Me.LblDireccionLugarEntrega.Name = "LblDireccionLugarEntrega"
        Me.LblDireccionLugarEntrega.Size = New System.Drawing.Size(81, 13)
        Me.LblDireccionLugarEntrega.TabIndex = 4
        Me.LblDireccionLugarEntrega.Text = "7c. Dirección"
        Me.LblDireccionLugarEntrega.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtIDDireccion
        '
        Me.TryDataBinding(Me.TxtIDDireccion, New System.Windows.Forms.Binding("Text", Me, "DireccionLugarEntrega", True))
        Me.TxtIDDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDDireccion.Location = New System.Drawing.Point(98, 40)
        Me.TxtIDDireccion.Name = "TxtIDDireccion"
        Me.TxtIDDireccion.Size = New System.Drawing.Size(152, 21)
        Me.TxtIDDireccion.TabIndex = 19
        '
        'LblRazonSocial
        '
        Me.LblRazonSocial.Location = New System.Drawing.Point(256, 20)
        Me.LblRazonSocial.Name = "LblRazonSocial"
        Me.LblRazonSocial.Size = New System.Drawing.Size(74, 13)
        Me.LblRazonSocial.TabIndex = 2
        Me.LblRazonSocial.Text = "7b. Nombre"
        Me.LblRazonSocial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtRazonSocial
        '
        Me.TryDataBinding(Me.TxtRazonSocial, New System.Windows.Forms.Binding("Text", Me, "RazonSocialLugarEntrega", True))
        Me.TxtRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRazonSocial.Location = New System.Drawing.Point(376, 16)
        Me.TxtRazonSocial.Name = "TxtRazonSocial"
        Me.TxtRazonSocial.Size = New System.Drawing.Size(368, 21)
        Me.TxtRazonSocial.TabIndex = 17
        '
        'LblSYNOLORLugarEntrega
        '
        Me.LblSYNOLORLugarEntrega.Location = New System.Drawing.Point(1, 20)
        Me.LblSYNOLORLugarEntrega.Name = "LblSYNOLORLugarEntrega"
        Me.LblSYNOLORLugarEntrega.Size = New System.Drawing.Size(53, 13)
        Me.LblSYNOLORLugarEntrega.TabIndex = 0
        Me.LblSYNOLORLugarEntrega.Text = "7a. SYNOLOR"
        Me.LblSYNOLORLugarEntrega.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtIDCAE
        '
        Me.TryDataBinding(Me.TxtIDCAE, New System.Windows.Forms.Binding("Text", Me, "IDCAELugarEntrega", True))
        Me.TxtIDCAE.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDCAE.Location = New System.Drawing.Point(98, 16)
        Me.TxtIDCAE.Name = "TxtIDCAE"
        Me.TxtIDCAE.Size = New System.Drawing.Size(152, 21)
        Me.TxtIDCAE.TabIndex = 15
        '
        'FrmCEEComplementarioDestinatario
        '
        Me.FrmCEEComplementarioDestinatario.Controls.Add(Me.lblEstadoMiembro)
        Me.FrmCEEComplementarioDestinatario.Controls.Add(Me.txtEstadoMiembro)
        Me.FrmCEEComplementarioDestinatario.Controls.Add(Me.lblNumeroCertificado)
        Me.FrmCEEComplementarioDestinatario.Controls.Add(Me.txtNumeroCertificado)
        Me.FrmCEEComplementarioDestinatario.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCEEComplementarioDestinatario.Location = New System.Drawing.Point(0, 106)
        Me.FrmCEEComplementarioDestinatario.Name = "FrmCEEComplementarioDestinatario"
        Me.FrmCEEComplementarioDestinatario.Size = New System.Drawing.Size(756, 50)
        Me.FrmCEEComplementarioDestinatario.TabIndex = 3
        Me.FrmCEEComplementarioDestinatario.TabStop = False
        Me.FrmCEEComplementarioDestinatario.Text = "6. Información Complementaria del Destinatario"
        '
        'lblEstadoMiembro
        '
        Me.lblEstadoMiembro.Location = New System.Drawing.Point(6, 24)
        Me.lblEstadoMiembro.Name = "lblEstadoMiembro"
        Me.lblEstadoMiembro.Size = New System.Drawing.Size(122, 13)
        Me.lblEstadoMiembro.TabIndex = 6
        Me.lblEstadoMiembro.Text = "6a. Estado miembro"
        Me.lblEstadoMiembro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEstadoMiembro
        '
        Me.TryDataBinding(Me.txtEstadoMiembro, New System.Windows.Forms.Binding("Text", Me, "EstadoMiembro", True))
        Me.txtEstadoMiembro.DisabledBackColor = System.Drawing.Color.White
        Me.txtEstadoMiembro.Location = New System.Drawing.Point(144, 20)
        Me.txtEstadoMiembro.Name = "txtEstadoMiembro"
        Me.txtEstadoMiembro.Size = New System.Drawing.Size(106, 21)
        Me.txtEstadoMiembro.TabIndex = 11
        '
        'lblNumeroCertificado
        '
        Me.lblNumeroCertificado.Location = New System.Drawing.Point(256, 24)
        Me.lblNumeroCertificado.Name = "lblNumeroCertificado"
        Me.lblNumeroCertificado.Size = New System.Drawing.Size(211, 13)
        Me.lblNumeroCertificado.TabIndex = 4
        Me.lblNumeroCertificado.Text = "6b. Nº de serie certificado exención"
        Me.lblNumeroCertificado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumeroCertificado
        '
        Me.TryDataBinding(Me.txtNumeroCertificado, New System.Windows.Forms.Binding("Text", Me, "NumeroCertificado", True))
        Me.txtNumeroCertificado.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroCertificado.Location = New System.Drawing.Point(476, 20)
        Me.txtNumeroCertificado.Name = "txtNumeroCertificado"
        Me.txtNumeroCertificado.Size = New System.Drawing.Size(77, 21)
        Me.txtNumeroCertificado.TabIndex = 13
        '
        'FrmCEEDestinatario
        '
        Me.FrmCEEDestinatario.Controls.Add(Me.cbxTipoDestino)
        Me.FrmCEEDestinatario.Controls.Add(Me.LblCodigoTipoDestino)
        Me.FrmCEEDestinatario.Controls.Add(Me.TxtPoblacionDestinatario)
        Me.FrmCEEDestinatario.Controls.Add(Me.LblPoblacionDestinatario)
        Me.FrmCEEDestinatario.Controls.Add(Me.TxtCodigoPostalDestinatario)
        Me.FrmCEEDestinatario.Controls.Add(Me.LblCodigoPostalDestinatario)
        Me.FrmCEEDestinatario.Controls.Add(Me.LblDireccionDestinatario)
        Me.FrmCEEDestinatario.Controls.Add(Me.TxtDireccionDestinatario)
        Me.FrmCEEDestinatario.Controls.Add(Me.TxtDestinatario)
        Me.FrmCEEDestinatario.Controls.Add(Me.LblDestDestinatario)
        Me.FrmCEEDestinatario.Controls.Add(Me.LblSYNOLORDestinatario)
        Me.FrmCEEDestinatario.Controls.Add(Me.txtSYNOLORDestinatario)
        Me.FrmCEEDestinatario.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCEEDestinatario.Location = New System.Drawing.Point(0, 0)
        Me.FrmCEEDestinatario.Name = "FrmCEEDestinatario"
        Me.FrmCEEDestinatario.Size = New System.Drawing.Size(756, 106)
        Me.FrmCEEDestinatario.TabIndex = 2
        Me.FrmCEEDestinatario.TabStop = False
        Me.FrmCEEDestinatario.Text = "5. Destinatario"
        '
        'cbxTipoDestino
        '
        Me.TryDataBinding(Me.cbxTipoDestino, New System.Windows.Forms.Binding("Value", Me, "CodigoTipoDestino", True))
        cbxTipoDestino_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoDestino_DesignTimeLayout.LayoutString")
        Me.cbxTipoDestino.DesignTimeLayout = cbxTipoDestino_DesignTimeLayout
        Me.cbxTipoDestino.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoDestino.DisplayMember = "Text"
        Me.cbxTipoDestino.Location = New System.Drawing.Point(98, 20)
        Me.cbxTipoDestino.Name = "cbxTipoDestino"
        Me.cbxTipoDestino.SelectedIndex = -1
        Me.cbxTipoDestino.SelectedItem = Nothing
        Me.cbxTipoDestino.Size = New System.Drawing.Size(152, 21)
        Me.cbxTipoDestino.TabIndex = 1
        '
        'LblCodigoTipoDestino
        '
        Me.LblCodigoTipoDestino.Location = New System.Drawing.Point(1, 20)
        Me.LblCodigoTipoDestino.Name = "LblCodigoTipoDestino"
        Me.LblCodigoTipoDestino.Size = New System.Drawing.Size(100, 13)
        Me.LblCodigoTipoDestino.TabIndex = 12
        Me.LblCodigoTipoDestino.Text = "1a. Tipo Destino"
        Me.LblCodigoTipoDestino.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPoblacionDestinatario
        '
        Me.TryDataBinding(Me.TxtPoblacionDestinatario, New System.Windows.Forms.Binding("Text", Me, "PoblacionDestinatario", True))
        Me.TxtPoblacionDestinatario.DisabledBackColor = System.Drawing.Color.White
        Me.TxtPoblacionDestinatario.Location = New System.Drawing.Point(552, 69)
        Me.TxtPoblacionDestinatario.Name = "TxtPoblacionDestinatario"
        Me.TxtPoblacionDestinatario.Size = New System.Drawing.Size(192, 21)
        Me.TxtPoblacionDestinatario.TabIndex = 9
        '
        'LblPoblacionDestinatario
        '
        Me.LblPoblacionDestinatario.Location = New System.Drawing.Point(488, 73)
        Me.LblPoblacionDestinatario.Name = "LblPoblacionDestinatario"
        Me.LblPoblacionDestinatario.Size = New System.Drawing.Size(65, 13)
        Me.LblPoblacionDestinatario.TabIndex = 10
        Me.LblPoblacionDestinatario.Text = "5f. Ciudad"
        '
        'TxtCodigoPostalDestinatario
        '
        Me.TryDataBinding(Me.TxtCodigoPostalDestinatario, New System.Windows.Forms.Binding("Text", Me, "CodPostalDestinatario", True))
        Me.TxtCodigoPostalDestinatario.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodigoPostalDestinatario.Location = New System.Drawing.Point(376, 69)
        Me.TxtCodigoPostalDestinatario.Name = "TxtCodigoPostalDestinatario"
        Me.TxtCodigoPostalDestinatario.Size = New System.Drawing.Size(104, 21)
        Me.TxtCodigoPostalDestinatario.TabIndex = 7
        '
        'LblCodigoPostalDestinatario
        '
        Me.LblCodigoPostalDestinatario.Location = New System.Drawing.Point(256, 73)
        Me.LblCodigoPostalDestinatario.Name = "LblCodigoPostalDestinatario"
        Me.LblCodigoPostalDestinatario.Size = New System.Drawing.Size(107, 13)
        Me.LblCodigoPostalDestinatario.TabIndex = 6
        Me.LblCodigoPostalDestinatario.Text = "5e. Código Postal"
        '
        'LblDireccionDestinatario
        '
        Me.LblDireccionDestinatario.Location = New System.Drawing.Point(1, 73)
        Me.LblDireccionDestinatario.Name = "LblDireccionDestinatario"
        Me.LblDireccionDestinatario.Size = New System.Drawing.Size(81, 13)
        Me.LblDireccionDestinatario.TabIndex = 4
        Me.LblDireccionDestinatario.Text = "5c. Dirección"
        Me.LblDireccionDestinatario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDireccionDestinatario
        '
        Me.TryDataBinding(Me.TxtDireccionDestinatario, New System.Windows.Forms.Binding("Text", Me, "DireccionDestinatario", True))
        Me.TxtDireccionDestinatario.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDireccionDestinatario.Location = New System.Drawing.Point(98, 69)
        Me.TxtDireccionDestinatario.Name = "TxtDireccionDestinatario"
        Me.TxtDireccionDestinatario.Size = New System.Drawing.Size(152, 21)
        Me.TxtDireccionDestinatario.TabIndex = 5
        '
        'TxtDestinatario
        '
        Me.TryDataBinding(Me.TxtDestinatario, New System.Windows.Forms.Binding("Text", Me, "Destinatario", True))
        Me.TxtDestinatario.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDestinatario.Location = New System.Drawing.Point(376, 45)
        Me.TxtDestinatario.Name = "TxtDestinatario"
        Me.TxtDestinatario.Size = New System.Drawing.Size(368, 21)
        Me.TxtDestinatario.TabIndex = 3
        '
        'LblDestDestinatario
        '
        Me.LblDestDestinatario.Location = New System.Drawing.Point(256, 49)
        Me.LblDestDestinatario.Name = "LblDestDestinatario"
        Me.LblDestDestinatario.Size = New System.Drawing.Size(74, 13)
        Me.LblDestDestinatario.TabIndex = 2
        Me.LblDestDestinatario.Text = "5b. Nombre"
        '
        'LblSYNOLORDestinatario
        '
        Me.LblSYNOLORDestinatario.Location = New System.Drawing.Point(1, 49)
        Me.LblSYNOLORDestinatario.Name = "LblSYNOLORDestinatario"
        Me.LblSYNOLORDestinatario.Size = New System.Drawing.Size(53, 13)
        Me.LblSYNOLORDestinatario.TabIndex = 0
        Me.LblSYNOLORDestinatario.Text = "5a. SYNOLOR"
        Me.LblSYNOLORDestinatario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSYNOLORDestinatario
        '
        Me.TryDataBinding(Me.txtSYNOLORDestinatario, New System.Windows.Forms.Binding("Text", Me, "SYNOLORDestinatario", True))
        Me.txtSYNOLORDestinatario.DisabledBackColor = System.Drawing.Color.White
        Me.txtSYNOLORDestinatario.Location = New System.Drawing.Point(98, 45)
        Me.txtSYNOLORDestinatario.Name = "txtSYNOLORDestinatario"
        Me.txtSYNOLORDestinatario.Size = New System.Drawing.Size(152, 21)
        Me.txtSYNOLORDestinatario.TabIndex = 2
        '
        'UiTbGarantia
        '
        Me.UiTbGarantia.Controls.Add(Me.FrmCEEOperadorGarante)
        Me.UiTbGarantia.Controls.Add(Me.FrmCEEGarantiaCirculacion)
        Me.UiTbGarantia.Key = "tbGarantia"
        Me.UiTbGarantia.Location = New System.Drawing.Point(1, 21)
        Me.UiTbGarantia.Name = "UiTbGarantia"
        Me.UiTbGarantia.Size = New System.Drawing.Size(756, 422)
        Me.UiTbGarantia.TabStop = True
        Me.UiTbGarantia.Text = "Garantía"
        '
        'FrmCEEOperadorGarante
        '
        Me.FrmCEEOperadorGarante.Controls.Add(Me.txtNumeroGarante)
        Me.FrmCEEOperadorGarante.Controls.Add(Me.lblNumGarante)
        Me.FrmCEEOperadorGarante.Controls.Add(Me.txtPoblacionGarante)
        Me.FrmCEEOperadorGarante.Controls.Add(Me.lblPoblacionGarante)
        Me.FrmCEEOperadorGarante.Controls.Add(Me.txtCPGarante)
        Me.FrmCEEOperadorGarante.Controls.Add(Me.lblCPGarante)
        Me.FrmCEEOperadorGarante.Controls.Add(Me.lblDireccionGarante)
        Me.FrmCEEOperadorGarante.Controls.Add(Me.txtDireccionGarante)
        Me.FrmCEEOperadorGarante.Controls.Add(Me.txtGarante)
        Me.FrmCEEOperadorGarante.Controls.Add(Me.lblGarante)
        Me.FrmCEEOperadorGarante.Controls.Add(Me.lblSYNOLORGarante)
        Me.FrmCEEOperadorGarante.Controls.Add(Me.txtSYNOLORGarante)
        Me.FrmCEEOperadorGarante.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCEEOperadorGarante.Location = New System.Drawing.Point(0, 57)
        Me.FrmCEEOperadorGarante.Name = "FrmCEEOperadorGarante"
        Me.FrmCEEOperadorGarante.Size = New System.Drawing.Size(756, 79)
        Me.FrmCEEOperadorGarante.TabIndex = 2
        Me.FrmCEEOperadorGarante.TabStop = False
        Me.FrmCEEOperadorGarante.Text = "12. Operador Garante"
        '
        'txtNumeroGarante
        '
        Me.TryDataBinding(Me.txtNumeroGarante, New System.Windows.Forms.Binding("Text", Me, "NumeroGarante", True))
        Me.txtNumeroGarante.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroGarante.Location = New System.Drawing.Point(370, 22)
        Me.txtNumeroGarante.Name = "txtNumeroGarante"
        Me.txtNumeroGarante.Size = New System.Drawing.Size(104, 21)
        Me.txtNumeroGarante.TabIndex = 16
        '
        'lblNumGarante
        '
        Me.lblNumGarante.Location = New System.Drawing.Point(257, 26)
        Me.lblNumGarante.Name = "lblNumGarante"
        Me.lblNumGarante.Size = New System.Drawing.Size(81, 13)
        Me.lblNumGarante.TabIndex = 21
        Me.lblNumGarante.Text = "12b. NIF/IVA"
        '
        'txtPoblacionGarante
        '
        Me.TryDataBinding(Me.txtPoblacionGarante, New System.Windows.Forms.Binding("Text", Me, "PoblacionGarante", True))
        Me.txtPoblacionGarante.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacionGarante.Location = New System.Drawing.Point(558, 46)
        Me.txtPoblacionGarante.Name = "txtPoblacionGarante"
        Me.txtPoblacionGarante.Size = New System.Drawing.Size(192, 21)
        Me.txtPoblacionGarante.TabIndex = 24
        '
        'lblPoblacionGarante
        '
        Me.lblPoblacionGarante.Location = New System.Drawing.Point(480, 50)
        Me.lblPoblacionGarante.Name = "lblPoblacionGarante"
        Me.lblPoblacionGarante.Size = New System.Drawing.Size(76, 13)
        Me.lblPoblacionGarante.TabIndex = 20
        Me.lblPoblacionGarante.Text = "12g. Ciudad"
        '
        'txtCPGarante
        '
        Me.TryDataBinding(Me.txtCPGarante, New System.Windows.Forms.Binding("Text", Me, "CodigoPostalDireccionGarante", True))
        Me.txtCPGarante.DisabledBackColor = System.Drawing.Color.White
        Me.txtCPGarante.Location = New System.Drawing.Point(370, 46)
        Me.txtCPGarante.Name = "txtCPGarante"
        Me.txtCPGarante.Size = New System.Drawing.Size(104, 21)
        Me.txtCPGarante.TabIndex = 22
        '
        'lblCPGarante
        '
        Me.lblCPGarante.Location = New System.Drawing.Point(257, 50)
        Me.lblCPGarante.Name = "lblCPGarante"
        Me.lblCPGarante.Size = New System.Drawing.Size(110, 13)
        Me.lblCPGarante.TabIndex = 17
        Me.lblCPGarante.Text = "12f. Código Postal"
        '
        'lblDireccionGarante
        '
        Me.lblDireccionGarante.Location = New System.Drawing.Point(7, 50)
        Me.lblDireccionGarante.Name = "lblDireccionGarante"
        Me.lblDireccionGarante.Size = New System.Drawing.Size(89, 13)
        Me.lblDireccionGarante.TabIndex = 15
        Me.lblDireccionGarante.Text = "12d. Dirección"
        Me.lblDireccionGarante.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDireccionGarante
        '
        Me.TryDataBinding(Me.txtDireccionGarante, New System.Windows.Forms.Binding("Text", Me, "DireccionGarante", True))
        Me.txtDireccionGarante.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccionGarante.Location = New System.Drawing.Point(113, 46)
        Me.txtDireccionGarante.Name = "txtDireccionGarante"
        Me.txtDireccionGarante.Size = New System.Drawing.Size(133, 21)
        Me.txtDireccionGarante.TabIndex = 20
        '
        'txtGarante
        '
        Me.TryDataBinding(Me.txtGarante, New System.Windows.Forms.Binding("Text", Me, "Garante", True))
        Me.txtGarante.DisabledBackColor = System.Drawing.Color.White
        Me.txtGarante.Location = New System.Drawing.Point(558, 22)
        Me.txtGarante.Name = "txtGarante"
        Me.txtGarante.Size = New System.Drawing.Size(192, 21)
        Me.txtGarante.TabIndex = 18
        '
        'lblGarante
        '
        Me.lblGarante.Location = New System.Drawing.Point(480, 26)
        Me.lblGarante.Name = "lblGarante"
        Me.lblGarante.Size = New System.Drawing.Size(80, 13)
        Me.lblGarante.TabIndex = 13
        Me.lblGarante.Text = "12c. Nombre"
        '
        'lblSYNOLORGarante
        '
        Me.lblSYNOLORGarante.Location = New System.Drawing.Point(7, 26)
        Me.lblSYNOLORGarante.Name = "lblSYNOLORGarante"
        Me.lblSYNOLORGarante.Size = New System.Drawing.Size(60, 13)
        Me.lblSYNOLORGarante.TabIndex = 11
        Me.lblSYNOLORGarante.Text = "12a. SYNOLOR"
        Me.lblSYNOLORGarante.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSYNOLORGarante
        '
        Me.TryDataBinding(Me.txtSYNOLORGarante, New System.Windows.Forms.Binding("Text", Me, "SYNOLORGarante", True))
        Me.txtSYNOLORGarante.DisabledBackColor = System.Drawing.Color.White
        Me.txtSYNOLORGarante.Location = New System.Drawing.Point(113, 22)
        Me.txtSYNOLORGarante.Name = "txtSYNOLORGarante"
        Me.txtSYNOLORGarante.Size = New System.Drawing.Size(133, 21)
        Me.txtSYNOLORGarante.TabIndex = 14
        '
        'FrmCEEGarantiaCirculacion
        '
        Me.FrmCEEGarantiaCirculacion.Controls.Add(Me.LblTipoGarante)
        Me.FrmCEEGarantiaCirculacion.Controls.Add(Me.cbxTipoGaranteIntra)
        Me.FrmCEEGarantiaCirculacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCEEGarantiaCirculacion.Location = New System.Drawing.Point(0, 0)
        Me.FrmCEEGarantiaCirculacion.Name = "FrmCEEGarantiaCirculacion"
        Me.FrmCEEGarantiaCirculacion.Size = New System.Drawing.Size(756, 57)
        Me.FrmCEEGarantiaCirculacion.TabIndex = 1
        Me.FrmCEEGarantiaCirculacion.TabStop = False
        Me.FrmCEEGarantiaCirculacion.Text = "11. Garantía de Circulación"
        '
        'LblTipoGarante
        '
        Me.LblTipoGarante.Location = New System.Drawing.Point(7, 24)
        Me.LblTipoGarante.Name = "LblTipoGarante"
        Me.LblTipoGarante.Size = New System.Drawing.Size(110, 13)
        Me.LblTipoGarante.TabIndex = 18
        Me.LblTipoGarante.Text = "11a. Tipo Garante"
        Me.LblTipoGarante.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxTipoGaranteIntra
        '
        Me.TryDataBinding(Me.cbxTipoGaranteIntra, New System.Windows.Forms.Binding("Value", Me, "TipoGarante", True))
        cbxTipoGaranteIntra_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoGaranteIntra_DesignTimeLayout.LayoutString")
        Me.cbxTipoGaranteIntra.DesignTimeLayout = cbxTipoGaranteIntra_DesignTimeLayout
        Me.cbxTipoGaranteIntra.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoGaranteIntra.DisplayMember = "DescCodigo"
        Me.cbxTipoGaranteIntra.Location = New System.Drawing.Point(138, 20)
        Me.cbxTipoGaranteIntra.Name = "cbxTipoGaranteIntra"
        Me.cbxTipoGaranteIntra.SelectedIndex = -1
        Me.cbxTipoGaranteIntra.SelectedItem = Nothing
        Me.cbxTipoGaranteIntra.Size = New System.Drawing.Size(216, 21)
        Me.cbxTipoGaranteIntra.TabIndex = 12
        Me.cbxTipoGaranteIntra.ValueMember = "IDCodigo"
        '
        'UiTbTransporte
        '
        Me.UiTbTransporte.Controls.Add(Me.FrmCEEDetallesTransporte)
        Me.UiTbTransporte.Controls.Add(Me.FrmCEEPrimerTransportista)
        Me.UiTbTransporte.Controls.Add(Me.FrmCEEOrganizadorTransporte)
        Me.UiTbTransporte.Controls.Add(Me.FrmCEETransporte)
        Me.UiTbTransporte.Key = "tbTransporte"
        Me.UiTbTransporte.Location = New System.Drawing.Point(1, 21)
        Me.UiTbTransporte.Name = "UiTbTransporte"
        Me.UiTbTransporte.Size = New System.Drawing.Size(756, 422)
        Me.UiTbTransporte.TabStop = True
        Me.UiTbTransporte.Text = "Transporte"
        '
        'FrmCEEDetallesTransporte
        '
        Me.FrmCEEDetallesTransporte.Controls.Add(Me.Panel1)
        Me.FrmCEEDetallesTransporte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmCEEDetallesTransporte.Location = New System.Drawing.Point(0, 239)
        Me.FrmCEEDetallesTransporte.Name = "FrmCEEDetallesTransporte"
        Me.FrmCEEDetallesTransporte.Size = New System.Drawing.Size(756, 183)
        Me.FrmCEEDetallesTransporte.TabIndex = 6
        Me.FrmCEEDetallesTransporte.TabStop = False
        Me.FrmCEEDetallesTransporte.Text = "16. Detalles del Transporte"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GridDetallesTransporte)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(750, 163)
        Me.Panel1.TabIndex = 24
        '
        'GridDetallesTransporte
        '
        Me.GridDetallesTransporte.ColumnAutoResize = True
        GridDetallesTransporte_DesignTimeLayout.LayoutString = resources.GetString("GridDetallesTransporte_DesignTimeLayout.LayoutString")
        Me.GridDetallesTransporte.DesignTimeLayout = GridDetallesTransporte_DesignTimeLayout
        Me.GridDetallesTransporte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDetallesTransporte.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridDetallesTransporte.EntityName = "BdgDAADetalleTransporte"
        Me.GridDetallesTransporte.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridDetallesTransporte.Location = New System.Drawing.Point(0, 0)
        Me.GridDetallesTransporte.Name = "GridDetallesTransporte"
        Me.GridDetallesTransporte.PrimaryDataFields = "IDDaa"
        Me.GridDetallesTransporte.SecondaryDataFields = "IDDaa"
        Me.GridDetallesTransporte.Size = New System.Drawing.Size(750, 163)
        Me.GridDetallesTransporte.TabIndex = 25
        Me.GridDetallesTransporte.ViewName = Nothing
        '
        'FrmCEEPrimerTransportista
        '
        Me.FrmCEEPrimerTransportista.Controls.Add(Me.txtPoblacionTransportista)
        Me.FrmCEEPrimerTransportista.Controls.Add(Me.lblPoblacionTransportista)
        Me.FrmCEEPrimerTransportista.Controls.Add(Me.txtCPTransportista)
        Me.FrmCEEPrimerTransportista.Controls.Add(Me.lblCPTransportista)
        Me.FrmCEEPrimerTransportista.Controls.Add(Me.lblDireccionTransportista)
        Me.FrmCEEPrimerTransportista.Controls.Add(Me.txtDireccionTransportista)
        Me.FrmCEEPrimerTransportista.Controls.Add(Me.txtTransportista)
        Me.FrmCEEPrimerTransportista.Controls.Add(Me.lblTransportista)
        Me.FrmCEEPrimerTransportista.Controls.Add(Me.lblNIFTransportista)
        Me.FrmCEEPrimerTransportista.Controls.Add(Me.txtNIFTransportista)
        Me.FrmCEEPrimerTransportista.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCEEPrimerTransportista.Location = New System.Drawing.Point(0, 150)
        Me.FrmCEEPrimerTransportista.Name = "FrmCEEPrimerTransportista"
        Me.FrmCEEPrimerTransportista.Size = New System.Drawing.Size(756, 89)
        Me.FrmCEEPrimerTransportista.TabIndex = 5
        Me.FrmCEEPrimerTransportista.TabStop = False
        Me.FrmCEEPrimerTransportista.Text = "15. Primer Transportista "
        '
        'txtPoblacionTransportista
        '
        Me.TryDataBinding(Me.txtPoblacionTransportista, New System.Windows.Forms.Binding("Text", Me, "PoblacionTransportista", True))
        Me.txtPoblacionTransportista.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacionTransportista.Location = New System.Drawing.Point(349, 65)
        Me.txtPoblacionTransportista.Name = "txtPoblacionTransportista"
        Me.txtPoblacionTransportista.Size = New System.Drawing.Size(395, 21)
        Me.txtPoblacionTransportista.TabIndex = 29
        '
        'lblPoblacionTransportista
        '
        Me.lblPoblacionTransportista.Location = New System.Drawing.Point(262, 69)
        Me.lblPoblacionTransportista.Name = "lblPoblacionTransportista"
        Me.lblPoblacionTransportista.Size = New System.Drawing.Size(72, 13)
        Me.lblPoblacionTransportista.TabIndex = 30
        Me.lblPoblacionTransportista.Text = "15f. Ciudad"
        '
        'txtCPTransportista
        '
        Me.TryDataBinding(Me.txtCPTransportista, New System.Windows.Forms.Binding("Text", Me, "CodigoPostalTransportista", True))
        Me.txtCPTransportista.DisabledBackColor = System.Drawing.Color.White
        Me.txtCPTransportista.Location = New System.Drawing.Point(143, 65)
        Me.txtCPTransportista.Name = "txtCPTransportista"
        Me.txtCPTransportista.Size = New System.Drawing.Size(106, 21)
        Me.txtCPTransportista.TabIndex = 28
        '
        'lblCPTransportista
        '
        Me.lblCPTransportista.Location = New System.Drawing.Point(12, 69)
        Me.lblCPTransportista.Name = "lblCPTransportista"
        Me.lblCPTransportista.Size = New System.Drawing.Size(114, 13)
        Me.lblCPTransportista.TabIndex = 27
        Me.lblCPTransportista.Text = "15e. Código Postal"
        '
        'lblDireccionTransportista
        '
        Me.lblDireccionTransportista.Location = New System.Drawing.Point(12, 45)
        Me.lblDireccionTransportista.Name = "lblDireccionTransportista"
        Me.lblDireccionTransportista.Size = New System.Drawing.Size(88, 13)
        Me.lblDireccionTransportista.TabIndex = 25
        Me.lblDireccionTransportista.Text = "15c. Dirección"
        Me.lblDireccionTransportista.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDireccionTransportista
        '
        Me.TryDataBinding(Me.txtDireccionTransportista, New System.Windows.Forms.Binding("Text", Me, "DireccionTransportista", True))
        Me.txtDireccionTransportista.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccionTransportista.Location = New System.Drawing.Point(143, 41)
        Me.txtDireccionTransportista.Name = "txtDireccionTransportista"
        Me.txtDireccionTransportista.Size = New System.Drawing.Size(601, 21)
        Me.txtDireccionTransportista.TabIndex = 26
        '
        'txtTransportista
        '
        Me.TryDataBinding(Me.txtTransportista, New System.Windows.Forms.Binding("Text", Me, "Transportista", True))
        Me.txtTransportista.DisabledBackColor = System.Drawing.Color.White
        Me.txtTransportista.Location = New System.Drawing.Point(349, 17)
        Me.txtTransportista.Name = "txtTransportista"
        Me.txtTransportista.Size = New System.Drawing.Size(395, 21)
        Me.txtTransportista.TabIndex = 24
        '
        'lblTransportista
        '
        Me.lblTransportista.Location = New System.Drawing.Point(262, 21)
        Me.lblTransportista.Name = "lblTransportista"
        Me.lblTransportista.Size = New System.Drawing.Size(81, 13)
        Me.lblTransportista.TabIndex = 23
        Me.lblTransportista.Text = "15b. Nombre"
        '
        'lblNIFTransportista
        '
        Me.lblNIFTransportista.Location = New System.Drawing.Point(12, 21)
        Me.lblNIFTransportista.Name = "lblNIFTransportista"
        Me.lblNIFTransportista.Size = New System.Drawing.Size(81, 13)
        Me.lblNIFTransportista.TabIndex = 21
        Me.lblNIFTransportista.Text = "15a. NIF/IVA"
        Me.lblNIFTransportista.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNIFTransportista
        '
        Me.TryDataBinding(Me.txtNIFTransportista, New System.Windows.Forms.Binding("Text", Me, "NIFTransportista", True))
        Me.txtNIFTransportista.DisabledBackColor = System.Drawing.Color.White
        Me.txtNIFTransportista.Location = New System.Drawing.Point(143, 17)
        Me.txtNIFTransportista.Name = "txtNIFTransportista"
        Me.txtNIFTransportista.Size = New System.Drawing.Size(106, 21)
        Me.txtNIFTransportista.TabIndex = 22
        '
        'FrmCEEOrganizadorTransporte
        '
        Me.FrmCEEOrganizadorTransporte.Controls.Add(Me.txtPoblacionResponsableTransporte)
        Me.FrmCEEOrganizadorTransporte.Controls.Add(Me.lblPoblacionResponsableTransporte)
        Me.FrmCEEOrganizadorTransporte.Controls.Add(Me.txtCPResponsableTransporte)
        Me.FrmCEEOrganizadorTransporte.Controls.Add(Me.lblCodPostalResponsableTransporte)
        Me.FrmCEEOrganizadorTransporte.Controls.Add(Me.lblDireccionResponsableTransporte)
        Me.FrmCEEOrganizadorTransporte.Controls.Add(Me.txtDireccionResponsableTransporte)
        Me.FrmCEEOrganizadorTransporte.Controls.Add(Me.txtResponsableTransporte)
        Me.FrmCEEOrganizadorTransporte.Controls.Add(Me.lblResponsableTransporte)
        Me.FrmCEEOrganizadorTransporte.Controls.Add(Me.lblNIFResponsableTransporte)
        Me.FrmCEEOrganizadorTransporte.Controls.Add(Me.txtNIFResponsableTransporte)
        Me.FrmCEEOrganizadorTransporte.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCEEOrganizadorTransporte.Location = New System.Drawing.Point(0, 61)
        Me.FrmCEEOrganizadorTransporte.Name = "FrmCEEOrganizadorTransporte"
        Me.FrmCEEOrganizadorTransporte.Size = New System.Drawing.Size(756, 89)
        Me.FrmCEEOrganizadorTransporte.TabIndex = 4
        Me.FrmCEEOrganizadorTransporte.TabStop = False
        Me.FrmCEEOrganizadorTransporte.Text = "14. Organizador del Transporte"
        '
        'txtPoblacionResponsableTransporte
        '
        Me.TryDataBinding(Me.txtPoblacionResponsableTransporte, New System.Windows.Forms.Binding("Text", Me, "PoblacionResponableTransporte", True))
        Me.txtPoblacionResponsableTransporte.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacionResponsableTransporte.Location = New System.Drawing.Point(349, 65)
        Me.txtPoblacionResponsableTransporte.Name = "txtPoblacionResponsableTransporte"
        Me.txtPoblacionResponsableTransporte.Size = New System.Drawing.Size(395, 21)
        Me.txtPoblacionResponsableTransporte.TabIndex = 19
        '
        'lblPoblacionResponsableTransporte
        '
        Me.lblPoblacionResponsableTransporte.Location = New System.Drawing.Point(262, 69)
        Me.lblPoblacionResponsableTransporte.Name = "lblPoblacionResponsableTransporte"
        Me.lblPoblacionResponsableTransporte.Size = New System.Drawing.Size(72, 13)
        Me.lblPoblacionResponsableTransporte.TabIndex = 20
        Me.lblPoblacionResponsableTransporte.Text = "14f. Ciudad"
        '
        'txtCPResponsableTransporte
        '
        Me.TryDataBinding(Me.txtCPResponsableTransporte, New System.Windows.Forms.Binding("Text", Me, "CodigoPostalResponableTransporte", True))
        Me.txtCPResponsableTransporte.DisabledBackColor = System.Drawing.Color.White
        Me.txtCPResponsableTransporte.Location = New System.Drawing.Point(143, 65)
        Me.txtCPResponsableTransporte.Name = "txtCPResponsableTransporte"
        Me.txtCPResponsableTransporte.Size = New System.Drawing.Size(106, 21)
        Me.txtCPResponsableTransporte.TabIndex = 18
        '
        'lblCodPostalResponsableTransporte
        '
        Me.lblCodPostalResponsableTransporte.Location = New System.Drawing.Point(12, 69)
        Me.lblCodPostalResponsableTransporte.Name = "lblCodPostalResponsableTransporte"
    End Sub


End Class
End Namespace
