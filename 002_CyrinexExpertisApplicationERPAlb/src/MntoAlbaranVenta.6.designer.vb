Partial Public Class MntoAlbaranVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoAlbaranVenta))
        Dim GridEXLayout25 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        '
        'LblNumContenedores
        '
        Me.LblNumContenedores.Location = New System.Drawing.Point(4, 144)
        Me.LblNumContenedores.Name = "LblNumContenedores"
        Me.LblNumContenedores.Size = New System.Drawing.Size(105, 13)
        Me.LblNumContenedores.TabIndex = 0
        Me.LblNumContenedores.Tag = ""
        Me.LblNumContenedores.Text = "Nº Contenedores"
        '
        'LblPesoNetoManual
        '
        Me.LblPesoNetoManual.Location = New System.Drawing.Point(4, 93)
        Me.LblPesoNetoManual.Name = "LblPesoNetoManual"
        Me.LblPesoNetoManual.Size = New System.Drawing.Size(94, 13)
        Me.LblPesoNetoManual.TabIndex = 28
        Me.LblPesoNetoManual.Tag = ""
        Me.LblPesoNetoManual.Text = "Peso N. Manual"
        '
        'NtbPesoNetoManual
        '
        Me.TryDataBinding(Me.NtbPesoNetoManual, New System.Windows.Forms.Binding("Value", Me, "PesoNetoManual", True))
        Me.NtbPesoNetoManual.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPesoNetoManual.Location = New System.Drawing.Point(110, 89)
        Me.NtbPesoNetoManual.Name = "NtbPesoNetoManual"
        Me.NtbPesoNetoManual.Size = New System.Drawing.Size(81, 21)
        Me.NtbPesoNetoManual.TabIndex = 14
        '
        'TxtNumBultos
        '
        Me.TryDataBinding(Me.TxtNumBultos, New System.Windows.Forms.Binding("Text", Me, "NBultos", True))
        Me.TxtNumBultos.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNumBultos.Location = New System.Drawing.Point(110, 115)
        Me.TxtNumBultos.Name = "TxtNumBultos"
        Me.TxtNumBultos.Size = New System.Drawing.Size(81, 21)
        Me.TxtNumBultos.TabIndex = 15
        Me.TxtNumBultos.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'LblNumBultos
        '
        Me.LblNumBultos.Location = New System.Drawing.Point(4, 119)
        Me.LblNumBultos.Name = "LblNumBultos"
        Me.LblNumBultos.Size = New System.Drawing.Size(60, 13)
        Me.LblNumBultos.TabIndex = 21
        Me.LblNumBultos.Tag = ""
        Me.LblNumBultos.Text = "Nº Bultos"
        '
        'LblPesoManual
        '
        Me.LblPesoManual.Location = New System.Drawing.Point(4, 43)
        Me.LblPesoManual.Name = "LblPesoManual"
        Me.LblPesoManual.Size = New System.Drawing.Size(94, 13)
        Me.LblPesoManual.TabIndex = 27
        Me.LblPesoManual.Tag = ""
        Me.LblPesoManual.Text = "Peso B. Manual"
        '
        'NtbPesoBrutoManual
        '
        Me.TryDataBinding(Me.NtbPesoBrutoManual, New System.Windows.Forms.Binding("Value", Me, "PesoBrutoManual", True))
        Me.NtbPesoBrutoManual.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPesoBrutoManual.Location = New System.Drawing.Point(110, 39)
        Me.NtbPesoBrutoManual.Name = "NtbPesoBrutoManual"
        Me.NtbPesoBrutoManual.Size = New System.Drawing.Size(81, 21)
        Me.NtbPesoBrutoManual.TabIndex = 12
        '
        'LblPesoNeto
        '
        Me.LblPesoNeto.Location = New System.Drawing.Point(4, 68)
        Me.LblPesoNeto.Name = "LblPesoNeto"
        Me.LblPesoNeto.Size = New System.Drawing.Size(64, 13)
        Me.LblPesoNeto.TabIndex = 0
        Me.LblPesoNeto.Tag = "IdRec=4440;"
        Me.LblPesoNeto.Text = "Peso Neto"
        '
        'NtbPesoNeto
        '
        Me.TryDataBinding(Me.NtbPesoNeto, New System.Windows.Forms.Binding("Value", Me, "PesoNeto", True))
        Me.NtbPesoNeto.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPesoNeto.Enabled = False
        Me.NtbPesoNeto.Location = New System.Drawing.Point(110, 64)
        Me.NtbPesoNeto.Name = "NtbPesoNeto"
        Me.NtbPesoNeto.Size = New System.Drawing.Size(81, 21)
        Me.NtbPesoNeto.TabIndex = 13
        '
        'LblPesoBruto
        '
        Me.LblPesoBruto.Location = New System.Drawing.Point(4, 19)
        Me.LblPesoBruto.Name = "LblPesoBruto"
        Me.LblPesoBruto.Size = New System.Drawing.Size(69, 13)
        Me.LblPesoBruto.TabIndex = 25
        Me.LblPesoBruto.Tag = "IdRec=4441;"
        Me.LblPesoBruto.Text = "Peso Bruto"
        '
        'NtbPesoBruto
        '
        Me.TryDataBinding(Me.NtbPesoBruto, New System.Windows.Forms.Binding("Value", Me, "PesoBruto", True))
        Me.NtbPesoBruto.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPesoBruto.Enabled = False
        Me.NtbPesoBruto.Location = New System.Drawing.Point(110, 15)
        Me.NtbPesoBruto.Name = "NtbPesoBruto"
        Me.NtbPesoBruto.Size = New System.Drawing.Size(81, 21)
        Me.NtbPesoBruto.TabIndex = 11
        '
        'FraCondEnvio
        '
        Me.FraCondEnvio.Controls.Add(Me.TxtPrecinto)
        Me.FraCondEnvio.Controls.Add(Me.LblPrecinto)
        Me.FraCondEnvio.Controls.Add(Me.TxtNContenedor)
        Me.FraCondEnvio.Controls.Add(Me.LblNContenedor)
        Me.FraCondEnvio.Controls.Add(Me.txtCifTransp)
        Me.FraCondEnvio.Controls.Add(Me.lblCifTransp)
        Me.FraCondEnvio.Controls.Add(Me.txtEmpresa)
        Me.FraCondEnvio.Controls.Add(Me.lblEmpresa)
        Me.FraCondEnvio.Controls.Add(Me.cmbDetalles)
        Me.FraCondEnvio.Controls.Add(Me.txtMatricula)
        Me.FraCondEnvio.Controls.Add(Me.lblMatricula)
        Me.FraCondEnvio.Controls.Add(Me.txtDniConductor)
        Me.FraCondEnvio.Controls.Add(Me.lblDniConducror)
        Me.FraCondEnvio.Controls.Add(Me.txtConductor)
        Me.FraCondEnvio.Controls.Add(Me.lblConductor)
        Me.FraCondEnvio.Controls.Add(Me.lblPuertoAeropuerto)
        Me.FraCondEnvio.Controls.Add(Me.txtPuertoAeropuerto)
        Me.FraCondEnvio.Controls.Add(Me.LblAlmacen)
        Me.FraCondEnvio.Controls.Add(Me.TxtAlmacen)
        Me.FraCondEnvio.Controls.Add(Me.AdvAlmacenDeposito)
        Me.FraCondEnvio.Controls.Add(Me.ULblAlmacenDeposito)
        Me.FraCondEnvio.Controls.Add(Me.LblAlmacenDeposito)
        Me.FraCondEnvio.Controls.Add(Me.LblRemolque)
        Me.FraCondEnvio.Controls.Add(Me.TxtRemolque)
        Me.FraCondEnvio.Controls.Add(Me.LblModoTransporte)
        Me.FraCondEnvio.Controls.Add(Me.ULblModoTransporte)
        Me.FraCondEnvio.Controls.Add(Me.AdvModoTransporte)
        Me.FraCondEnvio.Controls.Add(Me.LblFormaEnvio)
        Me.FraCondEnvio.Controls.Add(Me.ULblFormaEnvio)
        Me.FraCondEnvio.Controls.Add(Me.AdvFormaEnvio)
        Me.FraCondEnvio.Controls.Add(Me.LblCondicionEnvio)
        Me.FraCondEnvio.Controls.Add(Me.ULblCondicionEnvio)
        Me.FraCondEnvio.Controls.Add(Me.AdvCondicionEnvio)
        Me.FraCondEnvio.Location = New System.Drawing.Point(0, 0)
        Me.FraCondEnvio.Name = "FraCondEnvio"
        Me.FraCondEnvio.Size = New System.Drawing.Size(671, 194)
        Me.FraCondEnvio.TabIndex = 0
        Me.FraCondEnvio.TabStop = False
        Me.FraCondEnvio.Tag = ""
        Me.FraCondEnvio.Text = "Condiciones de Envío"
        '
        'TxtPrecinto
        '
        Me.TryDataBinding(Me.TxtPrecinto, New System.Windows.Forms.Binding("Text", Me, "Precinto", True))
        Me.TxtPrecinto.DisabledBackColor = System.Drawing.Color.White
        Me.TxtPrecinto.Location = New System.Drawing.Point(402, 139)
        Me.TxtPrecinto.Name = "TxtPrecinto"
        Me.TxtPrecinto.Size = New System.Drawing.Size(97, 21)
        Me.TxtPrecinto.TabIndex = 11
        '
        'LblPrecinto
        '
        Me.LblPrecinto.Location = New System.Drawing.Point(311, 144)
        Me.LblPrecinto.Name = "LblPrecinto"
        Me.LblPrecinto.Size = New System.Drawing.Size(53, 13)
        Me.LblPrecinto.TabIndex = 191
        Me.LblPrecinto.Text = "Precinto"
        '
        'TxtNContenedor
        '
        Me.TryDataBinding(Me.TxtNContenedor, New System.Windows.Forms.Binding("Text", Me, "NContenedor", True))
        Me.TxtNContenedor.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNContenedor.Location = New System.Drawing.Point(96, 139)
        Me.TxtNContenedor.Name = "TxtNContenedor"
        Me.TxtNContenedor.Size = New System.Drawing.Size(215, 21)
        Me.TxtNContenedor.TabIndex = 10
        '
        'LblNContenedor
        '
        Me.LblNContenedor.Location = New System.Drawing.Point(5, 144)
        Me.LblNContenedor.Name = "LblNContenedor"
        Me.LblNContenedor.Size = New System.Drawing.Size(74, 13)
        Me.LblNContenedor.TabIndex = 189
        Me.LblNContenedor.Text = "Contenedor"
        '
        'txtCifTransp
        '
        Me.TryDataBinding(Me.txtCifTransp, New System.Windows.Forms.Binding("Text", Me, "CifTransportista", True))
        Me.txtCifTransp.DisabledBackColor = System.Drawing.Color.White
        Me.txtCifTransp.Location = New System.Drawing.Point(402, 92)
        Me.txtCifTransp.Name = "txtCifTransp"
        Me.txtCifTransp.Size = New System.Drawing.Size(97, 21)
        Me.txtCifTransp.TabIndex = 5
        '
        'lblCifTransp
        '
        Me.lblCifTransp.Location = New System.Drawing.Point(311, 97)
        Me.lblCifTransp.Name = "lblCifTransp"
        Me.lblCifTransp.Size = New System.Drawing.Size(64, 13)
        Me.lblCifTransp.TabIndex = 187
        Me.lblCifTransp.Text = "Cif Tansp."
        '
        'txtEmpresa
        '
        Me.TryDataBinding(Me.txtEmpresa, New System.Windows.Forms.Binding("Text", Me, "EmpresaTransp", True))
        Me.txtEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.txtEmpresa.Location = New System.Drawing.Point(96, 92)
        Me.txtEmpresa.Name = "txtEmpresa"
        Me.txtEmpresa.Size = New System.Drawing.Size(215, 21)
        Me.txtEmpresa.TabIndex = 4
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(5, 97)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 185
        Me.lblEmpresa.Text = "Empresa"
        '
        'cmbDetalles
        '
        GridEXLayout25.LayoutString = resources.GetString("cmbDetalles_DesignTimeLayout.LayoutString")
        Me.cmbDetalles.DesignTimeLayout = GridEXLayout25
        Me.cmbDetalles.DisabledBackColor = System.Drawing.Color.White
        Me.cmbDetalles.EntityName = "FormaEnvioDetalle"
        Me.cmbDetalles.Location = New System.Drawing.Point(189, 66)
        Me.cmbDetalles.MaximumSize = New System.Drawing.Size(19, 21)
        Me.cmbDetalles.Name = "cmbDetalles"
        Me.cmbDetalles.PrimaryDataFields = "IDFormaEnvioDetalle"
        Me.cmbDetalles.SecondaryDataFields = "IDFormaEnvioDetalle"
        Me.cmbDetalles.SelectedIndex = -1
        Me.cmbDetalles.SelectedItem = Nothing
        Me.cmbDetalles.Size = New System.Drawing.Size(19, 21)
        Me.cmbDetalles.TabIndex = 40
        '
        'txtMatricula
        '
        Me.TryDataBinding(Me.txtMatricula, New System.Windows.Forms.Binding("Text", Me, "Matricula", True))
        Me.txtMatricula.DisabledBackColor = System.Drawing.Color.White
        Me.txtMatricula.Location = New System.Drawing.Point(573, 92)
        Me.txtMatricula.Name = "txtMatricula"
        Me.txtMatricula.Size = New System.Drawing.Size(92, 21)
        Me.txtMatricula.TabIndex = 6
        '
        'lblMatricula
        '
        Me.lblMatricula.Location = New System.Drawing.Point(503, 97)
        Me.lblMatricula.Name = "lblMatricula"
        Me.lblMatricula.Size = New System.Drawing.Size(58, 13)
        Me.lblMatricula.TabIndex = 181
        Me.lblMatricula.Text = "Matrícula"
        '
        'txtDniConductor
        '
        Me.TryDataBinding(Me.txtDniConductor, New System.Windows.Forms.Binding("Text", Me, "DNIConductor", True))
        Me.txtDniConductor.DisabledBackColor = System.Drawing.Color.White
        Me.txtDniConductor.Location = New System.Drawing.Point(402, 115)
        Me.txtDniConductor.Name = "txtDniConductor"
        Me.txtDniConductor.Size = New System.Drawing.Size(97, 21)
        Me.txtDniConductor.TabIndex = 8
        '
        'lblDniConducror
        '
        Me.lblDniConducror.Location = New System.Drawing.Point(311, 120)
        Me.lblDniConducror.Name = "lblDniConducror"
        Me.lblDniConducror.Size = New System.Drawing.Size(89, 13)
        Me.lblDniConducror.TabIndex = 171
        Me.lblDniConducror.Text = "Dni Conductor"
        '
        'txtConductor
        '
        Me.TryDataBinding(Me.txtConductor, New System.Windows.Forms.Binding("Text", Me, "Conductor", True))
        Me.txtConductor.DisabledBackColor = System.Drawing.Color.White
        Me.txtConductor.Location = New System.Drawing.Point(96, 115)
        Me.txtConductor.Name = "txtConductor"
        Me.txtConductor.Size = New System.Drawing.Size(215, 21)
        Me.txtConductor.TabIndex = 7
        '
        'lblConductor
        '
        Me.lblConductor.Location = New System.Drawing.Point(5, 120)
        Me.lblConductor.Name = "lblConductor"
        Me.lblConductor.Size = New System.Drawing.Size(66, 13)
        Me.lblConductor.TabIndex = 169
        Me.lblConductor.Text = "Conductor"
        '
        'lblPuertoAeropuerto
        '
        Me.lblPuertoAeropuerto.Location = New System.Drawing.Point(483, 20)
        Me.lblPuertoAeropuerto.Name = "lblPuertoAeropuerto"
        Me.lblPuertoAeropuerto.Size = New System.Drawing.Size(113, 13)
        Me.lblPuertoAeropuerto.TabIndex = 168
        Me.lblPuertoAeropuerto.Tag = "IdRec=4408;"
        Me.lblPuertoAeropuerto.Text = "Puerto/Aeropuerto"
        Me.lblPuertoAeropuerto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPuertoAeropuerto
        '
        Me.TryDataBinding(Me.txtPuertoAeropuerto, New System.Windows.Forms.Binding("Text", Me, "PuertoAeropuerto", True))
        Me.txtPuertoAeropuerto.DisabledBackColor = System.Drawing.Color.White
        Me.txtPuertoAeropuerto.Location = New System.Drawing.Point(602, 16)
        Me.txtPuertoAeropuerto.MaxLength = 4
        Me.txtPuertoAeropuerto.Name = "txtPuertoAeropuerto"
        Me.txtPuertoAeropuerto.Size = New System.Drawing.Size(59, 21)
        Me.txtPuertoAeropuerto.TabIndex = 10
        '
        'LblAlmacen
        '
        Me.LblAlmacen.Location = New System.Drawing.Point(502, 167)
        Me.LblAlmacen.Name = "LblAlmacen"
        Me.LblAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.LblAlmacen.TabIndex = 166
        Me.LblAlmacen.Tag = "IdRec=4408;"
        Me.LblAlmacen.Text = "Almacén"
        Me.LblAlmacen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblAlmacen.Visible = False
        '
        'TxtAlmacen
        '
        Me.TxtAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.TxtAlmacen.Location = New System.Drawing.Point(572, 162)
        Me.TxtAlmacen.Name = "TxtAlmacen"
        Me.TxtAlmacen.Size = New System.Drawing.Size(92, 21)
        Me.TxtAlmacen.TabIndex = 13
        Me.TxtAlmacen.Visible = False
        '
        'AdvAlmacenDeposito
        '
        Me.TryDataBinding(Me.AdvAlmacenDeposito, New System.Windows.Forms.Binding("Text", Me, "IDAlmacenDeposito", True))
        Me.AdvAlmacenDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAlmacenDeposito.EntityName = "Almacen"
        Me.AdvAlmacenDeposito.Location = New System.Drawing.Point(95, 162)
        Me.AdvAlmacenDeposito.Name = "AdvAlmacenDeposito"
        Me.AdvAlmacenDeposito.PrimaryDataFields = "IDAlmacenDeposito"
        Me.AdvAlmacenDeposito.SecondaryDataFields = "IDAlmacen"
        Me.AdvAlmacenDeposito.Size = New System.Drawing.Size(88, 23)
        Me.AdvAlmacenDeposito.TabIndex = 12
        Me.AdvAlmacenDeposito.ViewName = "tbMaestroAlmacen"
        Me.AdvAlmacenDeposito.Visible = False
        '
        'ULblAlmacenDeposito
        '
        Me.TryDataBinding(Me.ULblAlmacenDeposito, New System.Windows.Forms.Binding("Text", Me.AdvAlmacenDeposito, "DescAlmacen", True))
        Me.ULblAlmacenDeposito.Location = New System.Drawing.Point(187, 162)
        Me.ULblAlmacenDeposito.Name = "ULblAlmacenDeposito"
        Me.ULblAlmacenDeposito.Size = New System.Drawing.Size(311, 21)
        Me.ULblAlmacenDeposito.TabIndex = 135
        Me.ULblAlmacenDeposito.Visible = False
        '
        'LblAlmacenDeposito
        '
        Me.LblAlmacenDeposito.Location = New System.Drawing.Point(4, 168)
        Me.LblAlmacenDeposito.Name = "LblAlmacenDeposito"
        Me.LblAlmacenDeposito.Size = New System.Drawing.Size(57, 13)
        Me.LblAlmacenDeposito.TabIndex = 133
        Me.LblAlmacenDeposito.Text = "Depósito"
        Me.LblAlmacenDeposito.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblAlmacenDeposito.Visible = False
        '
        'LblRemolque
        '
        Me.LblRemolque.Location = New System.Drawing.Point(503, 120)
        Me.LblRemolque.Name = "LblRemolque"
        Me.LblRemolque.Size = New System.Drawing.Size(64, 13)
        Me.LblRemolque.TabIndex = 42
        Me.LblRemolque.Tag = "IdRec=8935;"
        Me.LblRemolque.Text = "Remolque"
        '
        'TxtRemolque
        '
        Me.TryDataBinding(Me.TxtRemolque, New System.Windows.Forms.Binding("Text", Me, "Remolque", True))
        Me.TxtRemolque.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRemolque.Location = New System.Drawing.Point(573, 115)
        Me.TxtRemolque.Name = "TxtRemolque"
        Me.TxtRemolque.Size = New System.Drawing.Size(92, 21)
        Me.TxtRemolque.TabIndex = 9
        '
        'LblModoTransporte
        '
        Me.LblModoTransporte.Location = New System.Drawing.Point(5, 18)
        Me.LblModoTransporte.Name = "LblModoTransporte"
        Me.LblModoTransporte.Size = New System.Drawing.Size(85, 13)
        Me.LblModoTransporte.TabIndex = 0
        Me.LblModoTransporte.Tag = ""
        Me.LblModoTransporte.Text = "M. Transporte"
        '
        'ULblModoTransporte
        '
        Me.TryDataBinding(Me.ULblModoTransporte, New System.Windows.Forms.Binding("Text", Me.AdvModoTransporte, "DescModoTransporte", True))
        Me.ULblModoTransporte.Location = New System.Drawing.Point(188, 16)
        Me.ULblModoTransporte.Name = "ULblModoTransporte"
        Me.ULblModoTransporte.Size = New System.Drawing.Size(280, 21)
        Me.ULblModoTransporte.TabIndex = 1
        '
        'AdvModoTransporte
        '
        Me.AdvModoTransporte.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescModoTransporte", Me.ULblModoTransporte)})
        Me.TryDataBinding(Me.AdvModoTransporte, New System.Windows.Forms.Binding("Text", Me, "IDModoTransporte", True))
        Me.AdvModoTransporte.DisabledBackColor = System.Drawing.Color.White
        Me.AdvModoTransporte.DisplayField = "IDModoTransporte"
        Me.AdvModoTransporte.EntityName = "ModoTrasporte"
        Me.AdvModoTransporte.Location = New System.Drawing.Point(96, 14)
        Me.AdvModoTransporte.Name = "AdvModoTransporte"
        Me.AdvModoTransporte.PrimaryDataFields = "IDModoTransporte"
        Me.AdvModoTransporte.SecondaryDataFields = "IDModoTransporte"
        Me.AdvModoTransporte.Size = New System.Drawing.Size(88, 23)
        Me.AdvModoTransporte.TabIndex = 1
        Me.AdvModoTransporte.ViewName = "tbMaestroModoTrasporte"
        '
        'LblFormaEnvio
        '
        Me.LblFormaEnvio.Location = New System.Drawing.Point(5, 71)
        Me.LblFormaEnvio.Name = "LblFormaEnvio"
        Me.LblFormaEnvio.Size = New System.Drawing.Size(50, 13)
        Me.LblFormaEnvio.TabIndex = 15
        Me.LblFormaEnvio.Tag = "IdRec=4404;"
        Me.LblFormaEnvio.Text = "F. Envío"
        '
        'ULblFormaEnvio
        '
        Me.TryDataBinding(Me.ULblFormaEnvio, New System.Windows.Forms.Binding("Text", Me.AdvFormaEnvio, "DescFormaEnvio", True))
        Me.ULblFormaEnvio.Location = New System.Drawing.Point(214, 68)
        Me.ULblFormaEnvio.Name = "ULblFormaEnvio"
        Me.ULblFormaEnvio.Size = New System.Drawing.Size(259, 21)
        Me.ULblFormaEnvio.TabIndex = 16
        '
        'AdvFormaEnvio
        '
        Me.AdvFormaEnvio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFormaEnvio", Me.ULblFormaEnvio)})
        Me.TryDataBinding(Me.AdvFormaEnvio, New System.Windows.Forms.Binding("Text", Me, "IDFormaEnvio", True))
        Me.AdvFormaEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFormaEnvio.DisplayField = "IDFormaEnvio"
        Me.AdvFormaEnvio.EntityName = "FormaEnvio"
        Me.AdvFormaEnvio.Location = New System.Drawing.Point(96, 66)
        Me.AdvFormaEnvio.Name = "AdvFormaEnvio"
        Me.AdvFormaEnvio.PrimaryDataFields = "IDFormaEnvio"
        Me.AdvFormaEnvio.SecondaryDataFields = "IDFormaEnvio"
        Me.AdvFormaEnvio.Size = New System.Drawing.Size(88, 23)
        Me.AdvFormaEnvio.TabIndex = 3
        Me.AdvFormaEnvio.ViewName = "tbMaestroFormaEnvio"
        '
        'LblCondicionEnvio
        '
        Me.LblCondicionEnvio.Location = New System.Drawing.Point(5, 44)
        Me.LblCondicionEnvio.Name = "LblCondicionEnvio"
        Me.LblCondicionEnvio.Size = New System.Drawing.Size(55, 13)
        Me.LblCondicionEnvio.TabIndex = 17
        Me.LblCondicionEnvio.Tag = "IdRec=4403;"
        Me.LblCondicionEnvio.Text = "C. Envío"
        '
        'ULblCondicionEnvio
        '
        Me.TryDataBinding(Me.ULblCondicionEnvio, New System.Windows.Forms.Binding("Text", Me.AdvCondicionEnvio, "DescCondicionEnvio", True))
        Me.ULblCondicionEnvio.Location = New System.Drawing.Point(188, 42)
        Me.ULblCondicionEnvio.Name = "ULblCondicionEnvio"
        Me.ULblCondicionEnvio.Size = New System.Drawing.Size(280, 21)
        Me.ULblCondicionEnvio.TabIndex = 18
        '
        'AdvCondicionEnvio
        '
        Me.AdvCondicionEnvio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCondicionEnvio", Me.ULblCondicionEnvio)})
        Me.TryDataBinding(Me.AdvCondicionEnvio, New System.Windows.Forms.Binding("Text", Me, "IDCondicionEnvio", True))
        Me.AdvCondicionEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCondicionEnvio.DisplayField = "IDCondicionEnvio"
        Me.AdvCondicionEnvio.EntityName = "CondicionEnvio"
        Me.AdvCondicionEnvio.Location = New System.Drawing.Point(96, 40)
        Me.AdvCondicionEnvio.Name = "AdvCondicionEnvio"
        Me.AdvCondicionEnvio.PrimaryDataFields = "IDCondicionEnvio"
        Me.AdvCondicionEnvio.SecondaryDataFields = "IDCondicionEnvio"
        Me.AdvCondicionEnvio.Size = New System.Drawing.Size(88, 23)
        Me.AdvCondicionEnvio.TabIndex = 2
        Me.AdvCondicionEnvio.ViewName = "tbMaestroCondicionEnvio"
        '
        'TabPageAnotaciones
        '
        Me.TabPageAnotaciones.Controls.Add(Me.TxtTextoAlbaran)
        Me.TabPageAnotaciones.Key = "Anotaciones"
        Me.TabPageAnotaciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPageAnotaciones.Name = "TabPageAnotaciones"
        Me.TabPageAnotaciones.Padding = New System.Windows.Forms.Padding(5)
        Me.TabPageAnotaciones.Size = New System.Drawing.Size(878, 488)
        Me.TabPageAnotaciones.TabStop = True
        Me.TabPageAnotaciones.Text = "Anotaciones"
        '
        'TxtTextoAlbaran
        '
        Me.TryDataBinding(Me.TxtTextoAlbaran, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.TxtTextoAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTextoAlbaran.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtTextoAlbaran.Location = New System.Drawing.Point(5, 5)
        Me.TxtTextoAlbaran.Multiline = True
        Me.TxtTextoAlbaran.Name = "TxtTextoAlbaran"
        Me.TxtTextoAlbaran.Size = New System.Drawing.Size(868, 478)
        Me.TxtTextoAlbaran.TabIndex = 18
        '
        'TabPagePicSeguimiento
        '
        Me.TabPagePicSeguimiento.Controls.Add(Me.PnlFactGeneradas)
        Me.TabPagePicSeguimiento.Controls.Add(Me.PnlEnvios)
        Me.TabPagePicSeguimiento.Key = "Seguimiento"
        Me.TabPagePicSeguimiento.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicSeguimiento.Name = "TabPagePicSeguimiento"
        Me.TabPagePicSeguimiento.Size = New System.Drawing.Size(878, 488)
        Me.TabPagePicSeguimiento.TabStop = True
        Me.TabPagePicSeguimiento.Text = "Seguimiento"
        '
        'PnlFactGeneradas
        '
        Me.PnlFactGeneradas.Controls.Add(Me.FrmFactGeneradas)
        Me.PnlFactGeneradas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlFactGeneradas.Location = New System.Drawing.Point(496, 0)
        Me.PnlFactGeneradas.Name = "PnlFactGeneradas"
        Me.PnlFactGeneradas.Size = New System.Drawing.Size(382, 488)
        Me.PnlFactGeneradas.TabIndex = 99
        '
        'FrmFactGeneradas
        '
        Me.FrmFactGeneradas.Controls.Add(Me.TvFacturasGeneradas)
        Me.FrmFactGeneradas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmFactGeneradas.Location = New System.Drawing.Point(0, 0)
        Me.FrmFactGeneradas.Name = "FrmFactGeneradas"
        Me.FrmFactGeneradas.Size = New System.Drawing.Size(382, 488)
        Me.FrmFactGeneradas.TabIndex = 84
        Me.FrmFactGeneradas.TabStop = False
        Me.FrmFactGeneradas.Tag = "IdRec=5445;"
        Me.FrmFactGeneradas.Text = "Facturas Generadas"
        '
        'TvFacturasGeneradas
        '
        Me.TvFacturasGeneradas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TvFacturasGeneradas.ImageIndex = 0
        Me.TvFacturasGeneradas.ImageList = Me.ImgList
        Me.TvFacturasGeneradas.Location = New System.Drawing.Point(3, 17)
        Me.TvFacturasGeneradas.Name = "TvFacturasGeneradas"
        Me.TvFacturasGeneradas.SelectedImageIndex = 0
        Me.TvFacturasGeneradas.Size = New System.Drawing.Size(376, 468)
        Me.TvFacturasGeneradas.TabIndex = 0
        '
        'PnlEnvios
        '
        Me.PnlEnvios.Controls.Add(Me.FraDistribuidor)
        Me.PnlEnvios.Controls.Add(Me.pnlSeguimiento)
        Me.PnlEnvios.Dock = System.Windows.Forms.DockStyle.Left
        Me.PnlEnvios.Location = New System.Drawing.Point(0, 0)
        Me.PnlEnvios.Name = "PnlEnvios"
        Me.PnlEnvios.Size = New System.Drawing.Size(496, 488)
        Me.PnlEnvios.TabIndex = 95
        '
        'FraDistribuidor
        '
        Me.FraDistribuidor.Controls.Add(Me.lblSuNAlbaran)
        Me.FraDistribuidor.Controls.Add(Me.txtSuNAlbaran)
        Me.FraDistribuidor.Controls.Add(Me.FraAbonoDistrib)
        Me.FraDistribuidor.Controls.Add(Me.AdvIDClienteDistribuidor)
        Me.FraDistribuidor.Controls.Add(Me.lblIDClienteDistribuidor)
        Me.FraDistribuidor.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDistribuidor.Location = New System.Drawing.Point(0, 344)
        Me.FraDistribuidor.Name = "FraDistribuidor"
        Me.FraDistribuidor.Size = New System.Drawing.Size(496, 117)
        Me.FraDistribuidor.TabIndex = 116
        Me.FraDistribuidor.TabStop = False
        Me.FraDistribuidor.Text = "Distribución"
        '
        'lblSuNAlbaran
        '
        Me.lblSuNAlbaran.Location = New System.Drawing.Point(270, 22)
        Me.lblSuNAlbaran.Name = "lblSuNAlbaran"
        Me.lblSuNAlbaran.Size = New System.Drawing.Size(88, 13)
        Me.lblSuNAlbaran.TabIndex = 118
        Me.lblSuNAlbaran.Tag = ""
        Me.lblSuNAlbaran.Text = "Su Nº Albarán"
        Me.lblSuNAlbaran.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSuNAlbaran
        '
        Me.TryDataBinding(Me.txtSuNAlbaran, New System.Windows.Forms.Binding("Text", Me, "SuAlbaran", True))
        Me.txtSuNAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuNAlbaran.Location = New System.Drawing.Point(371, 18)
        Me.txtSuNAlbaran.Name = "txtSuNAlbaran"
        Me.txtSuNAlbaran.Size = New System.Drawing.Size(104, 21)
        Me.txtSuNAlbaran.TabIndex = 117
        '
        'FraAbonoDistrib
        '
        Me.FraAbonoDistrib.Controls.Add(Me.chkEsAbono)
        Me.FraAbonoDistrib.Controls.Add(Me.nbxImporteUd)
        Me.FraAbonoDistrib.Controls.Add(Me.lblAlbAbono)
        Me.FraAbonoDistrib.Controls.Add(Me.lblImporteUD)
        Me.FraAbonoDistrib.Controls.Add(Me.AdvIDAlbaranAbono)
        Me.FraAbonoDistrib.Controls.Add(Me.nbxPorcentajeLogistica)
        Me.FraAbonoDistrib.Controls.Add(Me.lblPorcentajeLogistica)
        Me.FraAbonoDistrib.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraAbonoDistrib.Location = New System.Drawing.Point(3, 45)
        Me.FraAbonoDistrib.Name = "FraAbonoDistrib"
        Me.FraAbonoDistrib.Size = New System.Drawing.Size(490, 69)
        Me.FraAbonoDistrib.TabIndex = 116
        Me.FraAbonoDistrib.TabStop = False
        Me.FraAbonoDistrib.Text = "Abono"
        '
        'chkEsAbono
        '
        Me.TryDataBinding(Me.chkEsAbono, New System.Windows.Forms.Binding("BindableValue", Me, "EsAlbaranDeAbono", True))
        Me.chkEsAbono.Enabled = False
        Me.chkEsAbono.Location = New System.Drawing.Point(74, 16)
        Me.chkEsAbono.Name = "chkEsAbono"
        Me.chkEsAbono.Size = New System.Drawing.Size(104, 23)
        Me.chkEsAbono.TabIndex = 111
        Me.chkEsAbono.Text = "Abono"
        '
        'nbxImporteUd
        '
        Me.TryDataBinding(Me.nbxImporteUd, New System.Windows.Forms.Binding("Value", Me, "ImporteUD", True))
        Me.nbxImporteUd.DisabledBackColor = System.Drawing.Color.White
        Me.nbxImporteUd.Location = New System.Drawing.Point(371, 45)
        Me.nbxImporteUd.Name = "nbxImporteUd"
        Me.nbxImporteUd.Size = New System.Drawing.Size(104, 21)
        Me.nbxImporteUd.TabIndex = 115
        '
        'lblAlbAbono
        '
        Me.lblAlbAbono.Location = New System.Drawing.Point(270, 22)
        Me.lblAlbAbono.Name = "lblAlbAbono"
        Me.lblAlbAbono.Size = New System.Drawing.Size(91, 13)
        Me.lblAlbAbono.TabIndex = 109
        Me.lblAlbAbono.Text = "Albarán Abono"
        '
        'lblImporteUD
        '
        Me.lblImporteUD.Location = New System.Drawing.Point(270, 49)
        Me.lblImporteUD.Name = "lblImporteUD"
        Me.lblImporteUD.Size = New System.Drawing.Size(76, 13)
        Me.lblImporteUD.TabIndex = 114
        Me.lblImporteUD.Text = "Importe Ud."
        '
        'AdvIDAlbaranAbono
        '
        Me.TryDataBinding(Me.AdvIDAlbaranAbono, New System.Windows.Forms.Binding("Value", Me, "IDAlbaranAbono", True))
        Me.AdvIDAlbaranAbono.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAlbaranAbono.DisplayField = "NAlbaran"
        Me.AdvIDAlbaranAbono.EntityName = "AlbaranVentaCabecera"
        Me.AdvIDAlbaranAbono.Location = New System.Drawing.Point(371, 16)
        Me.AdvIDAlbaranAbono.Name = "AdvIDAlbaranAbono"
        Me.AdvIDAlbaranAbono.PrimaryDataFields = "IDAlbaranAbono"
        Me.AdvIDAlbaranAbono.SecondaryDataFields = "IDAlbaran"
        Me.AdvIDAlbaranAbono.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDAlbaranAbono.TabIndex = 110
        '
        'nbxPorcentajeLogistica
        '
        Me.TryDataBinding(Me.nbxPorcentajeLogistica, New System.Windows.Forms.Binding("Value", Me, "PorcentajeLogistica", True))
        Me.nbxPorcentajeLogistica.DisabledBackColor = System.Drawing.Color.White
        Me.nbxPorcentajeLogistica.Location = New System.Drawing.Point(161, 45)
        Me.nbxPorcentajeLogistica.Name = "nbxPorcentajeLogistica"
        Me.nbxPorcentajeLogistica.Size = New System.Drawing.Size(66, 21)
        Me.nbxPorcentajeLogistica.TabIndex = 113
        '
        'lblPorcentajeLogistica
        '
        Me.lblPorcentajeLogistica.Location = New System.Drawing.Point(74, 49)
        Me.lblPorcentajeLogistica.Name = "lblPorcentajeLogistica"
        Me.lblPorcentajeLogistica.Size = New System.Drawing.Size(85, 13)
        Me.lblPorcentajeLogistica.TabIndex = 112
        Me.lblPorcentajeLogistica.Text = "Porc.Logística"
        '
        'AdvIDClienteDistribuidor
        '
        Me.TryDataBinding(Me.AdvIDClienteDistribuidor, New System.Windows.Forms.Binding("Value", Me, "IDClienteDistribuidor", True))
        Me.AdvIDClienteDistribuidor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDClienteDistribuidor.EntityName = "ClienteDistribuidor"
        Me.AdvIDClienteDistribuidor.Location = New System.Drawing.Point(126, 18)
        Me.AdvIDClienteDistribuidor.Name = "AdvIDClienteDistribuidor"
        Me.AdvIDClienteDistribuidor.PrimaryDataFields = "IDClienteDistribuidor"
        Me.AdvIDClienteDistribuidor.SecondaryDataFields = "IDClienteDistribuidor"
        Me.AdvIDClienteDistribuidor.Size = New System.Drawing.Size(117, 23)
        Me.AdvIDClienteDistribuidor.TabIndex = 108
        '
        'lblIDClienteDistribuidor
        '
        Me.lblIDClienteDistribuidor.Location = New System.Drawing.Point(11, 23)
        Me.lblIDClienteDistribuidor.Name = "lblIDClienteDistribuidor"
        Me.lblIDClienteDistribuidor.Size = New System.Drawing.Size(104, 13)
        Me.lblIDClienteDistribuidor.TabIndex = 107
        Me.lblIDClienteDistribuidor.Text = "Clte. Distribuidor"
        '
        'pnlSeguimiento
        '
        Me.pnlSeguimiento.Controls.Add(Me.FrmDatosAnexoDAA)
        Me.pnlSeguimiento.Controls.Add(Me.FrmNotaTransporte)
        Me.pnlSeguimiento.Controls.Add(Me.FrmDAA)
        Me.pnlSeguimiento.Controls.Add(Me.FrmAlbComp)
        Me.pnlSeguimiento.Controls.Add(Me.FrmCentros)
        Me.pnlSeguimiento.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSeguimiento.Location = New System.Drawing.Point(0, 0)
        Me.pnlSeguimiento.Name = "pnlSeguimiento"
        Me.pnlSeguimiento.Size = New System.Drawing.Size(496, 344)
        Me.pnlSeguimiento.TabIndex = 0
        '
        'FrmDatosAnexoDAA
        '
        Me.FrmDatosAnexoDAA.Controls.Add(Me.TxtUsuarioAnexo)
        Me.FrmDatosAnexoDAA.Controls.Add(Me.lblUsuarioAnexo)
        Me.FrmDatosAnexoDAA.Controls.Add(Me.TxtNAnexo)
        Me.FrmDatosAnexoDAA.Controls.Add(Me.LblNAexo)
        Me.FrmDatosAnexoDAA.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatosAnexoDAA.Location = New System.Drawing.Point(0, 299)
        Me.FrmDatosAnexoDAA.Name = "FrmDatosAnexoDAA"
        Me.FrmDatosAnexoDAA.Size = New System.Drawing.Size(496, 43)
        Me.FrmDatosAnexoDAA.TabIndex = 115
        Me.FrmDatosAnexoDAA.TabStop = False
        Me.FrmDatosAnexoDAA.Text = "Datos Anexo DAA"
        '
        'TxtUsuarioAnexo
        '
        Me.TryDataBinding(Me.TxtUsuarioAnexo, New System.Windows.Forms.Binding("Text", Me, "UsuarioAnexo", True))
    End Sub

End Class
