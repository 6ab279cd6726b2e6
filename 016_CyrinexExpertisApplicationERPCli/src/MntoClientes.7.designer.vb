Partial Public Class MntoClientes
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim GridEXLayoutData6_1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout6_Layout_10_Data_ As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column2.ButtonImage")
        Dim GridEXLayout6_Layout_10_Data_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column4.ButtonImage")
        Dim GridEXLayout6_Layout_10_Data_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column10.ButtonImage")
        Dim GridEXLayoutData8_1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout8_Layout_1_Data_ As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        Dim GridEXLayoutData11_1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayoutData13_1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayoutData4_1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout4_Layout_0_Data_ As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEXLayoutData12_1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayoutData2_1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoClientes))

        Me.pnlTarifasTop.Controls.Add(Me.AdvIDTarifaAbono)
        Me.pnlTarifasTop.Controls.Add(Me.lblTarifaAbono)
        Me.pnlTarifasTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTarifasTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTarifasTop.Name = "pnlTarifasTop"
        Me.pnlTarifasTop.Size = New System.Drawing.Size(702, 39)
        Me.pnlTarifasTop.TabIndex = 77
        '
        'ulblDescTarifaAbono
        '
        Me.TryDataBinding( _
         Me.ulblDescTarifaAbono, _
         New System.Windows.Forms.Binding("Text", Me.AdvIDTarifaAbono, "DescTarifa", True))
        Me.ulblDescTarifaAbono.Location = New System.Drawing.Point(196, 9)
        Me.ulblDescTarifaAbono.Name = "ulblDescTarifaAbono"
        Me.ulblDescTarifaAbono.Size = New System.Drawing.Size(197, 21)
        Me.ulblDescTarifaAbono.TabIndex = 188
        '
        'AdvIDTarifaAbono
        '
        Me.TryDataBinding( _
         Me.AdvIDTarifaAbono, _
         New System.Windows.Forms.Binding("Text", Me, "IDTarifaAbono", True))
        Me.AdvIDTarifaAbono.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTarifaAbono.EntityName = "Tarifa"
        Me.AdvIDTarifaAbono.Location = New System.Drawing.Point(102, 7)
        Me.AdvIDTarifaAbono.Name = "AdvIDTarifaAbono"
        Me.AdvIDTarifaAbono.PrimaryDataFields = "IDTarifaAbono"
        Me.AdvIDTarifaAbono.SecondaryDataFields = "IDTarifa"
        Me.AdvIDTarifaAbono.Size = New System.Drawing.Size(91, 23)
        Me.AdvIDTarifaAbono.TabIndex = 186
        '
        'lblTarifaAbono
        '
        Me.lblTarifaAbono.Location = New System.Drawing.Point(21, 12)
        Me.lblTarifaAbono.Name = "lblTarifaAbono"
        Me.lblTarifaAbono.Size = New System.Drawing.Size(80, 13)
        Me.lblTarifaAbono.TabIndex = 187
        Me.lblTarifaAbono.Text = "Tarifa Abono"
        '
        'TabPagePicFamilias
        '
        Me.TabPagePicFamilias.Controls.Add(Me.jngFamilia)
        Me.TabPagePicFamilias.Controls.Add(Me.Panel2)
        Me.TabPagePicFamilias.Key = "Familias"
        Me.TabPagePicFamilias.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicFamilias.Name = "TabPagePicFamilias"
        Me.TabPagePicFamilias.Size = New System.Drawing.Size(702, 309)
        Me.TabPagePicFamilias.TabStop = True
        Me.TabPagePicFamilias.Text = "Familias"
        '
        'jngFamilia
        '
        Me.jngFamilia.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NumOferta", "OfertaComercialDetalle", "NumOferta", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IdLineaOfertaDetalle", "IdLineaOfertaDetalle")}), "vFrmOfertaComercialDetalle"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipo", "TipoArticulo", "IDTipo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipo", "DescTipo")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFamilia", "Familia", "IDFamilia", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFamilia", "DescFamilia")}))})
        GridEXLayout6_Layout_10_Data_.Instance = CType(resources.GetObject("jngFamilia_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout6_Layout_10_Data_0.Instance = CType(resources.GetObject("jngFamilia_DesignTimeLayout_Reference_1.Instance"), Object)
        GridEXLayout6_Layout_10_Data_1.Instance = CType(resources.GetObject("jngFamilia_DesignTimeLayout_Reference_2.Instance"), Object)
        GridEXLayoutData6_1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayout6_Layout_10_Data_, GridEXLayout6_Layout_10_Data_0, GridEXLayout6_Layout_10_Data_1})
        GridEXLayoutData6_1.LayoutString = resources.GetString("jngFamilia_DesignTimeLayout.LayoutString")
        Me.jngFamilia.DesignTimeLayout = GridEXLayoutData6_1
        Me.jngFamilia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngFamilia.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngFamilia.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.jngFamilia.EntityName = "ClienteDescuentoFamilia"
        Me.jngFamilia.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngFamilia.Location = New System.Drawing.Point(0, 32)
        Me.jngFamilia.Name = "jngFamilia"
        Me.jngFamilia.PrimaryDataFields = "IDCliente"
        Me.jngFamilia.SecondaryDataFields = "IDCliente"
        Me.jngFamilia.Size = New System.Drawing.Size(702, 277)
        Me.jngFamilia.TabIndex = 89
        Me.jngFamilia.Tag = "IdRec=8349:8307:4456:4990:4454:9296:4386:4387:4388:9039:9039:;"
        Me.jngFamilia.ViewName = "VMntoClienteFamiliaDescuento"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.NtbDescuento1)
        Me.Panel2.Controls.Add(Me.LblDescuento1)
        Me.Panel2.Controls.Add(Me.lblfwiDto)
        Me.Panel2.Controls.Add(Me.fwiDto)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(702, 32)
        Me.Panel2.TabIndex = 92
        '
        'NtbDescuento1
        '
        Me.TryDataBinding( _
         Me.NtbDescuento1, _
         New System.Windows.Forms.Binding("Value", Me, "DtoComercialLinea", True))
        Me.NtbDescuento1.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDescuento1.Location = New System.Drawing.Point(395, 6)
        Me.NtbDescuento1.Name = "NtbDescuento1"
        Me.NtbDescuento1.Size = New System.Drawing.Size(72, 21)
        Me.NtbDescuento1.TabIndex = 97
        '
        'LblDescuento1
        '
        Me.LblDescuento1.Location = New System.Drawing.Point(311, 9)
        Me.LblDescuento1.Name = "LblDescuento1"
        Me.LblDescuento1.Size = New System.Drawing.Size(78, 13)
        Me.LblDescuento1.TabIndex = 96
        Me.LblDescuento1.Text = "Descuento 1"
        '
        'lblfwiDto
        '
        Me.lblfwiDto.Location = New System.Drawing.Point(88, 9)
        Me.lblfwiDto.Name = "lblfwiDto"
        Me.lblfwiDto.Size = New System.Drawing.Size(93, 13)
        Me.lblfwiDto.TabIndex = 95
        Me.lblfwiDto.Text = "Dto. Comercial"
        '
        'fwiDto
        '
        Me.TryDataBinding( _
         Me.fwiDto, _
         New System.Windows.Forms.Binding("Value", Me, "DtoComercial", True))
        Me.fwiDto.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDto.Location = New System.Drawing.Point(185, 6)
        Me.fwiDto.MaxLength = 15
        Me.fwiDto.Name = "fwiDto"
        Me.fwiDto.Size = New System.Drawing.Size(72, 21)
        Me.fwiDto.TabIndex = 92
        '
        'TabPagePicPromociones
        '
        Me.TabPagePicPromociones.Controls.Add(Me.jngPromociones)
        Me.TabPagePicPromociones.Key = "Promociones"
        Me.TabPagePicPromociones.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicPromociones.Name = "TabPagePicPromociones"
        Me.TabPagePicPromociones.Size = New System.Drawing.Size(702, 309)
        Me.TabPagePicPromociones.TabStop = True
        Me.TabPagePicPromociones.Text = "Promociones"
        '
        'jngPromociones
        '
        Me.jngPromociones.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPromocion", "PromocionCabecera", "IDPromocion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescPromocion", "DescPromocion")}))})
        GridEXLayout8_Layout_1_Data_.Instance = CType(resources.GetObject("jngPromociones_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayoutData8_1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayout8_Layout_1_Data_})
        GridEXLayoutData8_1.LayoutString = resources.GetString("jngPromociones_DesignTimeLayout.LayoutString")
        Me.jngPromociones.DesignTimeLayout = GridEXLayoutData8_1
        Me.jngPromociones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngPromociones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.jngPromociones.EntityName = "ClientePromocion"
        Me.jngPromociones.Location = New System.Drawing.Point(0, 0)
        Me.jngPromociones.Name = "jngPromociones"
        Me.jngPromociones.PrimaryDataFields = "IDCliente"
        Me.jngPromociones.SecondaryDataFields = "IDCliente"
        Me.jngPromociones.Size = New System.Drawing.Size(702, 309)
        Me.jngPromociones.TabIndex = 80
        Me.jngPromociones.Tag = "IdRec=8307:6497:6498:4689:;"
        Me.jngPromociones.ViewName = "vfrmMntoClientePromocion"
        '
        'TabPagePicVacaciones
        '
        Me.TabPagePicVacaciones.Controls.Add(Me.jngVacaciones)
        Me.TabPagePicVacaciones.Controls.Add(Me.PnlMsgVacaciones)
        Me.TabPagePicVacaciones.Key = "Vacaciones"
        Me.TabPagePicVacaciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicVacaciones.Name = "TabPagePicVacaciones"
        Me.TabPagePicVacaciones.Size = New System.Drawing.Size(702, 309)
        Me.TabPagePicVacaciones.TabStop = True
        Me.TabPagePicVacaciones.Text = "Vacaciones"
        '
        'jngVacaciones
        '
        GridEXLayoutData11_1.LayoutString = resources.GetString("jngVacaciones_DesignTimeLayout.LayoutString")
        Me.jngVacaciones.DesignTimeLayout = GridEXLayoutData11_1
        Me.jngVacaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngVacaciones.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngVacaciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.jngVacaciones.EntityName = "ClienteVacaciones"
        Me.jngVacaciones.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngVacaciones.Location = New System.Drawing.Point(0, 0)
        Me.jngVacaciones.Name = "jngVacaciones"
        Me.jngVacaciones.PrimaryDataFields = "IDCliente"
        Me.jngVacaciones.SecondaryDataFields = "IDCliente"
        Me.jngVacaciones.Size = New System.Drawing.Size(702, 277)
        Me.jngVacaciones.TabIndex = 85
        Me.jngVacaciones.Tag = "IdRec=7389:8307:4841:4633:7390:7391:7392:;"
        Me.jngVacaciones.ViewName = "VFrmMntoClienteVacaciones"
        '
        'PnlMsgVacaciones
        '
        Me.PnlMsgVacaciones.Controls.Add(Me.TxtMsgVacaciones)
        Me.PnlMsgVacaciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlMsgVacaciones.Location = New System.Drawing.Point(0, 277)
        Me.PnlMsgVacaciones.Name = "PnlMsgVacaciones"
        Me.PnlMsgVacaciones.Size = New System.Drawing.Size(702, 32)
        Me.PnlMsgVacaciones.TabIndex = 86
        '
        'TxtMsgVacaciones
        '
        Me.TxtMsgVacaciones.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TxtMsgVacaciones.DisabledBackColor = System.Drawing.Color.White
        Me.TxtMsgVacaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtMsgVacaciones.ForeColor = System.Drawing.Color.Red
        Me.TxtMsgVacaciones.Location = New System.Drawing.Point(0, 0)
        Me.TxtMsgVacaciones.Multiline = True
        Me.TxtMsgVacaciones.Name = "TxtMsgVacaciones"
        Me.TxtMsgVacaciones.Size = New System.Drawing.Size(702, 32)
        Me.TxtMsgVacaciones.TabIndex = 0
        Me.TxtMsgVacaciones.Text = "*** Si se ponen fechas alternativas es importante establecer un año coherente, es" & _
            " decir se deberá tener en cuenta si la fecha alternativa va a ser en el mismo añ" & _
            "o, el año anterior o el siguiente"
        '
        'TabPagePicGeneral
        '
        Me.TabPagePicGeneral.Controls.Add(Me.ulblDescCNAE)
        Me.TabPagePicGeneral.Controls.Add(Me.AdvIDCNAE)
        Me.TabPagePicGeneral.Controls.Add(Me.lblCNAE)
        Me.TabPagePicGeneral.Controls.Add(Me.TxtNIFRepresen)
        Me.TabPagePicGeneral.Controls.Add(Me.LblNIFRepresen)
        Me.TabPagePicGeneral.Controls.Add(Me.FrameBloqueo)
        Me.TabPagePicGeneral.Controls.Add(Me.lblFwiIDProveedorAsociado)
        Me.TabPagePicGeneral.Controls.Add(Me.lblcFwiIDProveedorAsociado)
        Me.TabPagePicGeneral.Controls.Add(Me.FwiIDProveedorAsociado)
        Me.TabPagePicGeneral.Controls.Add(Me.lblfwiFechaAlta)
        Me.TabPagePicGeneral.Controls.Add(Me.fwiFechaAlta)
        Me.TabPagePicGeneral.Key = "General"
        Me.TabPagePicGeneral.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicGeneral.Name = "TabPagePicGeneral"
        Me.TabPagePicGeneral.Size = New System.Drawing.Size(702, 309)
        Me.TabPagePicGeneral.TabStop = True
        Me.TabPagePicGeneral.Text = "General"
        '
        'ulblDescCNAE
        '
        Me.TryDataBinding( _
         Me.ulblDescCNAE, _
         New System.Windows.Forms.Binding("Text", Me.AdvIDCNAE, "DescCNAE", True))
        Me.ulblDescCNAE.Location = New System.Drawing.Point(243, 94)
        Me.ulblDescCNAE.Name = "ulblDescCNAE"
        Me.ulblDescCNAE.Size = New System.Drawing.Size(265, 21)
        Me.ulblDescCNAE.TabIndex = 185
        '
        'AdvIDCNAE
        '
        Me.TryDataBinding( _
         Me.AdvIDCNAE, _
         New System.Windows.Forms.Binding("Text", Me, "IDCNAE", True))
        Me.AdvIDCNAE.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCNAE.EntityName = "CNAE"
        Me.AdvIDCNAE.Location = New System.Drawing.Point(135, 93)
        Me.AdvIDCNAE.MaxLength = 25
        Me.AdvIDCNAE.Name = "AdvIDCNAE"
        Me.AdvIDCNAE.PrimaryDataFields = "IDCNAE"
        Me.AdvIDCNAE.SecondaryDataFields = "IDCNAE"
        Me.AdvIDCNAE.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDCNAE.TabIndex = 184
        '
        'lblCNAE
        '
        Me.lblCNAE.Location = New System.Drawing.Point(9, 98)
        Me.lblCNAE.Name = "lblCNAE"
        Me.lblCNAE.Size = New System.Drawing.Size(55, 13)
        Me.lblCNAE.TabIndex = 183
        Me.lblCNAE.Text = "C.N.A.E."
        '
        'TxtNIFRepresen
        '
        Me.TryDataBinding( _
         Me.TxtNIFRepresen, _
         New System.Windows.Forms.Binding("Text", Me, "NIFRepresentanteLegal", True))
        Me.TxtNIFRepresen.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNIFRepresen.Location = New System.Drawing.Point(135, 64)
        Me.TxtNIFRepresen.Name = "TxtNIFRepresen"
        Me.TxtNIFRepresen.Size = New System.Drawing.Size(104, 21)
        Me.TxtNIFRepresen.TabIndex = 95
        '
        'LblNIFRepresen
        '
        Me.LblNIFRepresen.Location = New System.Drawing.Point(8, 72)
        Me.LblNIFRepresen.Name = "LblNIFRepresen"
        Me.LblNIFRepresen.Size = New System.Drawing.Size(122, 13)
        Me.LblNIFRepresen.TabIndex = 182
        Me.LblNIFRepresen.Text = "NIF Represen. Legal"
        '
        'FrameBloqueo
        '
        Me.FrameBloqueo.Controls.Add(Me.advIDOperarioBloqueo)
        Me.FrameBloqueo.Controls.Add(Me.fwiTexto2)
        Me.FrameBloqueo.Controls.Add(Me.lblfwiTexto2)
        Me.FrameBloqueo.Controls.Add(Me.lblIDOperarioBloqueo)
        Me.FrameBloqueo.Controls.Add(Me.fwiBloqueado)
        Me.FrameBloqueo.Controls.Add(Me.txtDescOperarioBloqueo)
        Me.FrameBloqueo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameBloqueo.Location = New System.Drawing.Point(0, 125)
        Me.FrameBloqueo.Name = "FrameBloqueo"
        Me.FrameBloqueo.Size = New System.Drawing.Size(702, 184)
        Me.FrameBloqueo.TabIndex = 115
        Me.FrameBloqueo.TabStop = False
        Me.FrameBloqueo.Text = "Bloqueo del Cliente"
        '
        'advIDOperarioBloqueo
        '
        Me.advIDOperarioBloqueo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperario", Me.txtDescOperarioBloqueo)})
        Me.TryDataBinding( _
         Me.advIDOperarioBloqueo, _
         New System.Windows.Forms.Binding("Text", Me, "IDOperarioBloqueo", True))
        Me.advIDOperarioBloqueo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperarioBloqueo.EntityName = "Operario"
        Me.advIDOperarioBloqueo.Location = New System.Drawing.Point(144, 56)
        Me.advIDOperarioBloqueo.Name = "advIDOperarioBloqueo"
        Me.advIDOperarioBloqueo.PrimaryDataFields = "IDOperarioBloqueo"
        Me.advIDOperarioBloqueo.SecondaryDataFields = "IDOperario"
        Me.advIDOperarioBloqueo.Size = New System.Drawing.Size(72, 23)
        Me.advIDOperarioBloqueo.TabIndex = 107
        Me.advIDOperarioBloqueo.ViewName = "tbMaestroOperario"
        '
        'txtDescOperarioBloqueo
        '
        Me.TryDataBinding( _
         Me.txtDescOperarioBloqueo, _
         New System.Windows.Forms.Binding("Text", Me, "DescOperarioBloqueo", True))
        Me.txtDescOperarioBloqueo.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescOperarioBloqueo.Location = New System.Drawing.Point(221, 56)
        Me.txtDescOperarioBloqueo.Name = "txtDescOperarioBloqueo"
        Me.txtDescOperarioBloqueo.Size = New System.Drawing.Size(475, 21)
        Me.txtDescOperarioBloqueo.TabIndex = 108
        '
        'fwiTexto2
        '
        Me.TryDataBinding( _
         Me.fwiTexto2, _
         New System.Windows.Forms.Binding("Text", Me, "TextoBloqueo", True))
        Me.fwiTexto2.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTexto2.Location = New System.Drawing.Point(8, 96)
        Me.fwiTexto2.MaxLength = 2500
        Me.fwiTexto2.Multiline = True
        Me.fwiTexto2.Name = "fwiTexto2"
        Me.fwiTexto2.Size = New System.Drawing.Size(688, 80)
        Me.fwiTexto2.TabIndex = 109
        '
        'lblfwiTexto2
        '
        Me.lblfwiTexto2.Location = New System.Drawing.Point(8, 80)
        Me.lblfwiTexto2.Name = "lblfwiTexto2"
        Me.lblfwiTexto2.Size = New System.Drawing.Size(94, 13)
        Me.lblfwiTexto2.TabIndex = 0
        Me.lblfwiTexto2.Text = "Motivo Bloqueo"
        '
        'lblIDOperarioBloqueo
        '
        Me.lblIDOperarioBloqueo.Location = New System.Drawing.Point(8, 56)
        Me.lblIDOperarioBloqueo.Name = "lblIDOperarioBloqueo"
        Me.lblIDOperarioBloqueo.Size = New System.Drawing.Size(129, 13)
        Me.lblIDOperarioBloqueo.TabIndex = 114
        Me.lblIDOperarioBloqueo.Text = "Responsable Bloqueo"
        '
        'fwiBloqueado
        '
        Me.TryDataBinding( _
         Me.fwiBloqueado, _
         New System.Windows.Forms.Binding("BindableValue", Me, "Bloqueado", True))
        Me.fwiBloqueado.Location = New System.Drawing.Point(8, 24)
        Me.fwiBloqueado.Name = "fwiBloqueado"
        Me.fwiBloqueado.Size = New System.Drawing.Size(88, 19)
        Me.fwiBloqueado.TabIndex = 106
        Me.fwiBloqueado.Text = "Bloqueado"
        '
        'lblFwiIDProveedorAsociado
        '
        Me.lblFwiIDProveedorAsociado.Location = New System.Drawing.Point(8, 40)
        Me.lblFwiIDProveedorAsociado.Name = "lblFwiIDProveedorAsociado"
        Me.lblFwiIDProveedorAsociado.Size = New System.Drawing.Size(121, 13)
        Me.lblFwiIDProveedorAsociado.TabIndex = 108
        Me.lblFwiIDProveedorAsociado.Text = "Proveedor Asociado"
        '
        'lblcFwiIDProveedorAsociado
        '
        Me.TryDataBinding( _
         Me.lblcFwiIDProveedorAsociado, _
         New System.Windows.Forms.Binding("Text", Me.FwiIDProveedorAsociado, "DescProveedor", True))
        Me.lblcFwiIDProveedorAsociado.Location = New System.Drawing.Point(245, 36)
        Me.lblcFwiIDProveedorAsociado.Name = "lblcFwiIDProveedorAsociado"
        Me.lblcFwiIDProveedorAsociado.Size = New System.Drawing.Size(265, 21)
        Me.lblcFwiIDProveedorAsociado.TabIndex = 109
        '
        'FwiIDProveedorAsociado
        '
        Me.TryDataBinding( _
         Me.FwiIDProveedorAsociado, _
         New System.Windows.Forms.Binding("Text", Me, "IDProveedorAsociado", True))
        Me.FwiIDProveedorAsociado.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedorAsociado.EntityName = "Proveedor"
        Me.FwiIDProveedorAsociado.Location = New System.Drawing.Point(135, 35)
        Me.FwiIDProveedorAsociado.MaxLength = 25
        Me.FwiIDProveedorAsociado.Name = "FwiIDProveedorAsociado"
        Me.FwiIDProveedorAsociado.PrimaryDataFields = "IDProveedorAsociado"
        Me.FwiIDProveedorAsociado.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedorAsociado.Size = New System.Drawing.Size(104, 23)
        Me.FwiIDProveedorAsociado.TabIndex = 94
        Me.FwiIDProveedorAsociado.ViewName = "tbMaestroProveedor"
        '
        'lblfwiFechaAlta
        '
        Me.lblfwiFechaAlta.Location = New System.Drawing.Point(8, 12)
        Me.lblfwiFechaAlta.Name = "lblfwiFechaAlta"
        Me.lblfwiFechaAlta.Size = New System.Drawing.Size(66, 13)
        Me.lblfwiFechaAlta.TabIndex = 113
        Me.lblfwiFechaAlta.Tag = "IdRec=4457;"
        Me.lblfwiFechaAlta.Text = "Fecha Alta"
        Me.lblfwiFechaAlta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fwiFechaAlta
        '
        Me.TryDataBinding( _
         Me.fwiFechaAlta, _
         New System.Windows.Forms.Binding("BindableValue", Me, "FechaAlta", True))
        Me.fwiFechaAlta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaAlta.Location = New System.Drawing.Point(135, 8)
        Me.fwiFechaAlta.Name = "fwiFechaAlta"
        Me.fwiFechaAlta.Size = New System.Drawing.Size(104, 21)
        Me.fwiFechaAlta.TabIndex = 91
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.Panel3)
        Me.UiTabPage1.Controls.Add(Me.Splitter2)
        Me.UiTabPage1.Controls.Add(Me.jngObservaciones)
        Me.UiTabPage1.Key = "Observaciones"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(702, 309)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Observaciones"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.fwiTexto1)
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 133)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(702, 176)
        Me.Panel3.TabIndex = 100
        '
        'fwiTexto1
        '
        Me.TryDataBinding( _
         Me.fwiTexto1, _
         New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.fwiTexto1.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTexto1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fwiTexto1.Location = New System.Drawing.Point(0, 29)
        Me.fwiTexto1.Multiline = True
        Me.fwiTexto1.Name = "fwiTexto1"
        Me.fwiTexto1.Size = New System.Drawing.Size(702, 147)
        Me.fwiTexto1.TabIndex = 100
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblfwiTexto1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(702, 29)
        Me.Panel1.TabIndex = 101
        '
        'lblfwiTexto1
        '
        Me.lblfwiTexto1.Location = New System.Drawing.Point(8, 6)
        Me.lblfwiTexto1.Name = "lblfwiTexto1"
        Me.lblfwiTexto1.Size = New System.Drawing.Size(91, 13)
        Me.lblfwiTexto1.TabIndex = 115
        Me.lblfwiTexto1.Tag = "IdRec=5286;"
        Me.lblfwiTexto1.Text = "Observaciones"
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 128)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(702, 5)
        Me.Splitter2.TabIndex = 97
        Me.Splitter2.TabStop = False
        '
        'jngObservaciones
        '
        Me.jngObservaciones.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDObservacion", "Observacion", "IDObservacion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescObservacion", "DescObservacion")}))})
        GridEXLayoutData13_1.LayoutString = resources.GetString("jngObservaciones_DesignTimeLayout.LayoutString")
        Me.jngObservaciones.DesignTimeLayout = GridEXLayoutData13_1
        Me.jngObservaciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.jngObservaciones.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngObservaciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.jngObservaciones.EntityName = "ClienteObservacion"
        Me.jngObservaciones.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngObservaciones.Location = New System.Drawing.Point(0, 0)
        Me.jngObservaciones.Name = "jngObservaciones"
        Me.jngObservaciones.PrimaryDataFields = "IDCliente"
        Me.jngObservaciones.SecondaryDataFields = "IDCliente"
        Me.jngObservaciones.Size = New System.Drawing.Size(702, 128)
        Me.jngObservaciones.TabIndex = 69
        Me.jngObservaciones.Tag = "IdRec=8307:4431:7414:4571:4433:0:;"
        Me.jngObservaciones.ViewName = "vfrmClienteObservacion"
        '
        'TabPageVentasRealizadas
        '
        Me.TabPageVentasRealizadas.Controls.Add(Me.GridVentas)
        Me.TabPageVentasRealizadas.Key = "VentasRealizadas"
        Me.TabPageVentasRealizadas.Location = New System.Drawing.Point(1, 21)
        Me.TabPageVentasRealizadas.Name = "TabPageVentasRealizadas"
        Me.TabPageVentasRealizadas.Size = New System.Drawing.Size(702, 309)
        Me.TabPageVentasRealizadas.TabStop = True
        Me.TabPageVentasRealizadas.Text = "Ventas Realizadas"
        '
        'GridVentas
        '
        Me.GridVentas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridVentas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridVentas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridEXLayout4_Layout_0_Data_.Instance = CType(resources.GetObject("GridVentas_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayoutData4_1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayout4_Layout_0_Data_})
        GridEXLayoutData4_1.LayoutString = resources.GetString("GridVentas_DesignTimeLayout.LayoutString")
        Me.GridVentas.DesignTimeLayout = GridEXLayoutData4_1
        Me.GridVentas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVentas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.GridVentas.EntityName = "ObraPromoLocal"
        Me.GridVentas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridVentas.ImageList = Me.ImageList1
        Me.GridVentas.Location = New System.Drawing.Point(0, 0)
        Me.GridVentas.Name = "GridVentas"
        Me.GridVentas.PrimaryDataFields = "IDCliente"
        Me.GridVentas.SecondaryDataFields = "IDCliente"
        Me.GridVentas.Size = New System.Drawing.Size(702, 309)
        Me.GridVentas.TabIndex = 1
        Me.GridVentas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridVentas.ViewName = "vFrmMntoClienteVentasRealizadas"
        '
        'TabPageContratantes
        '
        Me.TabPageContratantes.Controls.Add(Me.GridCompradores)
        Me.TabPageContratantes.Key = "Contratantes"
        Me.TabPageContratantes.Location = New System.Drawing.Point(1, 21)
        Me.TabPageContratantes.Name = "TabPageContratantes"
        Me.TabPageContratantes.Size = New System.Drawing.Size(702, 309)
        Me.TabPageContratantes.TabStop = True
        Me.TabPageContratantes.Text = "Contratantes"
        '
        'GridCompradores
        '
        Me.GridCompradores.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdPais", "Pais", "IdPais")})
        Me.GridCompradores.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridCompradores.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridCompradores.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridEXLayoutData12_1.LayoutString = resources.GetString("GridCompradores_DesignTimeLayout.LayoutString")
        Me.GridCompradores.DesignTimeLayout = GridEXLayoutData12_1
        Me.GridCompradores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCompradores.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridCompradores.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.GridCompradores.EntityName = "ObraPromoClienteComprador"
        Me.GridCompradores.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridCompradores.FrozenColumns = 3
        Me.GridCompradores.Location = New System.Drawing.Point(0, 0)
        Me.GridCompradores.Name = "GridCompradores"
        Me.GridCompradores.PrimaryDataFields = "IDCliente"
        Me.GridCompradores.SecondaryDataFields = "IDCliente"
        Me.GridCompradores.Size = New System.Drawing.Size(702, 309)
        Me.GridCompradores.TabIndex = 5
        Me.GridCompradores.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridCompradores.ViewName = "vFrmMntoClienteCompradores"
        '
        'TabPageAlquileres
        '
        Me.TabPageAlquileres.Controls.Add(Me.lblMsgAsteriscoAlquiler)
        Me.TabPageAlquileres.Controls.Add(Me.ChkFianzaOblig)
        Me.TabPageAlquileres.Controls.Add(Me.ChkFacturarTasasRes)
        Me.TabPageAlquileres.Controls.Add(Me.lblAsteriscoAlquiler)
        Me.TabPageAlquileres.Controls.Add(Me.NtbDiaFacturacion)
        Me.TabPageAlquileres.Controls.Add(Me.LblDiaFacturacion)
        Me.TabPageAlquileres.Controls.Add(Me.CmbTipoImpSeguros)
        Me.TabPageAlquileres.Controls.Add(Me.LblTipoImporteSeguro)
        Me.TabPageAlquileres.Controls.Add(Me.LblClasifObra)
        Me.TabPageAlquileres.Controls.Add(Me.AdvClasifObraAlq)
        Me.TabPageAlquileres.Controls.Add(Me.FrameCondicionesPortesAlq)
        Me.TabPageAlquileres.Key = "Alquileres"
        Me.TabPageAlquileres.Location = New System.Drawing.Point(1, 21)
        Me.TabPageAlquileres.Name = "TabPageAlquileres"
        Me.TabPageAlquileres.Size = New System.Drawing.Size(702, 309)
        Me.TabPageAlquileres.TabStop = True
        Me.TabPageAlquileres.Text = "Alquileres"
        '
        'lblMsgAsteriscoAlquiler
        '
        Me.lblMsgAsteriscoAlquiler.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMsgAsteriscoAlquiler.Location = New System.Drawing.Point(0, 283)
        Me.lblMsgAsteriscoAlquiler.Name = "lblMsgAsteriscoAlquiler"
        Me.lblMsgAsteriscoAlquiler.Size = New System.Drawing.Size(593, 13)
        Me.lblMsgAsteriscoAlquiler.TabIndex = 22
        Me.lblMsgAsteriscoAlquiler.Text = "(*) Únicamente se debe introducir día de facturación en los clientes que no se fa" & _
            "cturen a final de mes."
        '
        'ChkFianzaOblig
        '
        Me.ChkFianzaOblig.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding( _
         Me.ChkFianzaOblig, _
         New System.Windows.Forms.Binding("BindableValue", Me, "FianzaObligatoria", True))
        Me.ChkFianzaOblig.Location = New System.Drawing.Point(16, 152)
        Me.ChkFianzaOblig.Name = "ChkFianzaOblig"
        Me.ChkFianzaOblig.Size = New System.Drawing.Size(176, 23)
        Me.ChkFianzaOblig.TabIndex = 20
        Me.ChkFianzaOblig.Text = "Fianza Obligatoria"
        '
        'ChkFacturarTasasRes
        '
        Me.ChkFacturarTasasRes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding( _
         Me.ChkFacturarTasasRes, _
         New System.Windows.Forms.Binding("BindableValue", Me, "FacturarTasaResiduos", True))
        Me.ChkFacturarTasasRes.Location = New System.Drawing.Point(16, 120)
        Me.ChkFacturarTasasRes.Name = "ChkFacturarTasasRes"
        Me.ChkFacturarTasasRes.Size = New System.Drawing.Size(176, 23)
        Me.ChkFacturarTasasRes.TabIndex = 19
        Me.ChkFacturarTasasRes.Text = "Facturar Tasas Residuos"
        '
        'lblAsteriscoAlquiler
        '
        Me.lblAsteriscoAlquiler.Location = New System.Drawing.Point(240, 88)
        Me.lblAsteriscoAlquiler.Name = "lblAsteriscoAlquiler"
        Me.lblAsteriscoAlquiler.Size = New System.Drawing.Size(24, 13)
        Me.lblAsteriscoAlquiler.TabIndex = 18
        Me.lblAsteriscoAlquiler.Text = "(*)"
        '
        'NtbDiaFacturacion
        '
        Me.TryDataBinding( _
         Me.NtbDiaFacturacion, _
         New System.Windows.Forms.Binding("Value", Me, "DiaFacturacion", True))
        Me.NtbDiaFacturacion.DecimalDigits = 0
        Me.NtbDiaFacturacion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDiaFacturacion.Location = New System.Drawing.Point(152, 88)
        Me.NtbDiaFacturacion.Name = "NtbDiaFacturacion"
        Me.NtbDiaFacturacion.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowNull
        Me.NtbDiaFacturacion.Size = New System.Drawing.Size(80, 21)
        Me.NtbDiaFacturacion.TabIndex = 17
        '
        'LblDiaFacturacion
        '
        Me.LblDiaFacturacion.Location = New System.Drawing.Point(16, 88)
        Me.LblDiaFacturacion.Name = "LblDiaFacturacion"
        Me.LblDiaFacturacion.Size = New System.Drawing.Size(95, 13)
        Me.LblDiaFacturacion.TabIndex = 16
        Me.LblDiaFacturacion.Text = "Día Facturación"
        Me.LblDiaFacturacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbTipoImpSeguros
        '
        Me.TryDataBinding( _
         Me.CmbTipoImpSeguros, _
         New System.Windows.Forms.Binding("Value", Me, "TipoGeneracionSeguros", True))
        GridEXLayoutData2_1.LayoutString = resources.GetString("CmbTipoImpSeguros_DesignTimeLayout.LayoutString")
        Me.CmbTipoImpSeguros.DesignTimeLayout = GridEXLayoutData2_1
        Me.CmbTipoImpSeguros.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoImpSeguros.DisplayMember = "Text"
        Me.CmbTipoImpSeguros.Location = New System.Drawing.Point(152, 56)
        Me.CmbTipoImpSeguros.Name = "CmbTipoImpSeguros"
        Me.CmbTipoImpSeguros.SelectedIndex = -1
        Me.CmbTipoImpSeguros.SelectedItem = Nothing
        Me.CmbTipoImpSeguros.Size = New System.Drawing.Size(112, 21)
    End Sub

End Class
