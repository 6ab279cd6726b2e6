Partial Public Class MntoFichaTrabajador
	Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()

        Dim cmbSexo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxCalendarioRef_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDCarnet_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDColectivo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(MntoFichaTrabajador))
        Me.txtSufijoNSS.Location = New System.Drawing.Point(262, 41)
        Me.txtSufijoNSS.MaxLength = 2
        Me.txtSufijoNSS.Name = "txtSufijoNSS"
        Me.txtSufijoNSS.Size = New System.Drawing.Size(32, 21)
        Me.txtSufijoNSS.TabIndex = 4
        Me.TryDataBinding(Me.txtNSS, New System.Windows.Forms.Binding("Text", Me, "NSS", True))
        Me.txtNSS.DisabledBackColor = System.Drawing.Color.White
        Me.txtNSS.Location = New System.Drawing.Point(154, 41)
        Me.txtNSS.MaxLength = 8
        Me.txtNSS.Name = "txtNSS"
        Me.txtNSS.Size = New System.Drawing.Size(104, 21)
        Me.txtNSS.TabIndex = 3
        Me.TryDataBinding(Me.txtPrefijoNSS, New System.Windows.Forms.Binding("Text", Me, "PrefijoNSS", True))
        Me.txtPrefijoNSS.DisabledBackColor = System.Drawing.Color.White
        Me.txtPrefijoNSS.Location = New System.Drawing.Point(118, 41)
        Me.txtPrefijoNSS.MaxLength = 2
        Me.txtPrefijoNSS.Name = "txtPrefijoNSS"
        Me.txtPrefijoNSS.Size = New System.Drawing.Size(32, 21)
        Me.txtPrefijoNSS.TabIndex = 2
        Me.lblNSS.Location = New System.Drawing.Point(8, 44)
        Me.lblNSS.Name = "lblNSS"
        Me.lblNSS.Size = New System.Drawing.Size(65, 13)
        Me.lblNSS.TabIndex = 89
        Me.lblNSS.Text = "Num. S.S."
        Me.TryDataBinding(Me.cmbSexo, New System.Windows.Forms.Binding("Value", Me, "Sexo", True))
        cmbSexo_DesignTimeLayout.LayoutString = resources.GetString("cmbSexo_DesignTimeLayout.LayoutString")
        Me.cmbSexo.DesignTimeLayout = cmbSexo_DesignTimeLayout
        Me.cmbSexo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbSexo.Location = New System.Drawing.Point(400, 89)
        Me.cmbSexo.Name = "cmbSexo"
        Me.cmbSexo.SelectedIndex = -1
        Me.cmbSexo.SelectedItem = Nothing
        Me.cmbSexo.Size = New System.Drawing.Size(96, 21)
        Me.cmbSexo.TabIndex = 10
        Me.lblEdad.Location = New System.Drawing.Point(648, 45)
        Me.lblEdad.Name = "lblEdad"
        Me.lblEdad.Size = New System.Drawing.Size(35, 13)
        Me.lblEdad.TabIndex = 87
        Me.lblEdad.Text = "Edad"
        Me.ulEdad.Location = New System.Drawing.Point(688, 39)
        Me.ulEdad.Name = "ulEdad"
        Me.ulEdad.Size = New System.Drawing.Size(32, 23)
        Me.ulEdad.TabIndex = 80
        Me.ulEdad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TryDataBinding(Me.clbFechaNacimiento, New System.Windows.Forms.Binding("BindableValue", Me, "FechaNacimiento", True))
        Me.clbFechaNacimiento.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaNacimiento.Location = New System.Drawing.Point(480, 40)
        Me.clbFechaNacimiento.Name = "clbFechaNacimiento"
        Me.clbFechaNacimiento.Size = New System.Drawing.Size(112, 21)
        Me.clbFechaNacimiento.TabIndex = 5
        Me.TryDataBinding(Me.txtLugarNacimiento, New System.Windows.Forms.Binding("Text", Me, "LugarNacimiento", True))
        Me.txtLugarNacimiento.DisabledBackColor = System.Drawing.Color.White
        Me.txtLugarNacimiento.Location = New System.Drawing.Point(118, 65)
        Me.txtLugarNacimiento.Name = "txtLugarNacimiento"
        Me.txtLugarNacimiento.Size = New System.Drawing.Size(234, 21)
        Me.txtLugarNacimiento.TabIndex = 6
        Me.lblLugarNacimiento.Location = New System.Drawing.Point(8, 68)
        Me.lblLugarNacimiento.Name = "lblLugarNacimiento"
        Me.lblLugarNacimiento.Size = New System.Drawing.Size(106, 13)
        Me.lblLugarNacimiento.TabIndex = 85
        Me.lblLugarNacimiento.Text = "Lugar Nacimiento"
        Me.lblFechaNacimiento.Location = New System.Drawing.Point(368, 42)
        Me.lblFechaNacimiento.Name = "lblFechaNacimiento"
        Me.lblFechaNacimiento.Size = New System.Drawing.Size(107, 13)
        Me.lblFechaNacimiento.TabIndex = 86
        Me.lblFechaNacimiento.Text = "Fecha Nacimiento"
        Me.lblSexo.Location = New System.Drawing.Point(360, 93)
        Me.lblSexo.Name = "lblSexo"
        Me.lblSexo.Size = New System.Drawing.Size(36, 13)
        Me.lblSexo.TabIndex = 88
        Me.lblSexo.Text = "Sexo"
        Me.lblIdPaisNacimiento.Location = New System.Drawing.Point(368, 68)
        Me.lblIdPaisNacimiento.Name = "lblIdPaisNacimiento"
        Me.lblIdPaisNacimiento.Size = New System.Drawing.Size(97, 13)
        Me.lblIdPaisNacimiento.TabIndex = 90
        Me.lblIdPaisNacimiento.Text = "País Nacimiento"
        Me.FraSituacionActual.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FraSituacionActual.Controls.Add(Me.clbFechaAlta)
        Me.FraSituacionActual.Controls.Add(Me.cbxCalendarioRef)
        Me.FraSituacionActual.Controls.Add(Me.lblCalendarioRef)
        Me.FraSituacionActual.Controls.Add(Me.ulbDescOficio)
        Me.FraSituacionActual.Controls.Add(Me.advIdOficio)
        Me.FraSituacionActual.Controls.Add(Me.ulDescSituacionDetalle)
        Me.FraSituacionActual.Controls.Add(Me.advIdSituacionDetalle)
        Me.FraSituacionActual.Controls.Add(Me.ulDescSituacion)
        Me.FraSituacionActual.Controls.Add(Me.advIdSituacion)
        Me.FraSituacionActual.Controls.Add(Me.lblIdSituacion)
        Me.FraSituacionActual.Controls.Add(Me.lblIdSituacionDetalle)
        Me.FraSituacionActual.Controls.Add(Me.lblOficio)
        Me.FraSituacionActual.Controls.Add(Me.ulDescSeccion)
        Me.FraSituacionActual.Controls.Add(Me.advIDSeccion)
        Me.FraSituacionActual.Controls.Add(Me.lblIDSeccion1)
        Me.FraSituacionActual.Controls.Add(Me.ulDescEmpresa)
        Me.FraSituacionActual.Controls.Add(Me.advIDEmpresa)
        Me.FraSituacionActual.Controls.Add(Me.lblIDEmpresa1)
        Me.FraSituacionActual.Controls.Add(Me.lblFechaAlta)
        Me.FraSituacionActual.Location = New System.Drawing.Point(6, 4)
        Me.FraSituacionActual.Name = "FraSituacionActual"
        Me.FraSituacionActual.Size = New System.Drawing.Size(586, 156)
        Me.FraSituacionActual.TabIndex = 6
        Me.FraSituacionActual.TabStop = False
        Me.FraSituacionActual.Text = "Situación Actual"
        Me.TryDataBinding(Me.clbFechaAlta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAlta", True))
        Me.clbFechaAlta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaAlta.Location = New System.Drawing.Point(466, 21)
        Me.clbFechaAlta.Name = "clbFechaAlta"
        Me.clbFechaAlta.Size = New System.Drawing.Size(112, 21)
        Me.clbFechaAlta.TabIndex = 1
        Me.TryDataBinding(Me.cbxCalendarioRef, New System.Windows.Forms.Binding("Value", Me, "IDCalendario", True))
        cbxCalendarioRef_DesignTimeLayout.LayoutString = resources.GetString("cbxCalendarioRef_DesignTimeLayout.LayoutString")
        Me.cbxCalendarioRef.DesignTimeLayout = cbxCalendarioRef_DesignTimeLayout
        Me.cbxCalendarioRef.DisabledBackColor = System.Drawing.Color.White
        Me.cbxCalendarioRef.DisplayMember = "DescCalendario"
        Me.cbxCalendarioRef.EntityName = "CalendarioReferencia"
        Me.cbxCalendarioRef.Location = New System.Drawing.Point(466, 128)
        Me.cbxCalendarioRef.Name = "cbxCalendarioRef"
        Me.cbxCalendarioRef.SelectedIndex = -1
        Me.cbxCalendarioRef.SelectedItem = Nothing
        Me.cbxCalendarioRef.Size = New System.Drawing.Size(112, 21)
        Me.cbxCalendarioRef.TabIndex = 6
        Me.cbxCalendarioRef.ValueMember = "IDCalendario"
        Me.lblCalendarioRef.Location = New System.Drawing.Point(368, 132)
        Me.lblCalendarioRef.Name = "lblCalendarioRef"
        Me.lblCalendarioRef.Size = New System.Drawing.Size(95, 13)
        Me.lblCalendarioRef.TabIndex = 86
        Me.lblCalendarioRef.Text = "Calendario Ref."
        Me.TryDataBinding(Me.ulbDescOficio, New System.Windows.Forms.Binding("Text", Me.advIdOficio, "DescOficio", True))
        Me.ulbDescOficio.Location = New System.Drawing.Point(152, 126)
        Me.ulbDescOficio.Name = "ulbDescOficio"
        Me.ulbDescOficio.Size = New System.Drawing.Size(210, 23)
        Me.ulbDescOficio.TabIndex = 84
        Me.TryDataBinding(Me.advIdOficio, New System.Windows.Forms.Binding("Text", Me, "IdOficio", True))
        Me.advIdOficio.DisabledBackColor = System.Drawing.Color.White
        Me.advIdOficio.EntityName = "Oficio"
        Me.advIdOficio.Location = New System.Drawing.Point(77, 126)
        Me.advIdOficio.Name = "advIdOficio"
        Me.advIdOficio.PrimaryDataFields = "IdOficio"
        Me.advIdOficio.SecondaryDataFields = "IdOficio"
        Me.advIdOficio.Size = New System.Drawing.Size(70, 23)
        Me.advIdOficio.TabIndex = 5
        Me.TryDataBinding(Me.ulDescSituacionDetalle, New System.Windows.Forms.Binding("Text", Me.advIdSituacionDetalle, "DescSituacionDetalle", True))
        Me.ulDescSituacionDetalle.Location = New System.Drawing.Point(152, 100)
        Me.ulDescSituacionDetalle.Name = "ulDescSituacionDetalle"
        Me.ulDescSituacionDetalle.Size = New System.Drawing.Size(424, 23)
        Me.ulDescSituacionDetalle.TabIndex = 81
        Me.TryDataBinding(Me.advIdSituacionDetalle, New System.Windows.Forms.Binding("Text", Me, "IdSituacionDetalle", True))
        Me.advIdSituacionDetalle.DisabledBackColor = System.Drawing.Color.White
        Me.advIdSituacionDetalle.EntityName = "RHSituacionDetalle"
        Me.advIdSituacionDetalle.Location = New System.Drawing.Point(77, 100)
        Me.advIdSituacionDetalle.Name = "advIdSituacionDetalle"
        Me.advIdSituacionDetalle.PrimaryDataFields = "IdSituacionDetalle"
        Me.advIdSituacionDetalle.SecondaryDataFields = "IdSituacionDetalle"
        Me.advIdSituacionDetalle.Size = New System.Drawing.Size(70, 23)
        Me.advIdSituacionDetalle.TabIndex = 4
        Me.TryDataBinding(Me.ulDescSituacion, New System.Windows.Forms.Binding("Text", Me.advIdSituacion, "DescSituacion", True))
        Me.ulDescSituacion.Location = New System.Drawing.Point(152, 74)
        Me.ulDescSituacion.Name = "ulDescSituacion"
        Me.ulDescSituacion.Size = New System.Drawing.Size(424, 23)
        Me.ulDescSituacion.TabIndex = 78
        Me.TryDataBinding(Me.advIdSituacion, New System.Windows.Forms.Binding("Text", Me, "IdSituacion", True))
        Me.advIdSituacion.DisabledBackColor = System.Drawing.Color.White
        Me.advIdSituacion.EntityName = "RHSituacion"
        Me.advIdSituacion.Location = New System.Drawing.Point(77, 74)
        Me.advIdSituacion.Name = "advIdSituacion"
        Me.advIdSituacion.PrimaryDataFields = "IdSituacion"
        Me.advIdSituacion.SecondaryDataFields = "IdSituacion"
        Me.advIdSituacion.Size = New System.Drawing.Size(70, 23)
        Me.advIdSituacion.TabIndex = 3
        Me.lblIdSituacion.Location = New System.Drawing.Point(8, 79)
        Me.lblIdSituacion.Name = "lblIdSituacion"
        Me.lblIdSituacion.Size = New System.Drawing.Size(59, 13)
        Me.lblIdSituacion.TabIndex = 77
        Me.lblIdSituacion.Text = "Situación"
        Me.lblIdSituacionDetalle.AutoSize = False
        Me.lblIdSituacionDetalle.Location = New System.Drawing.Point(8, 100)
        Me.lblIdSituacionDetalle.Name = "lblIdSituacionDetalle"
        Me.lblIdSituacionDetalle.Size = New System.Drawing.Size(64, 27)
        Me.lblIdSituacionDetalle.TabIndex = 82
        Me.lblIdSituacionDetalle.Text = "Detalle de Situación"
        Me.lblOficio.Location = New System.Drawing.Point(8, 132)
        Me.lblOficio.Name = "lblOficio"
        Me.lblOficio.Size = New System.Drawing.Size(39, 13)
        Me.lblOficio.TabIndex = 83
        Me.lblOficio.Text = "Oficio"
        Me.TryDataBinding(Me.ulDescSeccion, New System.Windows.Forms.Binding("Text", Me, "DescSeccion", True))
        Me.ulDescSeccion.Location = New System.Drawing.Point(152, 48)
        Me.ulDescSeccion.Name = "ulDescSeccion"
        Me.ulDescSeccion.Size = New System.Drawing.Size(424, 23)
        Me.ulDescSeccion.TabIndex = 58
        Me.TryDataBinding(Me.advIDSeccion, New System.Windows.Forms.Binding("Text", Me, "IDSeccion", True))
        Me.advIDSeccion.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSeccion.EntityName = "RHSeccion"
        Me.advIDSeccion.Location = New System.Drawing.Point(77, 48)
        Me.advIDSeccion.Name = "advIDSeccion"
        Me.advIDSeccion.PrimaryDataFields = "IDSeccion"
        Me.advIDSeccion.SecondaryDataFields = "IDSeccion"
        Me.advIDSeccion.Size = New System.Drawing.Size(70, 23)
        Me.advIDSeccion.TabIndex = 2
        Me.lblIDSeccion1.Location = New System.Drawing.Point(8, 53)
        Me.lblIDSeccion1.Name = "lblIDSeccion1"
        Me.lblIDSeccion1.Size = New System.Drawing.Size(51, 13)
        Me.lblIDSeccion1.TabIndex = 59
        Me.lblIDSeccion1.Text = "Sección"
        Me.TryDataBinding(Me.ulDescEmpresa, New System.Windows.Forms.Binding("Text", Me.advIDEmpresa, "DescEmpresa", True))
        Me.ulDescEmpresa.Location = New System.Drawing.Point(152, 22)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(240, 23)
        Me.ulDescEmpresa.TabIndex = 55
        Me.TryDataBinding(Me.advIDEmpresa, New System.Windows.Forms.Binding("Text", Me, "IDEmpresa", True))
        Me.advIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEmpresa.EntityName = "RHEmpresa"
        Me.advIDEmpresa.Location = New System.Drawing.Point(77, 22)
        Me.advIDEmpresa.Name = "advIDEmpresa"
        Me.advIDEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.Size = New System.Drawing.Size(70, 23)
        Me.advIDEmpresa.TabIndex = 0
        Me.lblIDEmpresa1.Location = New System.Drawing.Point(8, 27)
        Me.lblIDEmpresa1.Name = "lblIDEmpresa1"
        Me.lblIDEmpresa1.Size = New System.Drawing.Size(57, 13)
        Me.lblIDEmpresa1.TabIndex = 56
        Me.lblIDEmpresa1.Text = "Empresa"
        Me.lblFechaAlta.Location = New System.Drawing.Point(396, 24)
        Me.lblFechaAlta.Name = "lblFechaAlta"
        Me.lblFechaAlta.Size = New System.Drawing.Size(66, 13)
        Me.lblFechaAlta.TabIndex = 87
        Me.lblFechaAlta.Text = "Fecha Alta"
        Me.PicFoto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicFoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicFoto.Location = New System.Drawing.Point(597, 15)
        Me.PicFoto.Name = "PicFoto"
        Me.PicFoto.Size = New System.Drawing.Size(140, 140)
        Me.PicFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicFoto.TabIndex = 72
        Me.PicFoto.TabStop = False
        Me.lblInfoTrabajador.Location = New System.Drawing.Point(104, 490)
        Me.lblInfoTrabajador.Name = "lblInfoTrabajador"
        Me.lblInfoTrabajador.Size = New System.Drawing.Size(0, 13)
        Me.lblInfoTrabajador.TabIndex = 49
        Me.lblInfoOperario.Location = New System.Drawing.Point(6, 490)
        Me.lblInfoOperario.Name = "lblInfoOperario"
        Me.lblInfoOperario.Size = New System.Drawing.Size(96, 13)
        Me.lblInfoOperario.TabIndex = 46
        Me.lblInfoOperario.Text = "Info Trabajador"
        Me.FraCarnet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FraCarnet.Controls.Add(Me.cmbIDCarnet)
        Me.FraCarnet.Controls.Add(Me.chbVehiculoAdaptado)
        Me.FraCarnet.Controls.Add(Me.chbVehiculoPropio)
        Me.FraCarnet.Controls.Add(Me.chbCarnetConducir)
        Me.FraCarnet.Controls.Add(Me.lblIDCarnet)
        Me.FraCarnet.Location = New System.Drawing.Point(6, 411)
        Me.FraCarnet.Name = "FraCarnet"
        Me.FraCarnet.Size = New System.Drawing.Size(642, 73)
        Me.FraCarnet.TabIndex = 34
        Me.FraCarnet.TabStop = False
        Me.FraCarnet.Text = "Vehículo"
        Me.TryDataBinding(Me.cmbIDCarnet, New System.Windows.Forms.Binding("Value", Me, "IDCarnet", True))
        cmbIDCarnet_DesignTimeLayout.LayoutString = resources.GetString("cmbIDCarnet_DesignTimeLayout.LayoutString")
        Me.cmbIDCarnet.DesignTimeLayout = cmbIDCarnet_DesignTimeLayout
        Me.cmbIDCarnet.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDCarnet.EntityName = "RHTipoCarnet"
        Me.cmbIDCarnet.Location = New System.Drawing.Point(368, 16)
        Me.cmbIDCarnet.Name = "cmbIDCarnet"
        Me.cmbIDCarnet.SelectedIndex = -1
        Me.cmbIDCarnet.SelectedItem = Nothing
        Me.cmbIDCarnet.Size = New System.Drawing.Size(192, 21)
        Me.cmbIDCarnet.TabIndex = 2
        Me.TryDataBinding(Me.chbVehiculoAdaptado, New System.Windows.Forms.Binding("BindableValue", Me, "VehiculoAdaptado", True))
        Me.chbVehiculoAdaptado.Location = New System.Drawing.Point(288, 40)
        Me.chbVehiculoAdaptado.Name = "chbVehiculoAdaptado"
        Me.chbVehiculoAdaptado.Size = New System.Drawing.Size(200, 23)
        Me.chbVehiculoAdaptado.TabIndex = 4
        Me.chbVehiculoAdaptado.Text = "Dispone de Vehículo Adaptado"
        Me.TryDataBinding(Me.chbVehiculoPropio, New System.Windows.Forms.Binding("BindableValue", Me, "VehiculoPropio", True))
        Me.chbVehiculoPropio.Location = New System.Drawing.Point(11, 40)
        Me.chbVehiculoPropio.Name = "chbVehiculoPropio"
        Me.chbVehiculoPropio.Size = New System.Drawing.Size(181, 23)
        Me.chbVehiculoPropio.TabIndex = 3
        Me.chbVehiculoPropio.Text = "Dispone de Vehículo Propio"
        Me.TryDataBinding(Me.chbCarnetConducir, New System.Windows.Forms.Binding("BindableValue", Me, "CarnetConducir", True))
        Me.chbCarnetConducir.Location = New System.Drawing.Point(11, 18)
        Me.chbCarnetConducir.Name = "chbCarnetConducir"
        Me.chbCarnetConducir.Size = New System.Drawing.Size(181, 23)
        Me.chbCarnetConducir.TabIndex = 1
        Me.chbCarnetConducir.Text = "Dispone de Carnet Conducir"
        Me.lblIDCarnet.Location = New System.Drawing.Point(288, 18)
        Me.lblIDCarnet.Name = "lblIDCarnet"
        Me.lblIDCarnet.Size = New System.Drawing.Size(74, 13)
        Me.lblIDCarnet.TabIndex = 27
        Me.lblIDCarnet.Text = "Tipo Carnet"
        Me.lblIDCarnet.Visible = False
        Me.FraDatosContacto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FraDatosContacto.Controls.Add(Me.ulDescPais)
        Me.FraDatosContacto.Controls.Add(Me.advPoblacion)
        Me.FraDatosContacto.Controls.Add(Me.advCodPostal)
        Me.FraDatosContacto.Controls.Add(Me.lblCP)
        Me.FraDatosContacto.Controls.Add(Me.advIDPais)
        Me.FraDatosContacto.Controls.Add(Me.txtProvincia)
        Me.FraDatosContacto.Controls.Add(Me.txtDireccion)
        Me.FraDatosContacto.Controls.Add(Me.lblDireccion)
        Me.FraDatosContacto.Controls.Add(Me.lblPoblacion)
        Me.FraDatosContacto.Controls.Add(Me.lblProvincia)
        Me.FraDatosContacto.Controls.Add(Me.lblIDPais)
        Me.FraDatosContacto.Controls.Add(Me.txtEmail)
        Me.FraDatosContacto.Controls.Add(Me.txtTelefono3)
        Me.FraDatosContacto.Controls.Add(Me.txtTelefono2)
        Me.FraDatosContacto.Controls.Add(Me.txtTelefono)
        Me.FraDatosContacto.Controls.Add(Me.lblTelefono)
        Me.FraDatosContacto.Controls.Add(Me.lblEmail)
        Me.FraDatosContacto.Location = New System.Drawing.Point(6, 309)
        Me.FraDatosContacto.Name = "FraDatosContacto"
        Me.FraDatosContacto.Size = New System.Drawing.Size(732, 100)
        Me.FraDatosContacto.TabIndex = 24
        Me.FraDatosContacto.TabStop = False
        Me.FraDatosContacto.Text = "Datos de Contacto"
        Me.TryDataBinding(Me.advPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.advPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.advPoblacion.EntityName = "Poblacion"
        Me.advPoblacion.Location = New System.Drawing.Point(181, 47)
        Me.advPoblacion.Name = "advPoblacion"
        Me.advPoblacion.PrimaryDataFields = "Poblacion"
        Me.advPoblacion.SecondaryDataFields = "DescPoblacion"
        Me.advPoblacion.Size = New System.Drawing.Size(267, 23)
        Me.advPoblacion.TabIndex = 4
        Me.TryDataBinding(Me.advCodPostal, New System.Windows.Forms.Binding("Text", Me, "CodPostal", True))
        Me.advCodPostal.DisabledBackColor = System.Drawing.Color.White
        Me.advCodPostal.EntityName = "Poblacion"
        Me.advCodPostal.Location = New System.Drawing.Point(40, 47)
        Me.advCodPostal.Name = "advCodPostal"
        Me.advCodPostal.PrimaryDataFields = "CodPostal"
        Me.advCodPostal.SecondaryDataFields = "CodPostal"
        Me.advCodPostal.Size = New System.Drawing.Size(66, 23)
        Me.advCodPostal.TabIndex = 3
        Me.lblCP.Location = New System.Drawing.Point(8, 52)
        Me.lblCP.Name = "lblCP"
        Me.lblCP.Size = New System.Drawing.Size(29, 13)
        Me.lblCP.TabIndex = 19
        Me.lblCP.Text = "C.P."
        Me.advIDPais.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescPais", Me.ulDescPais)})
        Me.TryDataBinding(Me.advIDPais, New System.Windows.Forms.Binding("Text", Me, "IDPais", True))
        Me.advIDPais.DisabledBackColor = System.Drawing.Color.White
        Me.advIDPais.EntityName = "Pais"
        Me.advIDPais.Location = New System.Drawing.Point(520, 22)
        Me.advIDPais.Name = "advIDPais"
        Me.advIDPais.PrimaryDataFields = "IDPais"
        Me.advIDPais.SecondaryDataFields = "IDPais"
        Me.advIDPais.Size = New System.Drawing.Size(64, 23)
        Me.advIDPais.TabIndex = 2
        Me.TryDataBinding(Me.txtProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Location = New System.Drawing.Point(520, 49)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(205, 21)
        Me.txtProvincia.TabIndex = 5
        Me.TryDataBinding(Me.txtDireccion, New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.txtDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccion.Location = New System.Drawing.Point(72, 23)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(376, 21)
        Me.txtDireccion.TabIndex = 1
        Me.lblDireccion.Location = New System.Drawing.Point(8, 27)
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Size = New System.Drawing.Size(60, 13)
        Me.lblDireccion.TabIndex = 10
        Me.lblDireccion.Text = "Dirección"
        Me.lblPoblacion.Location = New System.Drawing.Point(116, 52)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.lblPoblacion.TabIndex = 12
        Me.lblPoblacion.Text = "Población"
        Me.lblProvincia.Location = New System.Drawing.Point(456, 53)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblProvincia.TabIndex = 15
        Me.lblProvincia.Text = "Provincia"
        Me.lblIDPais.Location = New System.Drawing.Point(456, 27)
        Me.lblIDPais.Name = "lblIDPais"
        Me.lblIDPais.Size = New System.Drawing.Size(30, 13)
        Me.lblIDPais.TabIndex = 17
        Me.lblIDPais.Text = "País"
        Me.TryDataBinding(Me.txtEmail, New System.Windows.Forms.Binding("Text", Me, "Email", True))
        Me.txtEmail.DisabledBackColor = System.Drawing.Color.White
        Me.txtEmail.Location = New System.Drawing.Point(378, 73)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(347, 21)
        Me.txtEmail.TabIndex = 9
        Me.TryDataBinding(Me.txtTelefono3, New System.Windows.Forms.Binding("Text", Me, "Telefono3", True))
        Me.txtTelefono3.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefono3.Location = New System.Drawing.Point(235, 73)
        Me.txtTelefono3.Name = "txtTelefono3"
        Me.txtTelefono3.Size = New System.Drawing.Size(95, 21)
        Me.txtTelefono3.TabIndex = 8
        Me.TryDataBinding(Me.txtTelefono2, New System.Windows.Forms.Binding("Text", Me, "Telefono2", True))
        Me.txtTelefono2.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefono2.Location = New System.Drawing.Point(137, 73)
        Me.txtTelefono2.Name = "txtTelefono2"
        Me.txtTelefono2.Size = New System.Drawing.Size(95, 21)
        Me.txtTelefono2.TabIndex = 7
        Me.TryDataBinding(Me.txtTelefono, New System.Windows.Forms.Binding("Text", Me, "Telefono", True))
        Me.txtTelefono.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefono.Location = New System.Drawing.Point(39, 73)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(95, 21)
        Me.txtTelefono.TabIndex = 6
        Me.lblTelefono.Location = New System.Drawing.Point(8, 77)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(24, 13)
        Me.lblTelefono.TabIndex = 0
        Me.lblTelefono.Text = "Tlf."
        Me.lblEmail.Location = New System.Drawing.Point(336, 77)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(38, 13)
        Me.lblEmail.TabIndex = 6
        Me.lblEmail.Text = "Email"
        Me.lblCandidato.Location = New System.Drawing.Point(544, 196)
        Me.lblCandidato.Name = "lblCandidato"
        Me.lblCandidato.Size = New System.Drawing.Size(65, 13)
        Me.lblCandidato.TabIndex = 29
        Me.lblCandidato.Text = "Candidato"
        Me.lblCandidato1.Location = New System.Drawing.Point(580, 210)
        Me.lblCandidato1.Name = "lblCandidato1"
        Me.lblCandidato1.Size = New System.Drawing.Size(65, 13)
        Me.lblCandidato1.TabIndex = 30
        Me.lblCandidato1.Text = "Candidato"
        Me.lblCandidato2.Location = New System.Drawing.Point(567, 195)
        Me.lblCandidato2.Name = "lblCandidato2"
        Me.lblCandidato2.Size = New System.Drawing.Size(65, 13)
        Me.lblCandidato2.TabIndex = 31
        Me.lblCandidato2.Text = "Candidato"
        Me.TabPageDiscapacidad.Controls.Add(Me.pnlDatosDiscapacidad)
        Me.TabPageDiscapacidad.Key = "Discapacidad"
        Me.TabPageDiscapacidad.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDiscapacidad.Name = "TabPageDiscapacidad"
        Me.TabPageDiscapacidad.Size = New System.Drawing.Size(742, 540)
        Me.TabPageDiscapacidad.TabStop = True
        Me.TabPageDiscapacidad.Text = "Datos Discapacidad"
        Me.pnlDatosDiscapacidad.Controls.Add(Me.cmbIDColectivo)
        Me.pnlDatosDiscapacidad.Controls.Add(Me.lblIDColectivo)
        Me.pnlDatosDiscapacidad.Controls.Add(Me.chbCertificado)
        Me.pnlDatosDiscapacidad.Controls.Add(Me.lblPorcentaje)
        Me.pnlDatosDiscapacidad.Controls.Add(Me.lblDiscapacidad)
        Me.pnlDatosDiscapacidad.Controls.Add(Me.lblGrado)
        Me.pnlDatosDiscapacidad.Controls.Add(Me.lblFechaCertificado)
        Me.pnlDatosDiscapacidad.Controls.Add(Me.lblFechaRenovacion)
        Me.pnlDatosDiscapacidad.Controls.Add(Me.lblDiagnostico)
        Me.pnlDatosDiscapacidad.Controls.Add(Me.ulDescDiscapacidad2)
        Me.pnlDatosDiscapacidad.Controls.Add(Me.cbxFechaRenovacion)
        Me.pnlDatosDiscapacidad.Controls.Add(Me.cbxFechaCertificado)
        Me.pnlDatosDiscapacidad.Controls.Add(Me.ntbGrado)
        Me.pnlDatosDiscapacidad.Controls.Add(Me.advIdDiscapacidad2)
        Me.pnlDatosDiscapacidad.Controls.Add(Me.txtDiagnosticoDiscapacidad)
        Me.pnlDatosDiscapacidad.Controls.Add(Me.lblCertificado)
        Me.pnlDatosDiscapacidad.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDatosDiscapacidad.Location = New System.Drawing.Point(0, 0)
        Me.pnlDatosDiscapacidad.Name = "pnlDatosDiscapacidad"
        Me.pnlDatosDiscapacidad.Size = New System.Drawing.Size(742, 256)
        Me.pnlDatosDiscapacidad.TabIndex = 29
        Me.TryDataBinding(Me.cmbIDColectivo, New System.Windows.Forms.Binding("Value", Me, "IDColectivo", True))
        cmbIDColectivo_DesignTimeLayout.LayoutString = resources.GetString("cmbIDColectivo_DesignTimeLayout.LayoutString")
        Me.cmbIDColectivo.DesignTimeLayout = cmbIDColectivo_DesignTimeLayout
        Me.cmbIDColectivo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDColectivo.DisplayMember = "DescColectivo"
        Me.cmbIDColectivo.EntityName = "RHColectivo"
        Me.cmbIDColectivo.Location = New System.Drawing.Point(584, 60)
        Me.cmbIDColectivo.Name = "cmbIDColectivo"
        Me.cmbIDColectivo.SelectedIndex = -1
        Me.cmbIDColectivo.SelectedItem = Nothing
        Me.cmbIDColectivo.Size = New System.Drawing.Size(144, 21)
        Me.cmbIDColectivo.TabIndex = 3
        Me.lblIDColectivo.Location = New System.Drawing.Point(520, 64)
        Me.lblIDColectivo.Name = "lblIDColectivo"
        Me.lblIDColectivo.Size = New System.Drawing.Size(60, 13)
        Me.lblIDColectivo.TabIndex = 99
        Me.lblIDColectivo.Text = "Colectivo"
        Me.TryDataBinding(Me.chbCertificado, New System.Windows.Forms.Binding("BindableValue", Me, "Certificado", True))
        Me.chbCertificado.Location = New System.Drawing.Point(456, 62)
        Me.chbCertificado.Name = "chbCertificado"
        Me.chbCertificado.Size = New System.Drawing.Size(15, 23)
        Me.chbCertificado.TabIndex = 2
        Me.lblPorcentaje.Location = New System.Drawing.Point(224, 68)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(19, 13)
        Me.lblPorcentaje.TabIndex = 23
        Me.lblPorcentaje.Text = "%"
        Me.lblDiscapacidad.Location = New System.Drawing.Point(16, 26)
        Me.lblDiscapacidad.Name = "lblDiscapacidad"
        Me.lblDiscapacidad.Size = New System.Drawing.Size(82, 13)
        Me.lblDiscapacidad.TabIndex = 12
        Me.lblDiscapacidad.Text = "Discapacidad"
        Me.lblGrado.Location = New System.Drawing.Point(16, 66)
        Me.lblGrado.Name = "lblGrado"
        Me.lblGrado.Size = New System.Drawing.Size(42, 13)
        Me.lblGrado.TabIndex = 14
        Me.lblGrado.Text = "Grado"
        Me.lblFechaCertificado.Location = New System.Drawing.Point(16, 104)
        Me.lblFechaCertificado.Name = "lblFechaCertificado"
        Me.lblFechaCertificado.Size = New System.Drawing.Size(106, 13)
        Me.lblFechaCertificado.TabIndex = 18
        Me.lblFechaCertificado.Text = "Fecha Certificado"
        Me.lblFechaRenovacion.Location = New System.Drawing.Point(312, 104)
        Me.lblFechaRenovacion.Name = "lblFechaRenovacion"
        Me.lblFechaRenovacion.Size = New System.Drawing.Size(176, 13)
        Me.lblFechaRenovacion.TabIndex = 20
        Me.lblFechaRenovacion.Text = "Fecha Renovación Certificado"
        Me.lblDiagnostico.Location = New System.Drawing.Point(16, 136)
        Me.lblDiagnostico.Name = "lblDiagnostico"
        Me.lblDiagnostico.Size = New System.Drawing.Size(152, 13)
        Me.lblDiagnostico.TabIndex = 4
        Me.lblDiagnostico.Text = "Diagnóstico Discapacidad"
    End Sub

End Class
