Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoFichaTrabajador
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim GridPersContacto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridPerfilIdiomas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridPerfilIdiomas_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEstudios_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridFormacionNR_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridExperiencia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridFormacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxCausa_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFichaTrabajador))

        Me.TryDataBinding(Me.ulDescDiscapacidad2, New System.Windows.Forms.Binding("Text", Me.advIdDiscapacidad2, "DescDiscapacidad", True))
        Me.ulDescDiscapacidad2.ForeColor = System.Drawing.Color.FromArgb(CType(96, Byte), CType(96, Byte), CType(80, Byte))
        Me.ulDescDiscapacidad2.Location = New System.Drawing.Point(224, 24)
        Me.ulDescDiscapacidad2.Name = "ulDescDiscapacidad2"
        Me.ulDescDiscapacidad2.Size = New System.Drawing.Size(504, 23)
        Me.ulDescDiscapacidad2.TabIndex = 22
        '
        'cbxFechaRenovacion
        '
        Me.TryDataBinding(Me.cbxFechaRenovacion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaRenovacionCertificado", True))
        Me.cbxFechaRenovacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaRenovacion.ForeColor = System.Drawing.Color.FromArgb(CType(96, Byte), CType(96, Byte), CType(80, Byte))
        Me.cbxFechaRenovacion.Location = New System.Drawing.Point(496, 100)
        Me.cbxFechaRenovacion.Name = "cbxFechaRenovacion"
        Me.cbxFechaRenovacion.Size = New System.Drawing.Size(121, 21)
        Me.cbxFechaRenovacion.TabIndex = 5
        '
        'cbxFechaCertificado
        '
        Me.TryDataBinding(Me.cbxFechaCertificado, New System.Windows.Forms.Binding("BindableValue", Me, "FechaCertificado", True))
        Me.cbxFechaCertificado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaCertificado.ForeColor = System.Drawing.Color.FromArgb(CType(96, Byte), CType(96, Byte), CType(80, Byte))
        Me.cbxFechaCertificado.Location = New System.Drawing.Point(124, 100)
        Me.cbxFechaCertificado.Name = "cbxFechaCertificado"
        Me.cbxFechaCertificado.Size = New System.Drawing.Size(121, 21)
        Me.cbxFechaCertificado.TabIndex = 4
        '
        'ntbGrado
        '
        Me.TryDataBinding(Me.ntbGrado, New System.Windows.Forms.Binding("Value", Me, "Grado", True))
        Me.ntbGrado.DisabledBackColor = System.Drawing.Color.White
        Me.ntbGrado.Location = New System.Drawing.Point(124, 64)
        Me.ntbGrado.Name = "ntbGrado"
        Me.ntbGrado.Size = New System.Drawing.Size(95, 21)
        Me.ntbGrado.TabIndex = 1

        '
        'advIdDiscapacidad2
        '
        Me.TryDataBinding(Me.advIdDiscapacidad2, New System.Windows.Forms.Binding("Text", Me, "IDDiscapacidad", True))
        Me.advIdDiscapacidad2.DisabledBackColor = System.Drawing.Color.White
        Me.advIdDiscapacidad2.EntityName = "RHTipoDiscapacidad"
        Me.advIdDiscapacidad2.Location = New System.Drawing.Point(124, 24)
        Me.advIdDiscapacidad2.Name = "advIdDiscapacidad2"
        Me.advIdDiscapacidad2.PrimaryDataFields = "IDDiscapacidad"
        Me.advIdDiscapacidad2.SecondaryDataFields = "IDDiscapacidad"
        Me.advIdDiscapacidad2.Size = New System.Drawing.Size(95, 23)
        Me.advIdDiscapacidad2.TabIndex = 0
        '
        'txtDiagnosticoDiscapacidad
        '
        Me.TryDataBinding(Me.txtDiagnosticoDiscapacidad, New System.Windows.Forms.Binding("Text", Me, "DiagnosticoDiscapacidad", True))
        Me.txtDiagnosticoDiscapacidad.DisabledBackColor = System.Drawing.Color.White
        Me.txtDiagnosticoDiscapacidad.Location = New System.Drawing.Point(8, 156)
        Me.txtDiagnosticoDiscapacidad.Multiline = True
        Me.txtDiagnosticoDiscapacidad.Name = "txtDiagnosticoDiscapacidad"
        Me.txtDiagnosticoDiscapacidad.Size = New System.Drawing.Size(728, 97)
        Me.txtDiagnosticoDiscapacidad.TabIndex = 6
        '
        'lblCertificado
        '
        Me.lblCertificado.Location = New System.Drawing.Point(312, 66)
        Me.lblCertificado.Name = "lblCertificado"
        Me.lblCertificado.Size = New System.Drawing.Size(142, 13)
        Me.lblCertificado.TabIndex = 37
        Me.lblCertificado.Text = "Certificado Permanente"
        '
        'TabPagePersonaContacto
        '
        Me.TabPagePersonaContacto.Controls.Add(Me.GridPersContacto)
        Me.TabPagePersonaContacto.Key = "PersonaContacto"
        Me.TabPagePersonaContacto.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePersonaContacto.Name = "TabPagePersonaContacto"
        Me.TabPagePersonaContacto.Size = New System.Drawing.Size(742, 540)
        Me.TabPagePersonaContacto.TabStop = True
        Me.TabPagePersonaContacto.Text = "Personas Contacto"
        '
        'GridPersContacto
        '
        GridPersContacto_DesignTimeLayout.LayoutString = resources.GetString("GridPersContacto_DesignTimeLayout.LayoutString")
        Me.GridPersContacto.DesignTimeLayout = GridPersContacto_DesignTimeLayout
        Me.GridPersContacto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPersContacto.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridPersContacto.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPersContacto.EntityName = "RHOperarioPersonaContacto"
        Me.GridPersContacto.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridPersContacto.Location = New System.Drawing.Point(0, 0)
        Me.GridPersContacto.Name = "GridPersContacto"
        Me.GridPersContacto.PrimaryDataFields = "IDOperario"
        Me.GridPersContacto.SecondaryDataFields = "IDOperario"
        Me.GridPersContacto.Size = New System.Drawing.Size(742, 540)
        Me.GridPersContacto.TabIndex = 1
        Me.GridPersContacto.ViewName = "vMntoRHOperarioPersonaContacto"
        '
        'TabPagePerfil
        '
        Me.TabPagePerfil.Controls.Add(Me.TabPerfilProfesional)
        Me.TabPagePerfil.Key = "Perfil"
        Me.TabPagePerfil.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePerfil.Name = "TabPagePerfil"
        Me.TabPagePerfil.Size = New System.Drawing.Size(742, 540)
        Me.TabPagePerfil.TabStop = True
        Me.TabPagePerfil.Text = "Perfil Profesional"
        '
        'TabPerfilProfesional
        '
        Me.TabPerfilProfesional.BackColor = System.Drawing.Color.White
        Me.TabPerfilProfesional.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPerfilProfesional.Location = New System.Drawing.Point(0, 0)
        Me.TabPerfilProfesional.Name = "TabPerfilProfesional"
        Me.TabPerfilProfesional.Size = New System.Drawing.Size(742, 540)
        Me.TabPerfilProfesional.TabIndex = 0
        Me.TabPerfilProfesional.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageIdiomas, Me.TabPageNivelAcademico, Me.TabPageExperiencia})
        Me.TabPerfilProfesional.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Left
        Me.TabPerfilProfesional.UseThemes = True
        '
        'TabPageIdiomas
        '
        Me.TabPageIdiomas.Controls.Add(Me.GridPerfilIdiomas)
        Me.TabPageIdiomas.Location = New System.Drawing.Point(1, 1)
        Me.TabPageIdiomas.Name = "TabPageIdiomas"
        Me.TabPageIdiomas.Size = New System.Drawing.Size(719, 538)
        Me.TabPageIdiomas.TabStop = True
        Me.TabPageIdiomas.Text = "Idiomas"
        '
        'GridPerfilIdiomas
        '
        Me.GridPerfilIdiomas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdIdioma", "Idioma", "IdIdioma", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescIdioma", "DescIdioma")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdIdiomaTitulo", "RHIdiomaTitulo", "IDIdiomaTitulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescIdiomaTitulo", "DescIdiomaTitulo")}))})
        GridPerfilIdiomas_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridPerfilIdiomas_DesignTimeLayout_Reference_0.Instance"), Object)
        GridPerfilIdiomas_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridPerfilIdiomas_DesignTimeLayout_Reference_0})
        GridPerfilIdiomas_DesignTimeLayout.LayoutString = resources.GetString("GridPerfilIdiomas_DesignTimeLayout.LayoutString")
        Me.GridPerfilIdiomas.DesignTimeLayout = GridPerfilIdiomas_DesignTimeLayout
        Me.GridPerfilIdiomas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPerfilIdiomas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridPerfilIdiomas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPerfilIdiomas.EntityName = "RHOperarioIdioma"
        Me.GridPerfilIdiomas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridPerfilIdiomas.ImageList = Me.ImageList1
        Me.GridPerfilIdiomas.Location = New System.Drawing.Point(0, 0)
        Me.GridPerfilIdiomas.Name = "GridPerfilIdiomas"
        Me.GridPerfilIdiomas.PrimaryDataFields = "IdOperario"
        Me.GridPerfilIdiomas.SecondaryDataFields = "IdOperario"
        Me.GridPerfilIdiomas.Size = New System.Drawing.Size(719, 538)
        Me.GridPerfilIdiomas.TabIndex = 0
        Me.GridPerfilIdiomas.ViewName = "vMntoRHOperarioIdioma"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        '
        'TabPageNivelAcademico
        '
        Me.TabPageNivelAcademico.Controls.Add(Me.pnlEstudios)
        Me.TabPageNivelAcademico.Controls.Add(Me.Splitter1)
        Me.TabPageNivelAcademico.Controls.Add(Me.pnlFormacionNR)
        Me.TabPageNivelAcademico.Location = New System.Drawing.Point(1, 1)
        Me.TabPageNivelAcademico.Name = "TabPageNivelAcademico"
        Me.TabPageNivelAcademico.Size = New System.Drawing.Size(719, 538)
        Me.TabPageNivelAcademico.TabStop = True
        Me.TabPageNivelAcademico.Text = "Nivel Académico"
        '
        'pnlEstudios
        '
        Me.pnlEstudios.Controls.Add(Me.GridEstudios)
        Me.pnlEstudios.Controls.Add(Me.pnllblEstudios)
        Me.pnlEstudios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlEstudios.Location = New System.Drawing.Point(0, 0)
        Me.pnlEstudios.Name = "pnlEstudios"
        Me.pnlEstudios.Size = New System.Drawing.Size(719, 317)
        Me.pnlEstudios.TabIndex = 4
        '
        'GridEstudios
        '
        Me.GridEstudios.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDNivelAcademico", "RHNivelAcademico", "IDNivelAcademico", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescNivelAcademico", "DescNivelAcademico")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdEstudio", "RHNivelEstudio", "IdEstudio", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescEstudio", "DescEstudio")}))})
        GridEstudios_DesignTimeLayout.LayoutString = resources.GetString("GridEstudios_DesignTimeLayout.LayoutString")
        Me.GridEstudios.DesignTimeLayout = GridEstudios_DesignTimeLayout
        Me.GridEstudios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEstudios.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEstudios.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEstudios.EntityName = "RHOperarioEstudios"
        Me.GridEstudios.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEstudios.Location = New System.Drawing.Point(0, 24)
        Me.GridEstudios.Name = "GridEstudios"
        Me.GridEstudios.PrimaryDataFields = "IdOperario"
        Me.GridEstudios.SecondaryDataFields = "IdOperario"
        Me.GridEstudios.Size = New System.Drawing.Size(719, 293)
        Me.GridEstudios.TabIndex = 1
        Me.GridEstudios.ViewName = "vMntoRHOperarioEstudios"
        '
        'pnllblEstudios
        '
        Me.pnllblEstudios.Controls.Add(Me.lblEstudios)
        Me.pnllblEstudios.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnllblEstudios.Location = New System.Drawing.Point(0, 0)
        Me.pnllblEstudios.Name = "pnllblEstudios"
        Me.pnllblEstudios.Size = New System.Drawing.Size(719, 24)
        Me.pnllblEstudios.TabIndex = 0
        '
        'lblEstudios
        '
        Me.lblEstudios.Location = New System.Drawing.Point(4, 4)
        Me.lblEstudios.Name = "lblEstudios"
        Me.lblEstudios.Size = New System.Drawing.Size(54, 13)
        Me.lblEstudios.TabIndex = 0
        Me.lblEstudios.Text = "Estudios"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 317)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(719, 5)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        '
        'pnlFormacionNR
        '
        Me.pnlFormacionNR.Controls.Add(Me.GridFormacionNR)
        Me.pnlFormacionNR.Controls.Add(Me.pnllblFormacionNR)
        Me.pnlFormacionNR.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFormacionNR.Location = New System.Drawing.Point(0, 322)
        Me.pnlFormacionNR.Name = "pnlFormacionNR"
        Me.pnlFormacionNR.Size = New System.Drawing.Size(719, 216)
        Me.pnlFormacionNR.TabIndex = 2
        '
        'GridFormacionNR
        '
        GridFormacionNR_DesignTimeLayout.LayoutString = resources.GetString("GridFormacionNR_DesignTimeLayout.LayoutString")
        Me.GridFormacionNR.DesignTimeLayout = GridFormacionNR_DesignTimeLayout
        Me.GridFormacionNR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFormacionNR.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridFormacionNR.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridFormacionNR.EntityName = "RHOperarioFormacionNR"
        Me.GridFormacionNR.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridFormacionNR.Location = New System.Drawing.Point(0, 24)
        Me.GridFormacionNR.Name = "GridFormacionNR"
        Me.GridFormacionNR.PrimaryDataFields = "IdOperario"
        Me.GridFormacionNR.SecondaryDataFields = "IdOperario"
        Me.GridFormacionNR.Size = New System.Drawing.Size(719, 192)
        Me.GridFormacionNR.TabIndex = 3
        Me.GridFormacionNR.ViewName = "vMntoOperarioFormacionNR"
        '
        'pnllblFormacionNR
        '
        Me.pnllblFormacionNR.Controls.Add(Me.lblFormacionNoReglada)
        Me.pnllblFormacionNR.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnllblFormacionNR.Location = New System.Drawing.Point(0, 0)
        Me.pnllblFormacionNR.Name = "pnllblFormacionNR"
        Me.pnllblFormacionNR.Size = New System.Drawing.Size(719, 24)
        Me.pnllblFormacionNR.TabIndex = 2
        '
        'lblFormacionNoReglada
        '
        Me.lblFormacionNoReglada.Location = New System.Drawing.Point(4, 4)
        Me.lblFormacionNoReglada.Name = "lblFormacionNoReglada"
        Me.lblFormacionNoReglada.Size = New System.Drawing.Size(134, 13)
        Me.lblFormacionNoReglada.TabIndex = 0
        Me.lblFormacionNoReglada.Text = "Formación no Reglada"
        '
        'TabPageExperiencia
        '
        Me.TabPageExperiencia.Controls.Add(Me.pnlExperiencia)
        Me.TabPageExperiencia.Location = New System.Drawing.Point(1, 1)
        Me.TabPageExperiencia.Name = "TabPageExperiencia"
        Me.TabPageExperiencia.Size = New System.Drawing.Size(719, 538)
        Me.TabPageExperiencia.TabStop = True
        Me.TabPageExperiencia.Text = "Experiencia Laboral"
        '
        'pnlExperiencia
        '
        Me.pnlExperiencia.Controls.Add(Me.GridExperiencia)
        Me.pnlExperiencia.Controls.Add(Me.pnllblExperiencia)
        Me.pnlExperiencia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlExperiencia.Location = New System.Drawing.Point(0, 0)
        Me.pnlExperiencia.Name = "pnlExperiencia"
        Me.pnlExperiencia.Size = New System.Drawing.Size(719, 538)
        Me.pnlExperiencia.TabIndex = 0
        '
        'GridExperiencia
        '
        GridExperiencia_DesignTimeLayout.LayoutString = resources.GetString("GridExperiencia_DesignTimeLayout.LayoutString")
        Me.GridExperiencia.DesignTimeLayout = GridExperiencia_DesignTimeLayout
        Me.GridExperiencia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridExperiencia.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridExperiencia.EntityName = "RHOperarioExperiencia"
        Me.GridExperiencia.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridExperiencia.Location = New System.Drawing.Point(0, 24)
        Me.GridExperiencia.Name = "GridExperiencia"
        Me.GridExperiencia.PrimaryDataFields = "IdOperario"
        Me.GridExperiencia.SecondaryDataFields = "IdOperario"
        Me.GridExperiencia.Size = New System.Drawing.Size(719, 514)
        Me.GridExperiencia.TabIndex = 1
        Me.GridExperiencia.ViewName = "vMntoRHOperarioExperiencia"
        '
        'pnllblExperiencia
        '
        Me.pnllblExperiencia.Controls.Add(Me.lblExperiencia)
        Me.pnllblExperiencia.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnllblExperiencia.Location = New System.Drawing.Point(0, 0)
        Me.pnllblExperiencia.Name = "pnllblExperiencia"
        Me.pnllblExperiencia.Size = New System.Drawing.Size(719, 24)
        Me.pnllblExperiencia.TabIndex = 0
        '
        'lblExperiencia
        '
        Me.lblExperiencia.Location = New System.Drawing.Point(4, 4)
        Me.lblExperiencia.Name = "lblExperiencia"
        Me.lblExperiencia.Size = New System.Drawing.Size(120, 13)
        Me.lblExperiencia.TabIndex = 0
        Me.lblExperiencia.Text = "Experiencia laboral "
        '
        'TabPageFormacion
        '
        Me.TabPageFormacion.Controls.Add(Me.GridFormacion)
        Me.TabPageFormacion.Key = "Formacion"
        Me.TabPageFormacion.Location = New System.Drawing.Point(1, 21)
        Me.TabPageFormacion.Name = "TabPageFormacion"
        Me.TabPageFormacion.Size = New System.Drawing.Size(742, 540)
        Me.TabPageFormacion.TabStop = True
        Me.TabPageFormacion.Text = "Formación"
        '
        'GridFormacion
        '
        GridFormacion_DesignTimeLayout.LayoutString = resources.GetString("GridFormacion_DesignTimeLayout.LayoutString")
        Me.GridFormacion.DesignTimeLayout = GridFormacion_DesignTimeLayout
        Me.GridFormacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFormacion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridFormacion.EntityName = Nothing
        Me.GridFormacion.Location = New System.Drawing.Point(0, 0)
        Me.GridFormacion.Name = "GridFormacion"
        Me.GridFormacion.PrimaryDataFields = "IdOperario"
        Me.GridFormacion.SecondaryDataFields = "IdOperario"
        Me.GridFormacion.Size = New System.Drawing.Size(742, 540)
        Me.GridFormacion.TabIndex = 0
        Me.GridFormacion.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridFormacion.ViewName = "vMntoRHOperarioFormacion"
        '
        'TabPageContratos
        '
        Me.TabPageContratos.Controls.Add(Me.TabDatosContrato)
        Me.TabPageContratos.Controls.Add(Me.Splitter2)
        Me.TabPageContratos.Controls.Add(Me.GridContratos)
        Me.TabPageContratos.Key = cnCONTRATOS
        Me.TabPageContratos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageContratos.Name = "TabPageContratos"
        Me.TabPageContratos.Size = New System.Drawing.Size(742, 540)
        Me.TabPageContratos.TabStop = True
        Me.TabPageContratos.Text = cnCONTRATOS
        '
        'TabDatosContrato
        '
        Me.TabDatosContrato.BackColor = System.Drawing.Color.White
        Me.TabDatosContrato.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabDatosContrato.Location = New System.Drawing.Point(0, 104)
        Me.TabDatosContrato.Name = "TabDatosContrato"
        Me.TabDatosContrato.Size = New System.Drawing.Size(742, 436)
        Me.TabDatosContrato.TabIndex = 72
        Me.TabDatosContrato.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageDetalleContrato, Me.TabPageExcedencias, Me.TabPageContratoAnotaciones, Me.TabPageHistorial})
        Me.TabDatosContrato.UseThemes = True
        '
        'TabPageDetalleContrato
        '
        Me.TabPageDetalleContrato.Controls.Add(Me.TabDetallesContrato)
        Me.TabPageDetalleContrato.Controls.Add(Me.pnlFichaContrato)
        Me.TabPageDetalleContrato.Key = "Detalle"
        Me.TabPageDetalleContrato.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDetalleContrato.Name = "TabPageDetalleContrato"
        Me.TabPageDetalleContrato.Size = New System.Drawing.Size(740, 414)
        Me.TabPageDetalleContrato.TabStop = True
        Me.TabPageDetalleContrato.Text = "Detalle Contrato"
        '
        'TabDetallesContrato
        '
        Me.TabDetallesContrato.BackColor = System.Drawing.Color.White
        Me.TabDetallesContrato.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabDetallesContrato.Location = New System.Drawing.Point(0, 276)
        Me.TabDetallesContrato.Name = "TabDetallesContrato"
        Me.TabDetallesContrato.Size = New System.Drawing.Size(740, 138)
        Me.TabDetallesContrato.TabIndex = 93
        Me.TabDetallesContrato.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageSustituye, Me.TabPageSubvencion, Me.TabPageSS})
        Me.TabDetallesContrato.UseThemes = True
        '
        'TabPageSustituye
        '
        Me.TabPageSustituye.Controls.Add(Me.lblInformacion)
        Me.TabPageSustituye.Controls.Add(Me.lblInfoITAbierta)
        Me.TabPageSustituye.Controls.Add(Me.ulDescOperarioSustituye)
        Me.TabPageSustituye.Controls.Add(Me.advIdOperarioSustituye)
        Me.TabPageSustituye.Controls.Add(Me.ulDatosSituacion)
        Me.TabPageSustituye.Controls.Add(Me.ulDescCategoriaLaboral)
        Me.TabPageSustituye.Controls.Add(Me.lblCategoria)
        Me.TabPageSustituye.Controls.Add(Me.cbxCausa)
        Me.TabPageSustituye.Controls.Add(Me.lblCausa)
        Me.TabPageSustituye.Controls.Add(Me.lblSustituyeA)
        Me.TabPageSustituye.Key = "Sustitucion"
        Me.TabPageSustituye.Location = New System.Drawing.Point(1, 21)
        Me.TabPageSustituye.Name = "TabPageSustituye"
        Me.TabPageSustituye.Size = New System.Drawing.Size(738, 116)
        Me.TabPageSustituye.TabStop = True
        Me.TabPageSustituye.Text = "Sustitución"
        '
        'lblInformacion
        '
        Me.lblInformacion.Location = New System.Drawing.Point(8, 48)
        Me.lblInformacion.Name = "lblInformacion"
        Me.lblInformacion.Size = New System.Drawing.Size(76, 13)
        Me.lblInformacion.TabIndex = 97
        Me.lblInformacion.Text = "Información"
        '
        'lblInfoITAbierta
        '
        Me.lblInfoITAbierta.Location = New System.Drawing.Point(355, 75)
        Me.lblInfoITAbierta.Name = "lblInfoITAbierta"
        Me.lblInfoITAbierta.Size = New System.Drawing.Size(0, 13)
        Me.lblInfoITAbierta.TabIndex = 96
        '
        'ulDescOperarioSustituye
        '
        Me.ulDescOperarioSustituye.Location = New System.Drawing.Point(166, 19)
        Me.ulDescOperarioSustituye.Name = "ulDescOperarioSustituye"
        Me.ulDescOperarioSustituye.Size = New System.Drawing.Size(180, 23)
        Me.ulDescOperarioSustituye.TabIndex = 83
        '
        'advIdOperarioSustituye
        '
        Me.advIdOperarioSustituye.DisabledBackColor = System.Drawing.Color.White
        Me.advIdOperarioSustituye.EntityName = "RHOperarioContrato"
        Me.advIdOperarioSustituye.Location = New System.Drawing.Point(98, 19)
        Me.advIdOperarioSustituye.Name = "advIdOperarioSustituye"
        Me.advIdOperarioSustituye.PrimaryDataFields = "IdOperario"
        Me.advIdOperarioSustituye.SecondaryDataFields = "IdOperario"
        Me.advIdOperarioSustituye.Size = New System.Drawing.Size(64, 23)
        Me.advIdOperarioSustituye.TabIndex = 94
        '
        'ulDatosSituacion
        '
        Me.ulDatosSituacion.Location = New System.Drawing.Point(98, 48)
        Me.ulDatosSituacion.Name = "ulDatosSituacion"
        Me.ulDatosSituacion.Size = New System.Drawing.Size(630, 23)
        Me.ulDatosSituacion.TabIndex = 78
        '
        'ulDescCategoriaLaboral
        '
        Me.ulDescCategoriaLaboral.Location = New System.Drawing.Point(466, 16)
        Me.ulDescCategoriaLaboral.Name = "ulDescCategoriaLaboral"
        Me.ulDescCategoriaLaboral.Size = New System.Drawing.Size(264, 23)
        Me.ulDescCategoriaLaboral.TabIndex = 77
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(354, 18)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(109, 13)
        Me.lblCategoria.TabIndex = 76
        Me.lblCategoria.Text = "Categoría Laboral"
        '
        'cbxCausa
        '
        Me.cbxCausa.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxCausa_DesignTimeLayout.LayoutString = resources.GetString("cbxCausa_DesignTimeLayout.LayoutString")
        Me.cbxCausa.DesignTimeLayout = cbxCausa_DesignTimeLayout
        Me.cbxCausa.DisabledBackColor = System.Drawing.Color.White
        Me.cbxCausa.DisplayMember = "DescSustitucion"
        Me.cbxCausa.EntityName = "RHSustitucion"
        Me.cbxCausa.Location = New System.Drawing.Point(98, 75)
        Me.cbxCausa.Name = "cbxCausa"
        Me.cbxCausa.PrimaryDataFields = "IdSustitucion"
        Me.cbxCausa.SecondaryDataFields = "IdSustitucion"
        Me.cbxCausa.SelectedIndex = -1
        Me.cbxCausa.SelectedItem = Nothing
        Me.cbxCausa.Size = New System.Drawing.Size(248, 21)
        Me.cbxCausa.TabIndex = 95
        '
        'lblCausa
        '
        Me.lblCausa.Location = New System.Drawing.Point(8, 76)
        Me.lblCausa.Name = "lblCausa"
        Me.lblCausa.Size = New System.Drawing.Size(43, 13)
        Me.lblCausa.TabIndex = 75
        Me.lblCausa.Text = "Causa"
        '
        'lblSustituyeA
        '
        Me.lblSustituyeA.Location = New System.Drawing.Point(8, 18)
        Me.lblSustituyeA.Name = "lblSustituyeA"
        Me.lblSustituyeA.Size = New System.Drawing.Size(71, 13)
        Me.lblSustituyeA.TabIndex = 74
        Me.lblSustituyeA.Text = "Sustituye a"
        '
        'TabPageSubvencion
        '
        Me.TabPageSubvencion.Controls.Add(Me.pnlSubvencionTexto)
        Me.TabPageSubvencion.Controls.Add(Me.pnlSubvencionTop)
        Me.TabPageSubvencion.Key = "Subvencion"
        Me.TabPageSubvencion.Location = New System.Drawing.Point(1, 21)
        Me.TabPageSubvencion.Name = "TabPageSubvencion"
        Me.TabPageSubvencion.Size = New System.Drawing.Size(738, 116)
        Me.TabPageSubvencion.TabStop = True
        Me.TabPageSubvencion.Text = "Subvención"
        Me.TabPageSubvencion.Visible = False
        '
        'pnlSubvencionTexto
        '
        Me.pnlSubvencionTexto.Controls.Add(Me.txtTextoSubvencion)
        Me.pnlSubvencionTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSubvencionTexto.Location = New System.Drawing.Point(0, 52)
        Me.pnlSubvencionTexto.Name = "pnlSubvencionTexto"
        Me.pnlSubvencionTexto.Padding = New System.Windows.Forms.Padding(8, 0, 5, 5)
        Me.pnlSubvencionTexto.Size = New System.Drawing.Size(738, 64)
        Me.pnlSubvencionTexto.TabIndex = 101
        '
        'txtTextoSubvencion
        '
        Me.txtTextoSubvencion.AcceptsReturn = True
        Me.txtTextoSubvencion.DisabledBackColor = System.Drawing.Color.White
        Me.txtTextoSubvencion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTextoSubvencion.Location = New System.Drawing.Point(8, 0)
        Me.txtTextoSubvencion.Multiline = True
        Me.txtTextoSubvencion.Name = "txtTextoSubvencion"
        Me.txtTextoSubvencion.Size = New System.Drawing.Size(725, 59)
        Me.txtTextoSubvencion.TabIndex = 102
        '
        'pnlSubvencionTop
        '
        Me.pnlSubvencionTop.Controls.Add(Me.lblTextoSubvencion)
        Me.pnlSubvencionTop.Controls.Add(Me.ulDescSubvencion)
        Me.pnlSubvencionTop.Controls.Add(Me.advIdSubvencion)
        Me.pnlSubvencionTop.Controls.Add(Me.lblIdSubvencion)
        Me.pnlSubvencionTop.Controls.Add(Me.cbxFinSubvencion)
        Me.pnlSubvencionTop.Controls.Add(Me.lblFinSubvencion)
        Me.pnlSubvencionTop.Controls.Add(Me.cbxInicioSubvencion)
        Me.pnlSubvencionTop.Controls.Add(Me.lblInicioSubvencion)
        Me.pnlSubvencionTop.Controls.Add(Me.chkVigenteSubvencion)
        Me.pnlSubvencionTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSubvencionTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlSubvencionTop.Name = "pnlSubvencionTop"
        Me.pnlSubvencionTop.Size = New System.Drawing.Size(738, 52)
        Me.pnlSubvencionTop.TabIndex = 96
        '
        'lblTextoSubvencion
        '
        Me.lblTextoSubvencion.Location = New System.Drawing.Point(8, 31)
        Me.lblTextoSubvencion.Name = "lblTextoSubvencion"
        Me.lblTextoSubvencion.Size = New System.Drawing.Size(38, 13)
        Me.lblTextoSubvencion.TabIndex = 18
        Me.lblTextoSubvencion.Text = "Texto"
        '
        'ulDescSubvencion
        '
        Me.ulDescSubvencion.Location = New System.Drawing.Point(602, 3)
        Me.ulDescSubvencion.Name = "ulDescSubvencion"
        Me.ulDescSubvencion.Size = New System.Drawing.Size(128, 24)
        Me.ulDescSubvencion.TabIndex = 17
        '
        'advIdSubvencion
        '
        Me.advIdSubvencion.DisabledBackColor = System.Drawing.Color.White
        Me.advIdSubvencion.EntityName = "RHSubvencion"
        Me.advIdSubvencion.Location = New System.Drawing.Point(542, 6)
        Me.advIdSubvencion.Name = "advIdSubvencion"
        Me.advIdSubvencion.PrimaryDataFields = "IDSubvencion"
        Me.advIdSubvencion.SecondaryDataFields = "IDSubvencion"
        Me.advIdSubvencion.Size = New System.Drawing.Size(56, 23)
        Me.advIdSubvencion.TabIndex = 100
        '
        'lblIdSubvencion
        '
        Me.lblIdSubvencion.Location = New System.Drawing.Point(437, 10)
        Me.lblIdSubvencion.Name = "lblIdSubvencion"
        Me.lblIdSubvencion.Size = New System.Drawing.Size(101, 13)
        Me.lblIdSubvencion.TabIndex = 15
        Me.lblIdSubvencion.Text = "Tipo Subvención"
        '
        'cbxFinSubvencion
        '
        Me.cbxFinSubvencion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFinSubvencion.Location = New System.Drawing.Point(334, 6)
        Me.cbxFinSubvencion.Name = "cbxFinSubvencion"
        Me.cbxFinSubvencion.Size = New System.Drawing.Size(96, 21)
        Me.cbxFinSubvencion.TabIndex = 99
        '
        'lblFinSubvencion
        '
        Me.lblFinSubvencion.Location = New System.Drawing.Point(269, 7)
        Me.lblFinSubvencion.Name = "lblFinSubvencion"
        Me.lblFinSubvencion.Size = New System.Drawing.Size(60, 13)
        Me.lblFinSubvencion.TabIndex = 13
        Me.lblFinSubvencion.Text = "Fecha Fin"
        '
        'cbxInicioSubvencion
        '
        Me.cbxInicioSubvencion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxInicioSubvencion.Location = New System.Drawing.Point(164, 6)
        Me.cbxInicioSubvencion.Name = "cbxInicioSubvencion"
        Me.cbxInicioSubvencion.Size = New System.Drawing.Size(98, 21)
        Me.cbxInicioSubvencion.TabIndex = 98
        '
        'lblInicioSubvencion
        '
        Me.lblInicioSubvencion.Location = New System.Drawing.Point(86, 7)
        Me.lblInicioSubvencion.Name = "lblInicioSubvencion"
        Me.lblInicioSubvencion.Size = New System.Drawing.Size(75, 13)
        Me.lblInicioSubvencion.TabIndex = 11
        Me.lblInicioSubvencion.Text = "Fecha Inicio"
        '
        'chkVigenteSubvencion
        '
        Me.chkVigenteSubvencion.Location = New System.Drawing.Point(11, 3)
        Me.chkVigenteSubvencion.Name = "chkVigenteSubvencion"
        Me.chkVigenteSubvencion.Size = New System.Drawing.Size(67, 24)
        Me.chkVigenteSubvencion.TabIndex = 97
        Me.chkVigenteSubvencion.Text = "Vigente"
        '
        'TabPageSS
        '
        Me.TabPageSS.Controls.Add(Me.pnlOtrosDatos)
        Me.TabPageSS.Key = "SS"
        Me.TabPageSS.Location = New System.Drawing.Point(1, 21)
        Me.TabPageSS.Name = "TabPageSS"
        Me.TabPageSS.Size = New System.Drawing.Size(738, 116)
        Me.TabPageSS.TabStop = True
        Me.TabPageSS.Text = "Otros Datos"
        Me.TabPageSS.Visible = False
        '
        'pnlOtrosDatos
        '
        Me.pnlOtrosDatos.Controls.Add(Me.chbImprimido)
        Me.pnlOtrosDatos.Controls.Add(Me.chbTramitadoSS)
        Me.pnlOtrosDatos.Controls.Add(Me.chbEnviadoSS)
        Me.pnlOtrosDatos.Controls.Add(Me.pnlSituacionContrato)
        Me.pnlOtrosDatos.Controls.Add(Me.lblSalario)
        Me.pnlOtrosDatos.Controls.Add(Me.lblIDCategoria)
        Me.pnlOtrosDatos.Controls.Add(Me.chbBajoRendimiento)
        Me.pnlOtrosDatos.Controls.Add(Me.ulDescCategoria)
        Me.pnlOtrosDatos.Controls.Add(Me.advIDCategoria)
        Me.pnlOtrosDatos.Controls.Add(Me.ntbSalario)
        Me.pnlOtrosDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlOtrosDatos.Location = New System.Drawing.Point(0, 0)
        Me.pnlOtrosDatos.Name = "pnlOtrosDatos"
        Me.pnlOtrosDatos.Size = New System.Drawing.Size(738, 128)
        Me.pnlOtrosDatos.TabIndex = 106
        '
        'chbImprimido
        '
        Me.chbImprimido.Location = New System.Drawing.Point(16, 54)
        Me.chbImprimido.Name = "chbImprimido"
        Me.chbImprimido.Size = New System.Drawing.Size(88, 23)
        Me.chbImprimido.TabIndex = 112
        Me.chbImprimido.Text = "Impreso"
        '
        'chbTramitadoSS
        '
        Me.chbTramitadoSS.Location = New System.Drawing.Point(16, 32)
        Me.chbTramitadoSS.Name = "chbTramitadoSS"
        Me.chbTramitadoSS.Size = New System.Drawing.Size(88, 23)
        Me.chbTramitadoSS.TabIndex = 111
        Me.chbTramitadoSS.Text = "Tramitado"
        '
        'chbEnviadoSS
        '
        Me.chbEnviadoSS.Location = New System.Drawing.Point(16, 9)
        Me.chbEnviadoSS.Name = "chbEnviadoSS"
        Me.chbEnviadoSS.Size = New System.Drawing.Size(88, 23)
        Me.chbEnviadoSS.TabIndex = 110
        Me.chbEnviadoSS.Text = "Enviado"
        '
        'pnlSituacionContrato
        '
        Me.pnlSituacionContrato.Controls.Add(Me.ulDescSituacionDetalle2)
        Me.pnlSituacionContrato.Controls.Add(Me.advIdSituacionDetalle2)
        Me.pnlSituacionContrato.Controls.Add(Me.ulDescSituacion2)
        Me.pnlSituacionContrato.Controls.Add(Me.advIdSituacion2)
        Me.pnlSituacionContrato.Controls.Add(Me.lblIdSituacion2)
        Me.pnlSituacionContrato.Controls.Add(Me.lblIdSituacionDetalle2)
        Me.pnlSituacionContrato.Location = New System.Drawing.Point(128, 57)
        Me.pnlSituacionContrato.Name = "pnlSituacionContrato"
        Me.pnlSituacionContrato.Size = New System.Drawing.Size(608, 56)

    End Sub

#End Region

End Class
