Imports System.Data.SqlTypes
Imports Cyrinex.Expertis.Engine.DatosSession
Imports Cyrinex.Expertis.Business

Partial Public Class MntoClientes
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Windows Forms Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Dim layout_CmbTipoDocIdent As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim layout_FwiPrioridad As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim layout_fwiIdioma As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim layout_fwiVerificarEDI As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoClientes))
        Me.CmbTipoImpSeguros.TabIndex = 15
        Me.CmbTipoImpSeguros.ValueMember = "Value"
        Me.LblTipoImporteSeguro.Location = New System.Drawing.Point(16, 56)
        Me.LblTipoImporteSeguro.Name = "LblTipoImporteSeguro"
        Me.LblTipoImporteSeguro.Size = New System.Drawing.Size(132, 13)
        Me.LblTipoImporteSeguro.TabIndex = 14
        Me.LblTipoImporteSeguro.Text = "Tipo Importe Seguros"
        Me.LblTipoImporteSeguro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblClasifObra.Location = New System.Drawing.Point(16, 24)
        Me.LblClasifObra.Name = "LblClasifObra"
        Me.LblClasifObra.Size = New System.Drawing.Size(123, 13)
        Me.LblClasifObra.TabIndex = 13
        Me.LblClasifObra.Text = "Clasif. Obra/Alquiler"
        Me.LblClasifObra.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TryDataBinding(Me.AdvClasifObraAlq, New System.Windows.Forms.Binding("Text", Me, "IDClasificacionObra", True))
        Me.AdvClasifObraAlq.DisabledBackColor = System.Drawing.Color.White
        Me.AdvClasifObraAlq.DisplayField = "IDClasificacionObra"
        Me.AdvClasifObraAlq.EntityName = "ClasificacionObra"
        Me.AdvClasifObraAlq.Location = New System.Drawing.Point(152, 24)
        Me.AdvClasifObraAlq.Name = "AdvClasifObraAlq"
        Me.AdvClasifObraAlq.PrimaryDataFields = "IDClasificacionObra"
        Me.AdvClasifObraAlq.SecondaryDataFields = "IDClasificacionObra"
        Me.AdvClasifObraAlq.Size = New System.Drawing.Size(112, 23)
        Me.AdvClasifObraAlq.TabIndex = 12
        Me.AdvClasifObraAlq.ViewName = "tbMaestroClasificacionObra"
        Me.FrameCondicionesPortesAlq.Controls.Add(Me.TxtCondicionesEspPortes)
        Me.FrameCondicionesPortesAlq.Controls.Add(Me.Panel5)
        Me.FrameCondicionesPortesAlq.Dock = System.Windows.Forms.DockStyle.Right
        Me.FrameCondicionesPortesAlq.Location = New System.Drawing.Point(326, 0)
        Me.FrameCondicionesPortesAlq.Name = "FrameCondicionesPortesAlq"
        Me.FrameCondicionesPortesAlq.Size = New System.Drawing.Size(376, 309)
        Me.FrameCondicionesPortesAlq.TabIndex = 21
        Me.FrameCondicionesPortesAlq.TabStop = False
        Me.FrameCondicionesPortesAlq.Text = "Condiciones de los Portes en el Alquiler"
        Me.TryDataBinding(Me.TxtCondicionesEspPortes, New System.Windows.Forms.Binding("Text", Me, "CondicionesEspPortes", True))
        Me.TxtCondicionesEspPortes.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCondicionesEspPortes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtCondicionesEspPortes.Location = New System.Drawing.Point(3, 80)
        Me.TxtCondicionesEspPortes.Multiline = True
        Me.TxtCondicionesEspPortes.Name = "TxtCondicionesEspPortes"
        Me.TxtCondicionesEspPortes.Size = New System.Drawing.Size(370, 226)
        Me.TxtCondicionesEspPortes.TabIndex = 6
        Me.Panel5.Controls.Add(Me.ChkPortesEspRet)
        Me.Panel5.Controls.Add(Me.ChkPortesEspSal)
        Me.Panel5.Controls.Add(Me.LblCondicionesEspPortes)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(3, 17)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(370, 63)
        Me.Panel5.TabIndex = 5
        Me.ChkPortesEspRet.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkPortesEspRet, New System.Windows.Forms.Binding("BindableValue", Me, "PortesEspRetornos", True))
        Me.ChkPortesEspRet.Location = New System.Drawing.Point(218, 8)
        Me.ChkPortesEspRet.Name = "ChkPortesEspRet"
        Me.ChkPortesEspRet.Size = New System.Drawing.Size(144, 23)
        Me.ChkPortesEspRet.TabIndex = 1
        Me.ChkPortesEspRet.Text = "Portes Esp. Retornos"
        Me.ChkPortesEspSal.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkPortesEspSal, New System.Windows.Forms.Binding("BindableValue", Me, "PortesEspSalidas", True))
        Me.ChkPortesEspSal.Location = New System.Drawing.Point(8, 8)
        Me.ChkPortesEspSal.Name = "ChkPortesEspSal"
        Me.ChkPortesEspSal.Size = New System.Drawing.Size(144, 23)
        Me.ChkPortesEspSal.TabIndex = 0
        Me.ChkPortesEspSal.Text = "Portes Esp. Salidas"
        Me.LblCondicionesEspPortes.Location = New System.Drawing.Point(8, 40)
        Me.LblCondicionesEspPortes.Name = "LblCondicionesEspPortes"
        Me.LblCondicionesEspPortes.Size = New System.Drawing.Size(144, 13)
        Me.LblCondicionesEspPortes.TabIndex = 2
        Me.LblCondicionesEspPortes.Text = "Condiciones Esp. Portes"
        Me.TabPageEDI.Controls.Add(Me.fraEDI)
        Me.TabPageEDI.Key = "EDI"
        Me.TabPageEDI.Location = New System.Drawing.Point(1, 21)
        Me.TabPageEDI.Name = "TabPageEDI"
        Me.TabPageEDI.Size = New System.Drawing.Size(702, 309)
        Me.TabPageEDI.TabStop = True
        Me.TabPageEDI.Text = "EDI"
        Me.fraEDI.Controls.Add(Me.Label7)
        Me.fraEDI.Controls.Add(Me.txtIDConsignatarioPagador)
        Me.fraEDI.Controls.Add(Me.txtSeccionEDI)
        Me.fraEDI.Controls.Add(Me.txtDepartamentoEDI)
        Me.fraEDI.Controls.Add(Me.Label4)
        Me.fraEDI.Controls.Add(Me.Label3)
        Me.fraEDI.Controls.Add(Me.Label2)
        Me.fraEDI.Controls.Add(Me.Label1)
        Me.fraEDI.Controls.Add(Me.fwiVerificarEDI)
        Me.fraEDI.Controls.Add(Me.lblcfwiIDFormatoEDI)
        Me.fraEDI.Controls.Add(Me.fwiIDFormatoEDI)
        Me.fraEDI.Controls.Add(Me.fwiIDConsignatario)
        Me.fraEDI.Controls.Add(Me.fwiIDBuzonEDI)
        Me.fraEDI.Controls.Add(Me.lblDepartamentoEDI)
        Me.fraEDI.Controls.Add(Me.lblSeccionEDI)
        Me.fraEDI.Location = New System.Drawing.Point(11, 4)
        Me.fraEDI.Name = "fraEDI"
        Me.fraEDI.Size = New System.Drawing.Size(680, 136)
        Me.fraEDI.TabIndex = 97
        Me.fraEDI.TabStop = False
        Me.fraEDI.Tag = ""
        Me.Label7.Location = New System.Drawing.Point(9, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 13)
        Me.Label7.TabIndex = 108
        Me.Label7.Text = "Consig. Pagador"
        Me.TryDataBinding(Me.txtIDConsignatarioPagador, New System.Windows.Forms.Binding("Text", Me, "IDConsignatarioPagador", True))
        Me.txtIDConsignatarioPagador.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDConsignatarioPagador.Location = New System.Drawing.Point(128, 104)
        Me.txtIDConsignatarioPagador.Name = "txtIDConsignatarioPagador"
        Me.txtIDConsignatarioPagador.Size = New System.Drawing.Size(104, 21)
        Me.txtIDConsignatarioPagador.TabIndex = 107
        Me.TryDataBinding(Me.txtSeccionEDI, New System.Windows.Forms.Binding("Text", Me, "SeccionEDI", True))
        Me.txtSeccionEDI.DisabledBackColor = System.Drawing.Color.White
        Me.txtSeccionEDI.Location = New System.Drawing.Point(488, 73)
        Me.txtSeccionEDI.Name = "txtSeccionEDI"
        Me.txtSeccionEDI.Size = New System.Drawing.Size(136, 21)
        Me.txtSeccionEDI.TabIndex = 42
        Me.TryDataBinding(Me.txtDepartamentoEDI, New System.Windows.Forms.Binding("Text", Me, "DepartamentoEDI", True))
        Me.txtDepartamentoEDI.DisabledBackColor = System.Drawing.Color.White
        Me.txtDepartamentoEDI.Location = New System.Drawing.Point(127, 73)
        Me.txtDepartamentoEDI.Name = "txtDepartamentoEDI"
        Me.txtDepartamentoEDI.Size = New System.Drawing.Size(104, 21)
        Me.txtDepartamentoEDI.TabIndex = 40
        Me.Label4.Location = New System.Drawing.Point(368, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "Verificar EDI"
        Me.Label3.Location = New System.Drawing.Point(368, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "Buzón EDI"
        Me.Label2.Location = New System.Drawing.Point(9, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Formato"
        Me.Label1.Location = New System.Drawing.Point(9, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Consignatario"
        Me.TryDataBinding(Me.fwiVerificarEDI, New System.Windows.Forms.Binding("Value", Me, "VerificarEDI", True))
        layout_fwiVerificarEDI.LayoutString = resources.GetString("fwiVerificarEDI_DesignTimeLayout.LayoutString")
        Me.fwiVerificarEDI.DesignTimeLayout = layout_fwiVerificarEDI
        Me.fwiVerificarEDI.DisabledBackColor = System.Drawing.Color.White
        Me.fwiVerificarEDI.DisplayMember = "Value"
        Me.fwiVerificarEDI.Location = New System.Drawing.Point(488, 43)
        Me.fwiVerificarEDI.Name = "fwiVerificarEDI"
        Me.fwiVerificarEDI.PrimaryDataFields = "VerificarEDI"
        Me.fwiVerificarEDI.SecondaryDataFields = "Value"
        Me.fwiVerificarEDI.SelectedIndex = -1
        Me.fwiVerificarEDI.SelectedItem = Nothing
        Me.fwiVerificarEDI.Size = New System.Drawing.Size(136, 21)
        Me.fwiVerificarEDI.TabIndex = 33
        Me.TryDataBinding(Me.lblcfwiIDFormatoEDI, New System.Windows.Forms.Binding("Text", Me.fwiIDFormatoEDI, "DescEDIFormato", True))
        Me.lblcfwiIDFormatoEDI.Location = New System.Drawing.Point(235, 43)
        Me.lblcfwiIDFormatoEDI.Name = "lblcfwiIDFormatoEDI"
        Me.lblcfwiIDFormatoEDI.Size = New System.Drawing.Size(112, 23)
        Me.lblcfwiIDFormatoEDI.TabIndex = 34
        Me.fwiIDFormatoEDI.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEDIFormato", Me.lblcfwiIDFormatoEDI)})
        Me.TryDataBinding(Me.fwiIDFormatoEDI, New System.Windows.Forms.Binding("Text", Me, "IDEDIFormato", True))
        Me.fwiIDFormatoEDI.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDFormatoEDI.EntityName = "EDIFormato"
        Me.fwiIDFormatoEDI.Location = New System.Drawing.Point(127, 43)
        Me.fwiIDFormatoEDI.MaxLength = 25
        Me.fwiIDFormatoEDI.Name = "fwiIDFormatoEDI"
        Me.fwiIDFormatoEDI.PrimaryDataFields = "IDEDIFormato"
        Me.fwiIDFormatoEDI.SecondaryDataFields = "IDEDIFormato"
        Me.fwiIDFormatoEDI.Size = New System.Drawing.Size(105, 23)
        Me.fwiIDFormatoEDI.TabIndex = 32
        Me.fwiIDFormatoEDI.ViewName = "tbEDIFormato"
        Me.TryDataBinding(Me.fwiIDConsignatario, New System.Windows.Forms.Binding("Text", Me, "IDConsignatario", True))
        Me.fwiIDConsignatario.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDConsignatario.Location = New System.Drawing.Point(127, 15)
        Me.fwiIDConsignatario.MaxLength = 17
        Me.fwiIDConsignatario.Name = "fwiIDConsignatario"
        Me.fwiIDConsignatario.Size = New System.Drawing.Size(104, 21)
        Me.fwiIDConsignatario.TabIndex = 30
        Me.TryDataBinding(Me.fwiIDBuzonEDI, New System.Windows.Forms.Binding("Text", Me, "IDBuzonEDI", True))
        Me.fwiIDBuzonEDI.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDBuzonEDI.Location = New System.Drawing.Point(488, 15)
        Me.fwiIDBuzonEDI.MaxLength = 36
        Me.fwiIDBuzonEDI.Name = "fwiIDBuzonEDI"
        Me.fwiIDBuzonEDI.Size = New System.Drawing.Size(136, 21)
        Me.fwiIDBuzonEDI.TabIndex = 31
        Me.lblDepartamentoEDI.Location = New System.Drawing.Point(9, 75)
        Me.lblDepartamentoEDI.Name = "lblDepartamentoEDI"
        Me.lblDepartamentoEDI.Size = New System.Drawing.Size(114, 13)
        Me.lblDepartamentoEDI.TabIndex = 39
        Me.lblDepartamentoEDI.Text = "Departamento EDI"
        Me.lblSeccionEDI.Location = New System.Drawing.Point(368, 75)
        Me.lblSeccionEDI.Name = "lblSeccionEDI"
        Me.lblSeccionEDI.Size = New System.Drawing.Size(76, 13)
        Me.lblSeccionEDI.TabIndex = 41
        Me.lblSeccionEDI.Text = "Sección EDI"
        Me.TryDataBinding(Me.ulblDescCentroGestion, New System.Windows.Forms.Binding("Text", Me.advCentroGestion, "DescCentroGestion", True))
        Me.ulblDescCentroGestion.Location = New System.Drawing.Point(495, 198)
        Me.ulblDescCentroGestion.Name = "ulblDescCentroGestion"
        Me.ulblDescCentroGestion.Size = New System.Drawing.Size(197, 21)
        Me.ulblDescCentroGestion.TabIndex = 185
        Me.TryDataBinding(Me.advCentroGestion, New System.Windows.Forms.Binding("Text", Me, "IDCentroGestion", True))
        Me.advCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroGestion.EntityName = "CentroGestion"
        Me.advCentroGestion.Location = New System.Drawing.Point(401, 196)
        Me.advCentroGestion.Name = "advCentroGestion"
        Me.advCentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.advCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.advCentroGestion.Size = New System.Drawing.Size(91, 23)
        Me.advCentroGestion.TabIndex = 24
        Me.lblCentroGestion.Location = New System.Drawing.Point(320, 201)
        Me.lblCentroGestion.Name = "lblCentroGestion"
        Me.lblCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.lblCentroGestion.TabIndex = 183
        Me.lblCentroGestion.Text = "Centro Gestión"
        Me.lblFwiPrioridad.Location = New System.Drawing.Point(541, 32)
        Me.lblFwiPrioridad.Name = "lblFwiPrioridad"
        Me.lblFwiPrioridad.Size = New System.Drawing.Size(58, 13)
        Me.lblFwiPrioridad.TabIndex = 180
        Me.lblFwiPrioridad.Tag = "IdRec=4705;"
        Me.lblFwiPrioridad.Text = "Prioridad"
        Me.TryDataBinding(Me.FwiPrioridad, New System.Windows.Forms.Binding("Value", Me, "Prioridad", True))
        layout_FwiPrioridad.LayoutString = resources.GetString("FwiPrioridad_DesignTimeLayout.LayoutString")
        Me.FwiPrioridad.DesignTimeLayout = layout_FwiPrioridad
        Me.FwiPrioridad.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPrioridad.DisplayMember = "Text"
        Me.FwiPrioridad.Location = New System.Drawing.Point(590, 28)
        Me.FwiPrioridad.Name = "FwiPrioridad"
        Me.FwiPrioridad.PrimaryDataFields = "Prioridad"
        Me.FwiPrioridad.SecondaryDataFields = "Value"
        Me.FwiPrioridad.SelectedIndex = -1
        Me.FwiPrioridad.SelectedItem = Nothing
        Me.FwiPrioridad.Size = New System.Drawing.Size(106, 21)
        Me.FwiPrioridad.TabIndex = 4
        Me.CmbTipoDocIdent.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.CmbTipoDocIdent, New System.Windows.Forms.Binding("Value", Me, "TipoDocIdentidad", True))
        layout_CmbTipoDocIdent.LayoutString = resources.GetString("CmbTipoDocIdent_DesignTimeLayout.LayoutString")
        Me.CmbTipoDocIdent.DesignTimeLayout = layout_CmbTipoDocIdent
        Me.CmbTipoDocIdent.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoDocIdent.DisplayMember = "Text"
        Me.CmbTipoDocIdent.Location = New System.Drawing.Point(88, 52)
        Me.CmbTipoDocIdent.Name = "CmbTipoDocIdent"
        Me.CmbTipoDocIdent.SelectedIndex = -1
        Me.CmbTipoDocIdent.SelectedItem = Nothing
        Me.CmbTipoDocIdent.Size = New System.Drawing.Size(138, 21)
        Me.CmbTipoDocIdent.TabIndex = 5
        Me.CmbTipoDocIdent.ValueMember = "Value"
        Me.LblTipoDocIdent.Location = New System.Drawing.Point(7, 56)
        Me.LblTipoDocIdent.Name = "LblTipoDocIdent"
        Me.LblTipoDocIdent.Size = New System.Drawing.Size(81, 13)
        Me.LblTipoDocIdent.TabIndex = 181
        Me.LblTipoDocIdent.Text = "Tipo Doc. Id."
        Me.LblTipoDocIdent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PicCabecera.Controls.Add(Me.chkBoxClienteActivo)
        Me.PicCabecera.Controls.Add(Me.lblMovil)
        Me.PicCabecera.Controls.Add(Me.txtMovil)
        Me.PicCabecera.Controls.Add(Me.lblTelefono2)
        Me.PicCabecera.Controls.Add(Me.txtTelefono2)
        Me.PicCabecera.Controls.Add(Me.ulblDescCentroGestion)
        Me.PicCabecera.Controls.Add(Me.lblBaseDatos)
        Me.PicCabecera.Controls.Add(Me.advCentroGestion)
        Me.PicCabecera.Controls.Add(Me.ulblBaseDatos)
        Me.PicCabecera.Controls.Add(Me.lblCentroGestion)
        Me.PicCabecera.Controls.Add(Me.BtnPoblacion)
        Me.PicCabecera.Controls.Add(Me.TxtPoblacion)
        Me.PicCabecera.Controls.Add(Me.lblFwiPrioridad)
        Me.PicCabecera.Controls.Add(Me.FwiCodigoPostal)
        Me.PicCabecera.Controls.Add(Me.FwiPrioridad)
        Me.PicCabecera.Controls.Add(Me.CmbTipoDocIdent)
        Me.PicCabecera.Controls.Add(Me.fwiZona)
        Me.PicCabecera.Controls.Add(Me.LblTipoDocIdent)
        Me.PicCabecera.Controls.Add(Me.fwiMercado)
        Me.PicCabecera.Controls.Add(Me.fwiIdPais)
        Me.PicCabecera.Controls.Add(Me.advIDTipoCliente)
        Me.PicCabecera.Controls.Add(Me.fwiSYNOLOR)
        Me.PicCabecera.Controls.Add(Me.lblfwiSYNOLOR)
        Me.PicCabecera.Controls.Add(Me.lblfwiIdioma)
        Me.PicCabecera.Controls.Add(Me.lblcfwiIdioma)
        Me.PicCabecera.Controls.Add(Me.fwiIdioma)
        Me.PicCabecera.Controls.Add(Me.lblfwiDireccion)
        Me.PicCabecera.Controls.Add(Me.fwiDireccion)
        Me.PicCabecera.Controls.Add(Me.lblfwiProvincia)
        Me.PicCabecera.Controls.Add(Me.fwiProvincia)
        Me.PicCabecera.Controls.Add(Me.fwiRefProveedor)
        Me.PicCabecera.Controls.Add(Me.lblfwiPoblacion)
        Me.PicCabecera.Controls.Add(Me.lblfwiIDCliente)
        Me.PicCabecera.Controls.Add(Me.fwiIDCliente)
        Me.PicCabecera.Controls.Add(Me.fwiDescCliente)
        Me.PicCabecera.Controls.Add(Me.lblfwiRazonSocial)
        Me.PicCabecera.Controls.Add(Me.fwiRazonSocial)
        Me.PicCabecera.Controls.Add(Me.lblfwiFax)
        Me.PicCabecera.Controls.Add(Me.fwiFax)
        Me.PicCabecera.Controls.Add(Me.lblfwiTelefono)
        Me.PicCabecera.Controls.Add(Me.fwiTelefono)
        Me.PicCabecera.Controls.Add(Me.fwiCif)
        Me.PicCabecera.Controls.Add(Me.lblfwiMercado)
        Me.PicCabecera.Controls.Add(Me.lblcfwiMercado)
        Me.PicCabecera.Controls.Add(Me.lblfwiCodigoPostal)
        Me.PicCabecera.Controls.Add(Me.lblfwiIdPais)
        Me.PicCabecera.Controls.Add(Me.lblfwiZona)
        Me.PicCabecera.Controls.Add(Me.lblcfwiZona)
        Me.PicCabecera.Controls.Add(Me.lblFwiEmail)
        Me.PicCabecera.Controls.Add(Me.FwiEmail)
        Me.PicCabecera.Controls.Add(Me.lblFwiWeb)
        Me.PicCabecera.Controls.Add(Me.FwiWeb)
        Me.PicCabecera.Controls.Add(Me.lblFwiIDEmpresa)
        Me.PicCabecera.Controls.Add(Me.FwiIDEmpresa)
        Me.PicCabecera.Controls.Add(Me.lblIDTipoCliente)
        Me.PicCabecera.Controls.Add(Me.lblfwiCif)
        Me.PicCabecera.Controls.Add(Me.lblfwiRefProveedor)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(704, 226)
        Me.PicCabecera.TabIndex = 1
        Me.chkBoxClienteActivo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.chkBoxClienteActivo, New System.Windows.Forms.Binding("BindableValue", Me, "Activo", True))
        Me.chkBoxClienteActivo.Location = New System.Drawing.Point(543, 123)
        Me.chkBoxClienteActivo.Name = "chkBoxClienteActivo"
        Me.chkBoxClienteActivo.Size = New System.Drawing.Size(60, 19)
        Me.chkBoxClienteActivo.TabIndex = 190
        Me.chkBoxClienteActivo.Text = "Activo"
        Me.lblMovil.Location = New System.Drawing.Point(181, 152)
        Me.lblMovil.Name = "lblMovil"
        Me.lblMovil.Size = New System.Drawing.Size(36, 13)
        Me.lblMovil.TabIndex = 189
        Me.lblMovil.Tag = ""
        Me.lblMovil.Text = "Móvil"
        Me.TryDataBinding(Me.txtMovil, New System.Windows.Forms.Binding("Text", Me, "Movil", True))
        Me.txtMovil.DisabledBackColor = System.Drawing.Color.White
        Me.txtMovil.Location = New System.Drawing.Point(218, 148)
        Me.txtMovil.MaxLength = 25
        Me.txtMovil.Name = "txtMovil"
        Me.txtMovil.Size = New System.Drawing.Size(93, 21)
        Me.txtMovil.TabIndex = 17
        Me.lblTelefono2.Location = New System.Drawing.Point(7, 153)
        Me.lblTelefono2.Name = "lblTelefono2"
        Me.lblTelefono2.Size = New System.Drawing.Size(67, 13)
        Me.lblTelefono2.TabIndex = 187
        Me.lblTelefono2.Tag = ""
        Me.lblTelefono2.Text = "Teléfono 2"
        Me.TryDataBinding(Me.txtTelefono2, New System.Windows.Forms.Binding("Text", Me, "Telefono2", True))
        Me.txtTelefono2.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefono2.Location = New System.Drawing.Point(88, 148)
        Me.txtTelefono2.MaxLength = 25
        Me.txtTelefono2.Name = "txtTelefono2"
        Me.txtTelefono2.Size = New System.Drawing.Size(89, 21)
        Me.txtTelefono2.TabIndex = 16
        Me.lblBaseDatos.Location = New System.Drawing.Point(495, 177)
        Me.lblBaseDatos.Name = "lblBaseDatos"
        Me.lblBaseDatos.Size = New System.Drawing.Size(88, 13)
        Me.lblBaseDatos.TabIndex = 183
        Me.lblBaseDatos.Text = "Base de datos"
        Me.ulblBaseDatos.Location = New System.Drawing.Point(585, 172)
        Me.ulblBaseDatos.Name = "ulblBaseDatos"
        Me.ulblBaseDatos.Size = New System.Drawing.Size(111, 21)
        Me.ulblBaseDatos.TabIndex = 182
        Me.BtnPoblacion.ImageIndex = 2
        Me.BtnPoblacion.ImageList = Me.ImageList1
        Me.BtnPoblacion.Location = New System.Drawing.Point(289, 100)
        Me.BtnPoblacion.Name = "BtnPoblacion"
        Me.BtnPoblacion.Size = New System.Drawing.Size(21, 21)
        Me.BtnPoblacion.TabIndex = 11
        Me.TryDataBinding(Me.TxtPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.TxtPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtPoblacion.Location = New System.Drawing.Point(88, 100)
        Me.TxtPoblacion.Name = "TxtPoblacion"
        Me.TxtPoblacion.Size = New System.Drawing.Size(199, 21)
        Me.TxtPoblacion.TabIndex = 11
        Me.TryDataBinding(Me.FwiCodigoPostal, New System.Windows.Forms.Binding("Text", Me, "CodPostal", True))
        Me.FwiCodigoPostal.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCodigoPostal.Location = New System.Drawing.Point(590, 52)
        Me.FwiCodigoPostal.Name = "FwiCodigoPostal"
        Me.FwiCodigoPostal.Size = New System.Drawing.Size(106, 21)
        Me.FwiCodigoPostal.TabIndex = 8
        Me.TryDataBinding(Me.fwiZona, New System.Windows.Forms.Binding("Text", Me, "IDZona", True))
        Me.fwiZona.DisabledBackColor = System.Drawing.Color.White
        Me.fwiZona.DisplayField = "IDZona"
        Me.fwiZona.EntityName = "Zona"
        Me.fwiZona.Location = New System.Drawing.Point(88, 197)
        Me.fwiZona.Name = "fwiZona"
        Me.fwiZona.PrimaryDataFields = "IDZona"
        Me.fwiZona.SecondaryDataFields = "IDZona"
        Me.fwiZona.Size = New System.Drawing.Size(56, 23)
        Me.fwiZona.TabIndex = 21
        Me.fwiZona.ViewName = "tbMaestroZona"
        Me.TryDataBinding(Me.fwiMercado, New System.Windows.Forms.Binding("Text", Me, "IDMercado", True))
        Me.fwiMercado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMercado.DisplayField = "IDMercado"
        Me.fwiMercado.EntityName = "Mercado"
        Me.fwiMercado.Location = New System.Drawing.Point(88, 172)
        Me.fwiMercado.Name = "fwiMercado"
        Me.fwiMercado.PrimaryDataFields = "IDMercado"
        Me.fwiMercado.SecondaryDataFields = "IDMercado"
        Me.fwiMercado.Size = New System.Drawing.Size(56, 23)
        Me.fwiMercado.TabIndex = 20
        Me.fwiMercado.ViewName = "tbMaestroMercado"
        Me.TryDataBinding(Me.fwiIdPais, New System.Windows.Forms.Binding("Text", Me, "IdPais", True))
        Me.fwiIdPais.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdPais.EntityName = "Pais"
        Me.fwiIdPais.Location = New System.Drawing.Point(441, 51)
        Me.fwiIdPais.Name = "fwiIdPais"
        Me.fwiIdPais.PrimaryDataFields = "IDPais"
        Me.fwiIdPais.SecondaryDataFields = "IDPais"
        Me.fwiIdPais.Size = New System.Drawing.Size(95, 23)
        Me.fwiIdPais.TabIndex = 7
        Me.fwiIdPais.ViewName = "tbMaestroPais"
        Me.TryDataBinding(Me.advIDTipoCliente, New System.Windows.Forms.Binding("Text", Me, "IDTipoCliente", True))
        Me.advIDTipoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipoCliente.EntityName = "TipoCliente"
        Me.advIDTipoCliente.Location = New System.Drawing.Point(590, 2)
        Me.advIDTipoCliente.Name = "advIDTipoCliente"
        Me.advIDTipoCliente.PrimaryDataFields = "IDTipoCliente"
        Me.advIDTipoCliente.SecondaryDataFields = "IDTipoCliente"
        Me.advIDTipoCliente.Size = New System.Drawing.Size(106, 23)
        Me.advIDTipoCliente.TabIndex = 2
        Me.advIDTipoCliente.ViewName = "tbMaestroTipoCliente"
        Me.TryDataBinding(Me.fwiSYNOLOR, New System.Windows.Forms.Binding("Text", Me, "IDCAE", True))
        Me.fwiSYNOLOR.DisabledBackColor = System.Drawing.Color.White
        Me.fwiSYNOLOR.Location = New System.Drawing.Point(590, 100)
        Me.fwiSYNOLOR.MaxLength = 25
        Me.fwiSYNOLOR.Name = "fwiSYNOLOR"
        Me.fwiSYNOLOR.Size = New System.Drawing.Size(106, 21)
        Me.fwiSYNOLOR.TabIndex = 13
        Me.lblfwiSYNOLOR.Location = New System.Drawing.Point(541, 104)
        Me.lblfwiSYNOLOR.Name = "lblfwiSYNOLOR"
        Me.lblfwiSYNOLOR.Size = New System.Drawing.Size(31, 13)
        Me.lblfwiSYNOLOR.TabIndex = 83
        Me.lblfwiSYNOLOR.Tag = "IdRec=12588;"
        Me.lblfwiSYNOLOR.Text = "SYNOLOR"
        Me.lblfwiIdioma.Location = New System.Drawing.Point(495, 153)
        Me.lblfwiIdioma.Name = "lblfwiIdioma"
        Me.lblfwiIdioma.Size = New System.Drawing.Size(47, 13)
        Me.lblfwiIdioma.TabIndex = 0
        Me.lblfwiIdioma.Tag = "IdRec=4709;"
        Me.lblfwiIdioma.Text = "Idioma"
        Me.TryDataBinding(Me.lblcfwiIdioma, New System.Windows.Forms.Binding("Text", Me.fwiIdioma, "DescIdioma", True))
        Me.lblcfwiIdioma.Location = New System.Drawing.Point(604, 149)
        Me.lblcfwiIdioma.Name = "lblcfwiIdioma"
        Me.lblcfwiIdioma.Size = New System.Drawing.Size(92, 21)
        Me.lblcfwiIdioma.TabIndex = 1
        Me.TryDataBinding(Me.fwiIdioma, New System.Windows.Forms.Binding("Value", Me, "IDIdioma", True))
        layout_fwiIdioma.LayoutString = resources.GetString("fwiIdioma_DesignTimeLayout.LayoutString")
        Me.fwiIdioma.DesignTimeLayout = layout_fwiIdioma
        Me.fwiIdioma.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdioma.DisplayMember = "IDIdioma"
        Me.fwiIdioma.EntityName = "Idioma"
        Me.fwiIdioma.Location = New System.Drawing.Point(545, 148)
        Me.fwiIdioma.MaxLength = 10
        Me.fwiIdioma.Name = "fwiIdioma"
        Me.fwiIdioma.PrimaryDataFields = "IDIdioma"
        Me.fwiIdioma.SecondaryDataFields = "IDIdioma"
        Me.fwiIdioma.SelectedIndex = -1
        Me.fwiIdioma.SelectedItem = Nothing
        Me.fwiIdioma.Size = New System.Drawing.Size(56, 21)
        Me.fwiIdioma.TabIndex = 25
        Me.fwiIdioma.ValueMember = "IDIdioma"
        Me.fwiIdioma.ViewName = "tbMaestroIdioma"
        Me.lblfwiDireccion.Location = New System.Drawing.Point(7, 80)
        Me.lblfwiDireccion.Name = "lblfwiDireccion"
        Me.lblfwiDireccion.Size = New System.Drawing.Size(60, 13)
        Me.lblfwiDireccion.TabIndex = 14
        Me.lblfwiDireccion.Tag = "IdRec=4410;"
        Me.lblfwiDireccion.Text = "Dirección"
        Me.TryDataBinding(Me.fwiDireccion, New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.fwiDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDireccion.Location = New System.Drawing.Point(88, 76)
        Me.fwiDireccion.MaxLength = 100
        Me.fwiDireccion.Name = "fwiDireccion"
        Me.fwiDireccion.Size = New System.Drawing.Size(447, 21)
        Me.fwiDireccion.TabIndex = 9
        Me.lblfwiProvincia.Location = New System.Drawing.Point(320, 104)
        Me.lblfwiProvincia.Name = "lblfwiProvincia"
        Me.lblfwiProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblfwiProvincia.TabIndex = 15
        Me.lblfwiProvincia.Tag = "IdRec=4412;"
        Me.lblfwiProvincia.Text = "Provincia"
        Me.TryDataBinding(Me.fwiProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.fwiProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.fwiProvincia.Location = New System.Drawing.Point(401, 100)
        Me.fwiProvincia.MaxLength = 100
        Me.fwiProvincia.Name = "fwiProvincia"
        Me.fwiProvincia.Size = New System.Drawing.Size(135, 21)
        Me.fwiProvincia.TabIndex = 12
        Me.TryDataBinding(Me.fwiRefProveedor, New System.Windows.Forms.Binding("Text", Me, "ReferenciaProveedor", True))
        Me.fwiRefProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiRefProveedor.Location = New System.Drawing.Point(401, 172)
        Me.fwiRefProveedor.MaxLength = 25
        Me.fwiRefProveedor.Name = "fwiRefProveedor"
        Me.fwiRefProveedor.Size = New System.Drawing.Size(91, 21)
        Me.fwiRefProveedor.TabIndex = 23
        Me.lblfwiPoblacion.Location = New System.Drawing.Point(7, 104)
        Me.lblfwiPoblacion.Name = "lblfwiPoblacion"
        Me.lblfwiPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.lblfwiPoblacion.TabIndex = 17
        Me.lblfwiPoblacion.Tag = "IdRec=4413;"
        Me.lblfwiPoblacion.Text = "Población"
        Me.lblfwiIDCliente.Location = New System.Drawing.Point(7, 8)
        Me.lblfwiIDCliente.Name = "lblfwiIDCliente"
        Me.lblfwiIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblfwiIDCliente.TabIndex = 18
        Me.lblfwiIDCliente.Tag = "IdRec=4365;"
        Me.lblfwiIDCliente.Text = "Cliente"
        Me.TryDataBinding(Me.fwiIDCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.fwiIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDCliente.Location = New System.Drawing.Point(88, 2)
        Me.fwiIDCliente.MaxLength = 25
        Me.fwiIDCliente.Name = "fwiIDCliente"
    End Sub

#End Region

End Class
