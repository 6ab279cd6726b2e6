#Region " Imports "

Imports Cyrinex.Expertis.Business.Clientes
Imports Cyrinex.Expertis.Engine.UI

#End Region

Partial Public Class MntoClientes
	Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim FwiContEtiquetas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiCondEnvio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiFormaEnvio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngArtLinea_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngArticulos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngArticulos_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        Dim jngArticulos_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column15.ButtonImage")
        Dim jngArticulos_DesignTimeLayout_Reference_2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim jngDirecciones_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngDirecciones_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image")
        Dim jngDirecciones_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column16.ButtonImage")
        Dim jngDirecciones_DesignTimeLayout_Reference_2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column21.ButtonImage")
        Dim jngRepresentantes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngRepresentantes_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        Dim jngRepresentantesArticulos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngRepresentantesArticulos_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        Dim jngRepresentantesArticulos_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.ButtonImage")
        Dim FwiEmpresa_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngTarifas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngTarifas_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        Dim jngTarifas_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoClientes))

        '
        'lblfwiIDEtiquetaContenedor
        '
        Me.lblfwiIDEtiquetaContenedor.TabIndex = 30
        Me.lblfwiIDEtiquetaContenedor.Text = "Etiq. Contenedor"
        Me.TryDataBinding(Me.lblcfwiIDEtiquetaContenedor, New System.Windows.Forms.Binding("Text", Me.fwiIDEtiquetaContenedor, "DescTipoEtiqueta", True))
        Me.lblcfwiIDEtiquetaContenedor.Location = New System.Drawing.Point(215, 60)
        Me.lblcfwiIDEtiquetaContenedor.Name = "lblcfwiIDEtiquetaContenedor"
        Me.lblcfwiIDEtiquetaContenedor.Size = New System.Drawing.Size(102, 21)
        Me.lblcfwiIDEtiquetaContenedor.TabIndex = 31
        '
        'fwiIDEtiquetaContenedor
        '
        Me.TryDataBinding(Me.fwiIDEtiquetaContenedor, New System.Windows.Forms.Binding("Text", Me, "IDTipoEtiquetaContenedor", True))
        Me.fwiIDEtiquetaContenedor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDEtiquetaContenedor.EntityName = "TipoEtiqueta"
        Me.fwiIDEtiquetaContenedor.Location = New System.Drawing.Point(141, 60)
        Me.fwiIDEtiquetaContenedor.MaxLength = 25
        Me.fwiIDEtiquetaContenedor.Name = "fwiIDEtiquetaContenedor"
        Me.fwiIDEtiquetaContenedor.PrimaryDataFields = "IDTipoEtiquetaContenedor"
        Me.fwiIDEtiquetaContenedor.SecondaryDataFields = "IDTipoEtiqueta"
        Me.fwiIDEtiquetaContenedor.Size = New System.Drawing.Size(72, 23)
        Me.fwiIDEtiquetaContenedor.TabIndex = 28
        Me.fwiIDEtiquetaContenedor.ViewName = "tbMaestroTipoEtiqueta"
        '
        'lblFwiContEtiquetas
        '
        Me.lblFwiContEtiquetas.Location = New System.Drawing.Point(14, 26)
        Me.lblFwiContEtiquetas.Name = "lblFwiContEtiquetas"
        Me.lblFwiContEtiquetas.Size = New System.Drawing.Size(116, 13)
        Me.lblFwiContEtiquetas.TabIndex = 32
        Me.lblFwiContEtiquetas.Tag = "IdRec=9802;"
        Me.lblFwiContEtiquetas.Text = "Contador Etiquetas"
        '
        'FwiContEtiquetas
        '
        Me.TryDataBinding(Me.FwiContEtiquetas, New System.Windows.Forms.Binding("Value", Me, "IdContCodBarras", True))
        FwiContEtiquetas_DesignTimeLayout.LayoutString = resources.GetString("FwiContEtiquetas_DesignTimeLayout.LayoutString")
        Me.FwiContEtiquetas.DesignTimeLayout = FwiContEtiquetas_DesignTimeLayout
        Me.FwiContEtiquetas.DisabledBackColor = System.Drawing.Color.White
        Me.FwiContEtiquetas.DisplayMember = "IDContador"
        Me.FwiContEtiquetas.EntityName = "Contador"
        Me.FwiContEtiquetas.Location = New System.Drawing.Point(141, 24)
        Me.FwiContEtiquetas.MaxLength = 100
        Me.FwiContEtiquetas.Name = "FwiContEtiquetas"
        Me.FwiContEtiquetas.PrimaryDataFields = "IdContCodBarras"
        Me.FwiContEtiquetas.SecondaryDataFields = "IDContador"
        Me.FwiContEtiquetas.SelectedIndex = -1
        Me.FwiContEtiquetas.SelectedItem = Nothing
        Me.FwiContEtiquetas.Size = New System.Drawing.Size(72, 21)
        Me.FwiContEtiquetas.TabIndex = 27
        Me.FwiContEtiquetas.ValueMember = "IDContador"
        Me.FwiContEtiquetas.ViewName = "tbMaestroContador"
        '
        'fraEnviosGeneral
        '
        Me.fraEnviosGeneral.Controls.Add(Me.GenerarDaa)
        Me.fraEnviosGeneral.Controls.Add(Me.lblfwiCondEnvio)
        Me.fraEnviosGeneral.Controls.Add(Me.lblcfwiCondEnvio)
        Me.fraEnviosGeneral.Controls.Add(Me.fwiCondEnvio)
        Me.fraEnviosGeneral.Controls.Add(Me.lblfwiFormaEnvio)
        Me.fraEnviosGeneral.Controls.Add(Me.lblcfwiFormaEnvio)
        Me.fraEnviosGeneral.Controls.Add(Me.fwiFormaEnvio)
        Me.fraEnviosGeneral.Controls.Add(Me.lblfwiModoTransporte)
        Me.fraEnviosGeneral.Controls.Add(Me.lblcfwiModoTransporte)
        Me.fraEnviosGeneral.Controls.Add(Me.fwiModoTransporte)
        Me.fraEnviosGeneral.Controls.Add(Me.fwiEnvioCompleto)
        Me.fraEnviosGeneral.Location = New System.Drawing.Point(8, 6)
        Me.fraEnviosGeneral.Name = "fraEnviosGeneral"
        Me.fraEnviosGeneral.Size = New System.Drawing.Size(352, 135)
        Me.fraEnviosGeneral.TabIndex = 98
        Me.fraEnviosGeneral.TabStop = False
        Me.fraEnviosGeneral.Text = "General"
        '
        'GenerarDaa
        '
        Me.TryDataBinding(Me.GenerarDaa, New System.Windows.Forms.Binding("BindableValue", Me, "GenerarDaa", True))
        Me.GenerarDaa.Location = New System.Drawing.Point(203, 101)
        Me.GenerarDaa.Name = "GenerarDaa"
        Me.GenerarDaa.Size = New System.Drawing.Size(143, 19)
        Me.GenerarDaa.TabIndex = 34
        Me.GenerarDaa.Text = "Generar Daa"
        '
        'lblfwiCondEnvio
        '
        Me.lblfwiCondEnvio.Location = New System.Drawing.Point(9, 45)
        Me.lblfwiCondEnvio.Name = "lblfwiCondEnvio"
        Me.lblfwiCondEnvio.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiCondEnvio.TabIndex = 28
        Me.lblfwiCondEnvio.Tag = "IdRec=4403;"
        Me.lblfwiCondEnvio.Text = "C. Envío"
        '
        'lblcfwiCondEnvio
        '
        Me.TryDataBinding(Me.lblcfwiCondEnvio, New System.Windows.Forms.Binding("Text", Me.fwiCondEnvio, "DescCondicionEnvio", True))
        Me.lblcfwiCondEnvio.Location = New System.Drawing.Point(172, 43)
        Me.lblcfwiCondEnvio.Name = "lblcfwiCondEnvio"
        Me.lblcfwiCondEnvio.Size = New System.Drawing.Size(168, 21)
        Me.lblcfwiCondEnvio.TabIndex = 29
        '
        'fwiCondEnvio
        '
        Me.TryDataBinding(Me.fwiCondEnvio, New System.Windows.Forms.Binding("Value", Me, "IDCondicionEnvio", True))
        fwiCondEnvio_DesignTimeLayout.LayoutString = resources.GetString("fwiCondEnvio_DesignTimeLayout.LayoutString")
        Me.fwiCondEnvio.DesignTimeLayout = fwiCondEnvio_DesignTimeLayout
        Me.fwiCondEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCondEnvio.DisplayMember = "IDCondicionEnvio"
        Me.fwiCondEnvio.EntityName = "CondicionEnvio"
        Me.fwiCondEnvio.Location = New System.Drawing.Point(112, 43)
        Me.fwiCondEnvio.MaxLength = 10
        Me.fwiCondEnvio.Name = "fwiCondEnvio"
        Me.fwiCondEnvio.PrimaryDataFields = "IDCondicionEnvio"
        Me.fwiCondEnvio.SecondaryDataFields = "IDCondicionEnvio"
        Me.fwiCondEnvio.SelectedIndex = -1
        Me.fwiCondEnvio.SelectedItem = Nothing
        Me.fwiCondEnvio.Size = New System.Drawing.Size(56, 21)
        Me.fwiCondEnvio.TabIndex = 22
        Me.fwiCondEnvio.ValueMember = "IDCondicionEnvio"
        Me.fwiCondEnvio.ViewName = "tbMaestroCondicionEnvio"
        '
        'lblfwiFormaEnvio
        '
        Me.lblfwiFormaEnvio.Location = New System.Drawing.Point(9, 20)
        Me.lblfwiFormaEnvio.Name = "lblfwiFormaEnvio"
        Me.lblfwiFormaEnvio.Size = New System.Drawing.Size(52, 13)
        Me.lblfwiFormaEnvio.TabIndex = 30
        Me.lblfwiFormaEnvio.Tag = "IdRec=4404;"
        Me.lblfwiFormaEnvio.Text = "F. Envío"
        '
        'lblcfwiFormaEnvio
        '
        Me.TryDataBinding(Me.lblcfwiFormaEnvio, New System.Windows.Forms.Binding("Text", Me.fwiFormaEnvio, "DescFormaEnvio", True))
        Me.lblcfwiFormaEnvio.Location = New System.Drawing.Point(172, 18)
        Me.lblcfwiFormaEnvio.Name = "lblcfwiFormaEnvio"
        Me.lblcfwiFormaEnvio.Size = New System.Drawing.Size(168, 21)
        Me.lblcfwiFormaEnvio.TabIndex = 31
        '
        'fwiFormaEnvio
        '
        Me.TryDataBinding(Me.fwiFormaEnvio, New System.Windows.Forms.Binding("Value", Me, "IDFormaEnvio", True))
        fwiFormaEnvio_DesignTimeLayout.LayoutString = resources.GetString("fwiFormaEnvio_DesignTimeLayout.LayoutString")
        Me.fwiFormaEnvio.DesignTimeLayout = fwiFormaEnvio_DesignTimeLayout
        Me.fwiFormaEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFormaEnvio.DisplayMember = "IDFormaEnvio"
        Me.fwiFormaEnvio.EntityName = "FormaEnvio"
        Me.fwiFormaEnvio.Location = New System.Drawing.Point(112, 18)
        Me.fwiFormaEnvio.MaxLength = 10
        Me.fwiFormaEnvio.Name = "fwiFormaEnvio"
        Me.fwiFormaEnvio.PrimaryDataFields = "IDFormaEnvio"
        Me.fwiFormaEnvio.SecondaryDataFields = "IDFormaEnvio"
        Me.fwiFormaEnvio.SelectedIndex = -1
        Me.fwiFormaEnvio.SelectedItem = Nothing
        Me.fwiFormaEnvio.Size = New System.Drawing.Size(56, 21)
        Me.fwiFormaEnvio.TabIndex = 21
        Me.fwiFormaEnvio.ValueMember = "IDFormaEnvio"
        Me.fwiFormaEnvio.ViewName = "tbMaestroFormaEnvio"
        '
        'lblfwiModoTransporte
        '
        Me.lblfwiModoTransporte.Location = New System.Drawing.Point(9, 70)
        Me.lblfwiModoTransporte.Name = "lblfwiModoTransporte"
        Me.lblfwiModoTransporte.Size = New System.Drawing.Size(103, 13)
        Me.lblfwiModoTransporte.TabIndex = 32
        Me.lblfwiModoTransporte.Tag = "IdRec=5107;"
        Me.lblfwiModoTransporte.Text = "Modo Transporte"
        '
        'lblcfwiModoTransporte
        '
        Me.TryDataBinding(Me.lblcfwiModoTransporte, New System.Windows.Forms.Binding("Text", Me.fwiModoTransporte, "DescModoTransporte", True))
        Me.lblcfwiModoTransporte.Location = New System.Drawing.Point(172, 68)
        Me.lblcfwiModoTransporte.Name = "lblcfwiModoTransporte"
        Me.lblcfwiModoTransporte.Size = New System.Drawing.Size(168, 21)
        Me.lblcfwiModoTransporte.TabIndex = 33
        '
        'fwiModoTransporte
        '
        Me.TryDataBinding(Me.fwiModoTransporte, New System.Windows.Forms.Binding("Text", Me, "IDModoTransporte", True))
        Me.fwiModoTransporte.DisabledBackColor = System.Drawing.Color.White
        Me.fwiModoTransporte.EntityName = "ModoTrasporte"
        Me.fwiModoTransporte.Location = New System.Drawing.Point(112, 68)
        Me.fwiModoTransporte.MaxLength = 10
        Me.fwiModoTransporte.Name = "fwiModoTransporte"
        Me.fwiModoTransporte.PrimaryDataFields = "IDModoTransporte"
        Me.fwiModoTransporte.SecondaryDataFields = "IDModoTransporte"
        Me.fwiModoTransporte.Size = New System.Drawing.Size(56, 23)
        Me.fwiModoTransporte.TabIndex = 23
        Me.fwiModoTransporte.ViewName = "tbMaestroModoTrasporte"
        '
        'fwiEnvioCompleto
        '
        Me.TryDataBinding(Me.fwiEnvioCompleto, New System.Windows.Forms.Binding("BindableValue", Me, "EnvioCompleto", True))
        Me.fwiEnvioCompleto.Location = New System.Drawing.Point(9, 101)
        Me.fwiEnvioCompleto.Name = "fwiEnvioCompleto"
        Me.fwiEnvioCompleto.Size = New System.Drawing.Size(143, 19)
        Me.fwiEnvioCompleto.TabIndex = 24
        Me.fwiEnvioCompleto.Text = "Envíos Completos"
        '
        'TabPagePicArticulos
        '
        Me.TabPagePicArticulos.Controls.Add(Me.jngArtLinea)
        Me.TabPagePicArticulos.Controls.Add(Me.Splitter1)
        Me.TabPagePicArticulos.Controls.Add(Me.jngArticulos)
        Me.TabPagePicArticulos.Key = "Articulos"
        Me.TabPagePicArticulos.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicArticulos.Name = "TabPagePicArticulos"
        Me.TabPagePicArticulos.Size = New System.Drawing.Size(702, 309)
        Me.TabPagePicArticulos.TabStop = True
        Me.TabPagePicArticulos.Text = "Artículos"
        '
        'jngArtLinea
        '
        jngArtLinea_DesignTimeLayout.LayoutString = resources.GetString("jngArtLinea_DesignTimeLayout.LayoutString")
        Me.jngArtLinea.DesignTimeLayout = jngArtLinea_DesignTimeLayout
        Me.jngArtLinea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngArtLinea.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngArtLinea.EntityName = "ArticuloClienteLinea"
        Me.jngArtLinea.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngArtLinea.Location = New System.Drawing.Point(557, 0)
        Me.jngArtLinea.Name = "jngArtLinea"
        Me.jngArtLinea.PrimaryDataFields = "IDCliente"
        Me.jngArtLinea.SecondaryDataFields = "IDCliente"
        Me.jngArtLinea.Size = New System.Drawing.Size(145, 309)
        Me.jngArtLinea.TabIndex = 65
        Me.jngArtLinea.Tag = "IdRec=5505:4365:6910:4385:5946:5439:5440:5441:0:;"
        Me.jngArtLinea.ViewName = "tbArticuloClienteLinea"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(552, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 309)
        Me.Splitter1.TabIndex = 64
        Me.Splitter1.TabStop = False
        '
        'jngArticulos
        '
        Me.jngArticulos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUdVenta", "UdMedida", "IDUdMedida"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NumOferta", "OfertaComercialDetalle", "NumOferta", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IdLineaOfertaDetalle", "IdLineaOfertaDetalle")}), "vFrmOfertaComercialDetalle"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), CType(Nothing, String)), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUDExpedicion", "UDMedida", "IDUDMedida", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescUDMedida", "DescUDMedida")}), CType(Nothing, String))})
        Me.jngArticulos.Cursor = System.Windows.Forms.Cursors.Default
        jngArticulos_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("jngArticulos_DesignTimeLayout_Reference_0.Instance"), Object)
        jngArticulos_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("jngArticulos_DesignTimeLayout_Reference_1.Instance"), Object)
        jngArticulos_DesignTimeLayout_Reference_2.Instance = CType(resources.GetObject("jngArticulos_DesignTimeLayout_Reference_2.Instance"), Object)
        jngArticulos_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {jngArticulos_DesignTimeLayout_Reference_0, jngArticulos_DesignTimeLayout_Reference_1, jngArticulos_DesignTimeLayout_Reference_2})
        jngArticulos_DesignTimeLayout.LayoutString = resources.GetString("jngArticulos_DesignTimeLayout.LayoutString")
        Me.jngArticulos.DesignTimeLayout = jngArticulos_DesignTimeLayout
        Me.jngArticulos.Dock = System.Windows.Forms.DockStyle.Left
        Me.jngArticulos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngArticulos.EntityName = "ArticuloCliente"
        Me.jngArticulos.ErrorImageIndex = 0
        Me.jngArticulos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngArticulos.FrozenColumns = 1
        Me.jngArticulos.ImageList = Me.ImageList1
        Me.jngArticulos.Location = New System.Drawing.Point(0, 0)
        Me.jngArticulos.Name = "jngArticulos"
        Me.jngArticulos.PrimaryDataFields = "IDCliente"
        Me.jngArticulos.SecondaryDataFields = "IDCliente"
        Me.jngArticulos.Size = New System.Drawing.Size(552, 309)
        Me.jngArticulos.TabIndex = 61
        Me.jngArticulos.Tag = "IdRec=9081:5536:5536:4377:4991:4435:9303:4469:4701:4577:6071:4385:5946:5917:5440:5" & _
            "441:0:5397:9343:9344:9081:9039:9039:9345:;"
        Me.jngArticulos.ViewName = "vfrmMntoClienteArticuloCliente"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "box.ico")
        Me.ImageList1.Images.SetKeyName(1, "note_find.ico")
        Me.ImageList1.Images.SetKeyName(2, "find_again.ico")
        '
        'TabPagePicDirecciones
        '
        Me.TabPagePicDirecciones.Controls.Add(Me.jngDirecciones)
        Me.TabPagePicDirecciones.Key = "Direcciones"
        Me.TabPagePicDirecciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicDirecciones.Name = "TabPagePicDirecciones"
        Me.TabPagePicDirecciones.Size = New System.Drawing.Size(702, 309)
        Me.TabPagePicDirecciones.TabStop = True
        Me.TabPagePicDirecciones.Text = "Direcciones"
        '
        'jngDirecciones
        '
        Me.jngDirecciones.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdPais", "Pais", "IdPais", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescPais", "DescPais")}), "tbmaestropais"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "Almacen", "IDAlmacen", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescAlmacen", "DescAlmacen")}), "tbMaestroAlmacen"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NObra", "ObraCabecera", "NObra", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDObra", "IDObra")}), CType(Nothing, String)), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOficinaContable", "OficinaContable", "IDOficinaContable", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOficinaContable", "DescOficinaContable")}), CType(Nothing, String)), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOrganoGestor", "OrganoGestor", "IDOrganoGestor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOrganoGestor", "DescOrganoGestor")}), CType(Nothing, String)), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUnidadTramitadora", "UnidadTramitadora", "IDUnidadTramitadora", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescUnidadTramitadora", "DescUnidadTramitadora")}), CType(Nothing, String))})
        jngDirecciones_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("jngDirecciones_DesignTimeLayout_Reference_0.Instance"), Object)
        jngDirecciones_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("jngDirecciones_DesignTimeLayout_Reference_1.Instance"), Object)
        jngDirecciones_DesignTimeLayout_Reference_2.Instance = CType(resources.GetObject("jngDirecciones_DesignTimeLayout_Reference_2.Instance"), Object)
        jngDirecciones_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {jngDirecciones_DesignTimeLayout_Reference_0, jngDirecciones_DesignTimeLayout_Reference_1, jngDirecciones_DesignTimeLayout_Reference_2})
        jngDirecciones_DesignTimeLayout.LayoutString = resources.GetString("jngDirecciones_DesignTimeLayout.LayoutString")
        Me.jngDirecciones.DesignTimeLayout = jngDirecciones_DesignTimeLayout
        Me.jngDirecciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngDirecciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngDirecciones.EntityName = "ClienteDireccion"
        Me.jngDirecciones.ExpandableCards = False
        Me.jngDirecciones.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngDirecciones.ImageList = Me.ImageList2
        Me.jngDirecciones.Location = New System.Drawing.Point(0, 0)
        Me.jngDirecciones.Name = "jngDirecciones"
        Me.jngDirecciones.PrimaryDataFields = "IDCliente"
        Me.jngDirecciones.SecondaryDataFields = "IDCliente"
        Me.jngDirecciones.Size = New System.Drawing.Size(702, 309)
        Me.jngDirecciones.TabIndex = 66
        Me.jngDirecciones.ViewName = "vfrmMntoClienteDireccion"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "box.ico")
        '
        'TabPagePicRepresentantes
        '
        Me.TabPagePicRepresentantes.Controls.Add(Me.jngRepresentantes)
        Me.TabPagePicRepresentantes.Key = "Representantes"
        Me.TabPagePicRepresentantes.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicRepresentantes.Name = "TabPagePicRepresentantes"
        Me.TabPagePicRepresentantes.Size = New System.Drawing.Size(702, 309)
        Me.TabPagePicRepresentantes.TabStop = True
        Me.TabPagePicRepresentantes.Text = "Representantes"
        '
        'jngRepresentantes
        '
        Me.jngRepresentantes.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDRepresentante", "Representante", "IDRepresentante", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescRepresentante", "DescRepresentante")}), CType(Nothing, String))})
        jngRepresentantes_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("jngRepresentantes_DesignTimeLayout_Reference_0.Instance"), Object)
        jngRepresentantes_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {jngRepresentantes_DesignTimeLayout_Reference_0})
        jngRepresentantes_DesignTimeLayout.LayoutString = resources.GetString("jngRepresentantes_DesignTimeLayout.LayoutString")
        Me.jngRepresentantes.DesignTimeLayout = jngRepresentantes_DesignTimeLayout
        Me.jngRepresentantes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngRepresentantes.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngRepresentantes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngRepresentantes.EntityName = "ClienteRepresentante"
        Me.jngRepresentantes.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngRepresentantes.Location = New System.Drawing.Point(0, 0)
        Me.jngRepresentantes.Name = "jngRepresentantes"
        Me.jngRepresentantes.PrimaryDataFields = "IDCliente"
        Me.jngRepresentantes.SecondaryDataFields = "IDCliente"
        Me.jngRepresentantes.Size = New System.Drawing.Size(702, 309)
        Me.jngRepresentantes.TabIndex = 68
        Me.jngRepresentantes.Tag = ""
        Me.jngRepresentantes.ViewName = "vfrmMntoClienteRepresentante"
        '
        'TabPagepicRepresentantesArticulos
        '
        Me.TabPagepicRepresentantesArticulos.Controls.Add(Me.jngRepresentantesArticulos)
        Me.TabPagepicRepresentantesArticulos.Key = "RepresentantesArticulos"
        Me.TabPagepicRepresentantesArticulos.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicRepresentantesArticulos.Name = "TabPagepicRepresentantesArticulos"
        Me.TabPagepicRepresentantesArticulos.Size = New System.Drawing.Size(702, 309)
        Me.TabPagepicRepresentantesArticulos.TabStop = True
        Me.TabPagepicRepresentantesArticulos.Text = "Representantes Artículos"
        '
        'jngRepresentantesArticulos
        '
        Me.jngRepresentantesArticulos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), CType(Nothing, String)), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDRepresentante", "Representante", "IDRepresentante", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescRepresentante", "DescRepresentante")}), CType(Nothing, String))})
        jngRepresentantesArticulos_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("jngRepresentantesArticulos_DesignTimeLayout_Reference_0.Instance"), Object)
        jngRepresentantesArticulos_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("jngRepresentantesArticulos_DesignTimeLayout_Reference_1.Instance"), Object)
        jngRepresentantesArticulos_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {jngRepresentantesArticulos_DesignTimeLayout_Reference_0, jngRepresentantesArticulos_DesignTimeLayout_Reference_1})
        jngRepresentantesArticulos_DesignTimeLayout.LayoutString = resources.GetString("jngRepresentantesArticulos_DesignTimeLayout.LayoutString")
        Me.jngRepresentantesArticulos.DesignTimeLayout = jngRepresentantesArticulos_DesignTimeLayout
        Me.jngRepresentantesArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngRepresentantesArticulos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngRepresentantesArticulos.EntityName = "ClienteRepresentante"
        Me.jngRepresentantesArticulos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngRepresentantesArticulos.Location = New System.Drawing.Point(0, 0)
        Me.jngRepresentantesArticulos.Name = "jngRepresentantesArticulos"
        Me.jngRepresentantesArticulos.PrimaryDataFields = "IDCliente"
        Me.jngRepresentantesArticulos.SecondaryDataFields = "IDCliente"
        Me.jngRepresentantesArticulos.Size = New System.Drawing.Size(702, 309)
        Me.jngRepresentantesArticulos.TabIndex = 78
        Me.jngRepresentantesArticulos.Tag = ""
        Me.jngRepresentantesArticulos.ViewName = "vfrmMntoClienteRepresentanteArticulo"
        '
        'TabPagePicCabeceraGrupo
        '
        Me.TabPagePicCabeceraGrupo.Controls.Add(Me.chkGrupoRiesgo)
        Me.TabPagePicCabeceraGrupo.Controls.Add(Me.FwiEmpresa)
        Me.TabPagePicCabeceraGrupo.Controls.Add(Me.ChkEmpresaGrupo)
        Me.TabPagePicCabeceraGrupo.Controls.Add(Me.GrupoPresupuesto)
        Me.TabPagePicCabeceraGrupo.Controls.Add(Me.lblfwiIdGrupoCliente)
        Me.TabPagePicCabeceraGrupo.Controls.Add(Me.lblcfwiIdGrupoCliente)
        Me.TabPagePicCabeceraGrupo.Controls.Add(Me.fwiIdGrupoCliente)
        Me.TabPagePicCabeceraGrupo.Controls.Add(Me.fwiGrupoFactura)
        Me.TabPagePicCabeceraGrupo.Controls.Add(Me.fwiGrupoArticulo)
        Me.TabPagePicCabeceraGrupo.Controls.Add(Me.fwiGrupoTarifa)
        Me.TabPagePicCabeceraGrupo.Controls.Add(Me.fwiGrupoDireccion)
        Me.TabPagePicCabeceraGrupo.Key = "Grupo"
        Me.TabPagePicCabeceraGrupo.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicCabeceraGrupo.Name = "TabPagePicCabeceraGrupo"
        Me.TabPagePicCabeceraGrupo.Size = New System.Drawing.Size(702, 309)
        Me.TabPagePicCabeceraGrupo.TabStop = True
        Me.TabPagePicCabeceraGrupo.Text = "Grupo"
        '
        'chkGrupoRiesgo
        '
        Me.TryDataBinding(Me.chkGrupoRiesgo, New System.Windows.Forms.Binding("BindableValue", Me, "GrupoRiesgo", True))
        Me.chkGrupoRiesgo.Location = New System.Drawing.Point(387, 152)
        Me.chkGrupoRiesgo.Name = "chkGrupoRiesgo"
        Me.chkGrupoRiesgo.Size = New System.Drawing.Size(125, 21)
        Me.chkGrupoRiesgo.TabIndex = 76
        Me.chkGrupoRiesgo.Text = "Grupo Riesgo"
        '
        'FwiEmpresa
        '
        Me.TryDataBinding(Me.FwiEmpresa, New System.Windows.Forms.Binding("Value", Me, "BaseDatos", True))
        FwiEmpresa_DesignTimeLayout.LayoutString = resources.GetString("FwiEmpresa_DesignTimeLayout.LayoutString")
        Me.FwiEmpresa.DesignTimeLayout = FwiEmpresa_DesignTimeLayout
        Me.FwiEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.FwiEmpresa.DisplayMember = "BaseDatos"
        Me.FwiEmpresa.Enabled = False
        Me.FwiEmpresa.Location = New System.Drawing.Point(220, 19)
        Me.FwiEmpresa.MaxLength = 200
        Me.FwiEmpresa.Name = "FwiEmpresa"
        Me.FwiEmpresa.SelectedIndex = -1
        Me.FwiEmpresa.SelectedItem = Nothing
        Me.FwiEmpresa.Size = New System.Drawing.Size(88, 21)
        Me.FwiEmpresa.TabIndex = 1
        Me.FwiEmpresa.ValueMember = "IDBaseDatos"
        '
        'ChkEmpresaGrupo
        '
        Me.ChkEmpresaGrupo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkEmpresaGrupo, New System.Windows.Forms.Binding("BindableValue", Me, "EmpresaGrupo", True))
        Me.ChkEmpresaGrupo.Location = New System.Drawing.Point(76, 17)
        Me.ChkEmpresaGrupo.Name = "ChkEmpresaGrupo"
        Me.ChkEmpresaGrupo.Size = New System.Drawing.Size(136, 24)
        Me.ChkEmpresaGrupo.TabIndex = 0
        Me.ChkEmpresaGrupo.Text = "Empresa del Grupo"
        '
        'GrupoPresupuesto
        '
        Me.TryDataBinding(Me.GrupoPresupuesto, New System.Windows.Forms.Binding("BindableValue", Me, "GrupoPresupuesto", True))
        Me.GrupoPresupuesto.Location = New System.Drawing.Point(122, 152)
        Me.GrupoPresupuesto.Name = "GrupoPresupuesto"
        Me.GrupoPresupuesto.Size = New System.Drawing.Size(142, 21)
        Me.GrupoPresupuesto.TabIndex = 75
        Me.GrupoPresupuesto.Text = "Grupo Presupuesto"
        '
        'lblfwiIdGrupoCliente
        '
        Me.lblfwiIdGrupoCliente.Location = New System.Drawing.Point(76, 54)
        Me.lblfwiIdGrupoCliente.Name = "lblfwiIdGrupoCliente"
        Me.lblfwiIdGrupoCliente.Size = New System.Drawing.Size(86, 13)
        Me.lblfwiIdGrupoCliente.TabIndex = 0
        Me.lblfwiIdGrupoCliente.Tag = "IdRec=4687;"
        Me.lblfwiIdGrupoCliente.Text = "Grupo Cliente"
        '
        'lblcfwiIdGrupoCliente
        '
        Me.TryDataBinding(Me.lblcfwiIdGrupoCliente, New System.Windows.Forms.Binding("Text", Me.fwiIdGrupoCliente, "DescCliente", True))
        Me.lblcfwiIdGrupoCliente.Location = New System.Drawing.Point(293, 53)
        Me.lblcfwiIdGrupoCliente.Name = "lblcfwiIdGrupoCliente"
        Me.lblcfwiIdGrupoCliente.Size = New System.Drawing.Size(336, 23)
        Me.lblcfwiIdGrupoCliente.TabIndex = 1
        '
        'fwiIdGrupoCliente
        '
        Me.fwiIdGrupoCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.lblcfwiIdGrupoCliente)})
        Me.TryDataBinding(Me.fwiIdGrupoCliente, New System.Windows.Forms.Binding("Text", Me, "IDGrupoCliente", True))
        Me.fwiIdGrupoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdGrupoCliente.EntityName = "Cliente"
        Me.fwiIdGrupoCliente.Location = New System.Drawing.Point(168, 53)
        Me.fwiIdGrupoCliente.MaxLength = 25
        Me.fwiIdGrupoCliente.Name = "fwiIdGrupoCliente"
        Me.fwiIdGrupoCliente.PrimaryDataFields = "IDGrupoCliente"
        Me.fwiIdGrupoCliente.SecondaryDataFields = "IDCliente"
        Me.fwiIdGrupoCliente.Size = New System.Drawing.Size(120, 23)
        Me.fwiIdGrupoCliente.TabIndex = 70
        Me.fwiIdGrupoCliente.ViewName = "tbMaestroCliente"
        '
        'fwiGrupoFactura
        '
        Me.TryDataBinding(Me.fwiGrupoFactura, New System.Windows.Forms.Binding("BindableValue", Me, "GrupoFactura", True))
        Me.fwiGrupoFactura.Location = New System.Drawing.Point(387, 120)
        Me.fwiGrupoFactura.Name = "fwiGrupoFactura"
        Me.fwiGrupoFactura.Size = New System.Drawing.Size(125, 21)
        Me.fwiGrupoFactura.TabIndex = 74
        Me.fwiGrupoFactura.Text = "Grupo Factura"
        '
        'fwiGrupoArticulo
        '
        Me.TryDataBinding(Me.fwiGrupoArticulo, New System.Windows.Forms.Binding("BindableValue", Me, "GrupoArticulo", True))
        Me.fwiGrupoArticulo.Location = New System.Drawing.Point(387, 89)
        Me.fwiGrupoArticulo.Name = "fwiGrupoArticulo"
        Me.fwiGrupoArticulo.Size = New System.Drawing.Size(125, 22)
        Me.fwiGrupoArticulo.TabIndex = 72
        Me.fwiGrupoArticulo.Text = "Grupo Artículo"
        '
        'fwiGrupoTarifa
        '
        Me.TryDataBinding(Me.fwiGrupoTarifa, New System.Windows.Forms.Binding("BindableValue", Me, "GrupoTarifa", True))
        Me.fwiGrupoTarifa.Location = New System.Drawing.Point(122, 120)
        Me.fwiGrupoTarifa.Name = "fwiGrupoTarifa"
        Me.fwiGrupoTarifa.Size = New System.Drawing.Size(125, 21)
        Me.fwiGrupoTarifa.TabIndex = 73
        Me.fwiGrupoTarifa.Text = "Grupo Tarifa"
        '
        'fwiGrupoDireccion
        '
        Me.TryDataBinding(Me.fwiGrupoDireccion, New System.Windows.Forms.Binding("BindableValue", Me, "GrupoDireccion", True))
        Me.fwiGrupoDireccion.Location = New System.Drawing.Point(122, 89)
        Me.fwiGrupoDireccion.Name = "fwiGrupoDireccion"
        Me.fwiGrupoDireccion.Size = New System.Drawing.Size(125, 21)
        Me.fwiGrupoDireccion.TabIndex = 71
        Me.fwiGrupoDireccion.Text = "Grupo Dirección"
        '
        'TabPagePicTarifas
        '
        Me.TabPagePicTarifas.Controls.Add(Me.jngTarifas)
        Me.TabPagePicTarifas.Controls.Add(Me.pnlTarifasTop)
        Me.TabPagePicTarifas.Key = "Tarifas"
        Me.TabPagePicTarifas.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicTarifas.Name = "TabPagePicTarifas"
        Me.TabPagePicTarifas.Size = New System.Drawing.Size(702, 309)
        Me.TabPagePicTarifas.TabStop = True
        Me.TabPagePicTarifas.Text = "Tarifas"
        '
        'jngTarifas
        '
        Me.jngTarifas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NumOferta", "OfertaComercialDetalle", "NumOferta", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IdLineaOfertaDetalle", "IdLineaOfertaDetalle")}), "vFrmOfertaComercialDetalle"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTarifa", "Tarifa", "IDTarifa", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTarifa", "DescTarifa")}), CType(Nothing, String))})
        jngTarifas_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("jngTarifas_DesignTimeLayout_Reference_0.Instance"), Object)
        jngTarifas_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("jngTarifas_DesignTimeLayout_Reference_1.Instance"), Object)
        jngTarifas_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {jngTarifas_DesignTimeLayout_Reference_0, jngTarifas_DesignTimeLayout_Reference_1})
        jngTarifas_DesignTimeLayout.LayoutString = resources.GetString("jngTarifas_DesignTimeLayout.LayoutString")
        Me.jngTarifas.DesignTimeLayout = jngTarifas_DesignTimeLayout
        Me.jngTarifas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngTarifas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngTarifas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngTarifas.EntityName = "ClienteTarifa"
        Me.jngTarifas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngTarifas.Location = New System.Drawing.Point(0, 39)
        Me.jngTarifas.Name = "jngTarifas"
        Me.jngTarifas.PrimaryDataFields = "IDCliente"
        Me.jngTarifas.SecondaryDataFields = "IDCliente"
        Me.jngTarifas.Size = New System.Drawing.Size(702, 270)
        Me.jngTarifas.TabIndex = 76
        Me.jngTarifas.Tag = "IdRec=4689:4690:8348:6593:9039:9039:;"
        Me.jngTarifas.ViewName = "vfrmMntoClienteTarifa"
        '
        'pnlTarifasTop
        '
        Me.pnlTarifasTop.Controls.Add(Me.ulblDescTarifaAbono)

    End Sub

End Class
