' Part of the MntoClientes customer form. At load it sets up the form from application parameters:
' toolbar and grid actions, enum data sources, the database list and which tabs are visible. It
' also holds the handlers for those actions. Load calls LoadERPData first because it sets
' mContabilidad, mBodegas, mblnGestionAlquileres and mblnGestionPromotoras, which the later setup
' steps read. Each time the form is activated it reloads the current record and decides again
' whether the "reason not insured" combo is enabled. Most actions take the customer key from
' CurrentRow or fwiIDCliente and open another form, passing the key in a Hashtable or a filter;
' Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business.Negocio
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine.UI.AdvancedSearch
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General

Partial Public Class MntoClientes
	Inherits Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

	''' <summary>
	''' Runs every time the form gets focus, so returning from a child form opened by one of the
	''' actions shows the data as it is now.
	''' </summary>
	Private Sub MntoClientes_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

		' Reloads only when an existing record is shown; in any other record state it goes
		' straight to the combo check below.
		If Me.RecordsState = Engine.UI.RecordsState.Current Then
			' Passing the current row's table makes GotoRecord fetch that record again, picking up
			' changes made from other forms.
			Me.GotoRecord(Engine.DataProviderActions.Reload, Nothing, Me.CurrentRow.Table)
		End If

		'Habilitar el combo de seleccion del Motivo de no asegurado o no interesado en segudor de cliente
		HabilitarControlesRiesgo()
	End Sub

	Private Sub MntoClientes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		' The DesignMode guard stops the designer from running parameter and database queries.
		If Not Me.DesignMode Then
			' Must run before the other Load steps, because it sets the flags they depend on.
			LoadERPData()

			LoadToolbarActions()

			LoadGridActions()
			LoadEnums()
			LoadDataBases()
			ConfigurarTabPages()

			lblAsteriscoAlquiler.ForeColor = Color.Red
			lblMsgAsteriscoAlquiler.ForeColor = Color.Red
		End If
	End Sub

	''' <summary>
	''' Reads the accounting, logistics, rental, promoter and SaaS parameters into fields and
	''' controls, and fills the observation entity list and the series filters.
	''' </summary>
	Private Sub LoadERPData()
		ConfigurarDirecciones()
		Dim ent As GridEXColumn
		Dim dt As DataTable
		Dim f As Filter
		Dim oParam As Parametro

		'Posibilidad de activar las cuentas contables
		mContabilidad = New Business.General.ParametroContabilidad().Contabilidad

		' The default fiscal year is fetched first because it is the input for the auxiliary digit
		' count. Every account field's MaxLength is then set to that count; for example, with 8
		' digits no account code can be longer than 8 characters.
		If mContabilidad Then
			mstrIDEjercicio = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Nothing)
			mintDigitosAux = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, mstrIDEjercicio)
			AdvCCCliente.MaxLength = mintDigitosAux
			AdvCCECliente.MaxLength = mintDigitosAux
			AdvCCEGestionCobros.MaxLength = mintDigitosAux
			AdvCCAnticipo.MaxLength = mintDigitosAux
			AdvCCRetencion.MaxLength = mintDigitosAux
			AdvCCFianza.MaxLength = mintDigitosAux
			AdvIDCCEfectosCartera.MaxLength = mintDigitosAux
			AdvCCFraPdte.MaxLength = mintDigitosAux
		End If
		' The accounting frame and tab follow the flag, but the SaaS block below hides the tab
		' even when accounting is on.
		FrmCContables.Visible = mContabilidad
		TabPagePicCContables.TabVisible = mContabilidad


		oParam = New Parametro
		fwiAlbaranValorado.Visible = oParam.Logistica()

		mblnGestionAlquileres = oParam.AplicacionGestionAlquiler()

		mblnGestionPromotoras = oParam.GestionPromotoras()

		'En el caso de ser una aplicación del saas ocultamos los campos que no están contemplados
		If oParam.ExpertisSAAS Then
			' In a SaaS installation three article columns, the grouping panel, the accounting tab
			' and the EDI frame are hidden, whatever the earlier settings said.
			jngArticulos.Columns("CodigoEDI").Visible = False
			jngArticulos.Columns("Activo").Visible = False
			jngArticulos.Columns("Revision").Visible = False
			PnlAgrup.Visible = False
			TabPagePicCContables.TabVisible = False
			fraEDI.Visible = False
		End If

		' The list of entities returned here feeds the value list of the observations grid's
		' Entidad column, using Entidad for both display and value.
		dt = ExecuteTask(Of Object, DataTable)(AddressOf ClienteObservacion.ObtenerEntidades, New Object)

		ent = jngObservaciones.Columns("Entidad")
		ent.ValueList.PopulateValueList(dt.DefaultView, "Entidad", "Entidad")

		' One Filter object is shared by both series combos, so both list only series whose
		' Entidad is FacturaVentaCabecera.
		f = New Filter

		f.Add(New StringFilterItem("Entidad", "FacturaVentaCabecera"))
		cbxSerieCargos.Filter = f
		cbxSerieAbonos.Filter = f

		AdvPoblacion.EntityName = "Poblacion"


	End Sub

	''' <summary>
	''' Sets mBodegas, which decides whether the EMCS column is shown here and whether
	''' LoadGridActions adds the Datos EMCS action.
	''' </summary>
	Private Sub ConfigurarDirecciones()
		mBodegas = New Parametro().GestionBodegas
		jngDirecciones.Columns("EMCS").Visible = mBodegas
	End Sub

	Private Sub LoadEnums()
		' This combo is bound to a new EnumData object, while the other combos are bound to
		' EnumData.EnumView.
		fwiVerificarEDI.DataSource = New EnumData("enumVerificarEDI")
		fwiTipoFacturacion.DataSource = EnumData.EnumView("enummcTipoFacturacion")
		fwiAgrupAlbaran.DataSource = EnumData.EnumView("enummcAgrupAlbaran")
		fwiAgrupFactura.DataSource = EnumData.EnumView("enummcAgrupFactura")
		fwiAgrupPedido.DataSource = EnumData.EnumView("enummcAgrupPedido")
		FwIAgrupAlbaranObra.DataSource = EnumData.EnumView("enummcAgrupAlbaranObra")
		fwiAgrupFacturaObra.DataSource = EnumData.EnumView("enummcAgrupFacturaObra")
		fwiIDTipoAsiento.DataSource = EnumData.EnumView("enumTipoAsientoFV")
		FwiPeriodoFacturacion.DataSource = EnumData.EnumView("enummcPeriodoFacturacion")
		FwiPrioridad.DataSource = EnumData.EnumView("enumpvcPrioridad")
		cboAgrupOT.DataSource = EnumData.EnumView("enummcAgrupOT")
		cboAgrupOTObra.DataSource = EnumData.EnumView("enummcAgrupOTObra")
		CmbTipoImpSeguros.DataSource = EnumData.EnumView("enumocSegurosTipoImporte")

		'Enumeradores para el grid de GTbComprador en el control FrmComprador
		EnumData.PopulateValueList("opccEstadoCivil", GridCompradores.Columns("EstadoCivil"))
		' The buyer grid's civil status and regime columns get their value lists straight from the
		' named enums.
		EnumData.PopulateValueList("opccRegimen", GridCompradores.Columns("Regimen"))

		'Se muestra el enumerado de la columna TipoDocIdent
		CmbTipoDocIdent.DataSource = EnumData.EnumView("enumTipoDocIdent")
		'Combo de elegibilidad para facturacion electronica
		CmbPermisoFactElec.DataSource = EnumData.EnumView("enumPermisoFactElec")

	End Sub

	''' <summary>
	''' The order of the calls sets the order of the toolbar entries; the promoter group comes
	''' first, and only when promoter management is on.
	''' </summary>
	Private Sub LoadToolbarActions()

		If mblnGestionPromotoras Then
			FormActions.Add("Búsqueda Avanzada por Contratantes", AddressOf AccionSearchContratantes, ExpertisApp.GetIcon("find_again.ico"))
			FormActions.Add("Contratantes", AddressOf AccionContratantes, ExpertisApp.GetIcon("users4.ico"))
			AddSeparator()
		End If

		FormActions.Add("Búsqueda Avanzada por Personas Contacto", AddressOf AccionSearchPersonaContacto, ExpertisApp.GetIcon("find_again.ico"))
		FormActions.Add("Persona de Contacto", AddressOf AccionPersonaContacto, ExpertisApp.GetIcon("users_family.ico"))
		AddSeparator()

		' The risk, distributor and CRM entries are added without an icon or with an empty icon
		' name.
		FormActions.Add("Riesgo del Cliente", AddressOf AccionRiesgoCliente)
		FormActions.Add("Histórico Riesgo del Cliente", AddressOf AccionHistoricoRiesgoCliente)
		AddSeparator()
		FormActions.Add("Ver Distribuidores", AddressOf AccionAbrirClienteDistribuidor)
		AddSeparator()
		FormActions.Add("Información Adicional", AddressOf AccionCargarInformacion, ExpertisApp.GetIcon("id_card_warning.ico"))
		AddSeparator()
		FormActions.Add("Consulta Comercial", AddressOf AccionConsultaComercial, ExpertisApp.GetIcon("briefcase2_view.ico"))
		AddSeparator()
		FormActions.Add("Convertir a Empresa (CRM)", AddressOf AccionConvertirEmpresaCRM, ExpertisApp.GetIcon(""))

	End Sub

	''' <summary>
	''' Adds actions to the grids' context menus; the EMCS action depends on mBodegas, so
	''' ConfigurarDirecciones must have run first.
	''' </summary>
	Private Sub LoadGridActions()
		jngDirecciones.Actions.Add("Agregar dirección", AddressOf GetDatosDireccion)
		jngTarifas.Actions.Add("Abrir Tarifa", AddressOf AbrirTarifa, ExpertisApp.GetIcon("xTarifas.ICO"))
		jngArticulos.Actions.Add("Abrir Artículo", AddressOf AbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
		jngArticulos.Actions.Add("Ver/Modificar Histórico Precios", AddressOf AbrirHistoricoPrecios, ExpertisApp.GetIcon("index_new.ico"))
		jngArtLinea.Actions.Add("Ver/Modificar Histórico Precios", AddressOf AbrirHistoricoPreciosLinea, ExpertisApp.GetIcon("index_new.ico"))
		' Nz stands in False when mBodegas holds no value.
		If Nz(mBodegas, False) Then
			jngDirecciones.Actions.Add("Datos EMCS", AddressOf AccionDatosEMCS)
		End If
	End Sub

	''' <summary>
	''' Promoter management swaps the tab set: eight article and commercial tabs are hidden, and the
	''' sales and contractors tabs are shown.
	''' </summary>
	Private Sub ConfigurarTabPages()

		TabPagePicArticulos.TabVisible = Not mblnGestionPromotoras	'ART
		TabPagePicCabeceraGrupo.TabVisible = Not mblnGestionPromotoras
		TabPagePicTarifas.TabVisible = Not mblnGestionPromotoras
		TabPagePicFamilias.TabVisible = Not mblnGestionPromotoras
		TabPagePicPromociones.TabVisible = Not mblnGestionPromotoras
		TabPagePicRepresentantes.TabVisible = Not mblnGestionPromotoras
		TabPagepicRepresentantesArticulos.TabVisible = Not mblnGestionPromotoras
		TabPagePicEnvios.TabVisible = Not mblnGestionPromotoras
		TabPageVentasRealizadas.TabVisible = mblnGestionPromotoras
		TabPageContratantes.TabVisible = mblnGestionPromotoras

		' The Alquileres tab is found by its key rather than by a field.
		TabClientes.TabPages("Alquileres").TabVisible = mblnGestionAlquileres
		Dim oParam As Parametro = New Parametro()
		'En el caso de ser una aplicación del saas ocultamos los campos que no están contemplados
		If oParam.ExpertisSAAS Then
			TabPagePicEnvios.TabVisible = False
			TabPagePicRepresentantes.TabVisible = False
			TabPagepicRepresentantesArticulos.TabVisible = False
			TabPagePicPromociones.TabVisible = False
			TabPageEDI.TabVisible = False
		End If
	End Sub

	Private Sub LoadDataBases()
		Dim dt As DataTable
		' Mostramos las bases de datos disponibles (nos situamos en la base de datos raiz)
		dt = Engine.UI.ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Cliente.ObtenerXDataBase, New Object)
		' The dropdown is cast to GridEX and bound with an empty data member, so it shows the
		' database table itself.
		CType(FwiEmpresa.DropDownList, Janus.Windows.GridEX.GridEX).SetDataBinding(dt, String.Empty)
		EnumData.PopulateValueList("BdgCodigoTipoDestino", jngDirecciones.Columns("CodigoTipoDestino"))

		' Rows of tbEMCSCodigos with TipoCodigo 4 become the choices in the addresses grid's
		' TipoDestinoInterno dropdown.
		dt = New Engine.BE.DataEngine().Filter("tbEMCSCodigos", New FilterItem("TipoCodigo", 4))
		CType(jngDirecciones.Columns("TipoDestinoInterno").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(dt, String.Empty)

	End Sub

	''' <summary>
	''' Searches the buyer entity; the selected row is handed to GotoRecord, which moves the form to
	''' that buyer's customer.
	''' </summary>
	Private Sub AccionSearchContratantes()
		Dim advForm As New AdvancedSearch
		advForm.EntityName = "ObraPromoClienteComprador"
		advForm.Open()
		If Not (advForm.SelectedRow Is Nothing) Then
			Me.GotoRecord(DataProviderActions.Reload, Nothing, advForm.SelectedRow)
		End If
	End Sub
	Private Sub AccionSearchPersonaContacto()
		Dim advForm As New AdvancedSearch
		advForm.EntityName = "ClientePersonaContacto"
		advForm.Open()
		If Not (advForm.SelectedRow Is Nothing) Then
			Me.GotoRecord(DataProviderActions.Reload, Nothing, advForm.SelectedRow)
		End If
	End Sub

	''' <summary>
	''' Does nothing when the customer code is empty. When no buyer row exists for the customer, one
	''' is created from it before FrmComprador opens, so the form opens on an existing buyer.
	''' </summary>
	Private Sub AccionContratantes()
		'Hay que saber previamente si existe un contratante,
		'Preguntar al usuario si desea crear uno a partir de el Cliente Facturador

		Dim dt As DataTable
		Dim frmComprador As FrmComprador

		If Length(Me.fwiIDCliente.Text) > 0 Then
			dt = New ObraPromoClienteComprador().Filter(New StringFilterItem("IDCliente", Me.fwiIDCliente.Text))
			' IsNothing also covers the case where Filter returns no table at all.
			If IsNothing(dt) OrElse dt.Rows.Count = 0 Then
				ExecuteTask(Of String)(AddressOf ObraPromoClienteComprador.NewClienteComprador, Me.fwiIDCliente.Text)
			End If
			frmComprador = New FrmComprador
			frmComprador.AbrirComprador(Me.fwiIDCliente.Text)
		End If
	End Sub

	Private Sub AccionPersonaContacto()

		Dim frmPContacto As New FrmPersonaContacto

		' The third optional argument is left out; the customer is passed as both the contact type
		' and the client type.
		frmPContacto.AbrirPersonaContacto(FrmPersonaContacto.TipoContacto.Cliente, fwiIDCliente.Text, , FrmPersonaContacto.TipoCliente.Cliente)

	End Sub

	Private Sub AccionHistoricoRiesgoCliente()
		' Closing an open copy first makes the history form open again with this customer's
		' values, not those it was first opened with.
		Const strForm As String = "CIHISTRGO"
		Dim f As Form
		'Hay que cerrar el formulario porque el mantenimiento de cliente a veces lo deja abierto el formulario
		If ExpertisApp.IsFormOpen(strForm) Then
			ExpertisApp.CloseForm(strForm)
		End If

		Dim ht As New Hashtable

		' Both the ID and the CIF come from CurrentRow, so a record must be loaded.
		ht.Add("IDCliente", CurrentRow("IDCliente"))
		ht.Add("CIFCliente", CurrentRow("CIFCliente"))
		f = Engine.UI.ExpertisApp.OpenForm(strForm, Nothing, ht)

	End Sub

	''' <summary>
	''' The combo is enabled by default. When the current row has a CIF, the two most recent risk
	''' history rows are read, ordered by FechaConcedido. Any row found disables the combo; for
	''' example, a CIF with one history row gives Rows.Count 1, and the combo is disabled. Without a
	''' current row or a CIF the combo stays enabled.
	''' </summary>
	Private Sub HabilitarControlesRiesgo()
		Dim ft As Filter
		Dim dt As DataTable
		Dim blnAsegurado As Boolean

		'Reinicializar el combo motivo de no asegurado
		Me.cboMotivoNoAsegurado.Enabled = True

		'Comprobacion de seguro asegurado
		If Not Me.CurrentRow Is Nothing AndAlso Length(Me.CurrentRow("CIFCliente")) > 0 Then
			blnAsegurado = True 'Asignamos un valor inicial
			'Comprobar las últimas consultas
			ft = New Filter
			ft.Add(New StringFilterItem("CIFCliente", CurrentRow("CIFCliente")))
			dt = New HistoricoRiesgoCliente().Filter(ft, "FechaConcedido DESC", "TOP 2 *")
			If dt.Rows.Count > 0 Then
				blnAsegurado = False
			End If

			'Si el cliente está asegurado lo normal es que no haya un historico de no asegurado o no interesado
			Me.cboMotivoNoAsegurado.Enabled = blnAsegurado
		End If
	End Sub

	''' <summary>
	''' Declared Protected Overridable so a derived form can replace how the risk form is opened.
	''' </summary>
	Protected Overridable Sub AccionRiesgoCliente()
		Dim f As New CommonClasses.RiesgoCliente
		f.OpenForm(Me.fwiIDCliente.Text)
	End Sub


	Private Sub AccionCargarInformacion()
		Dim strProgr As FrmInformacionAlquiler
		Dim ht As Hashtable

		'Carga comentario adicional del cliente
		If Length(Me.fwiIDCliente.Text) > 0 Then
			strProgr = New FrmInformacionAlquiler
			strProgr.BlnAlq = mblnGestionAlquileres

			' Only an OK result goes on; it opens whichever program the dialog put in Programa,
			' with the customer ID as a parameter.
			If strProgr.ShowDialog() = Windows.Forms.DialogResult.OK Then
				ht = New Hashtable
				ht.Add("IDCliente", Me.fwiIDCliente.Text)
				Engine.UI.ExpertisApp.OpenForm(strProgr.Programa, , ht)
			End If
		End If
	End Sub

	Private Sub AccionConsultaComercial()
		Dim hs As New Hashtable
		' The ID and the description come from CurrentRow, not from the text boxes.
		hs.Add("IDCliente", CurrentRow("IDCliente"))
		hs.Add("DescCliente", CurrentRow("DescCliente"))
		Engine.UI.ExpertisApp.OpenForm("CONSCOMER", Nothing, hs, Nothing)
	End Sub

	''' <summary>
	''' The conversion runs only when IDEmpresa is empty and the user confirms. Success needs both a
	''' returned IDEmpresa and an empty error message; any other result shows the error.
	''' </summary>
	Private Sub AccionConvertirEmpresaCRM()
		Dim clieEmp As Business.CRM.Empresa.DataReturnConverClie
		Dim params() As Object

		'Comrpueba que el cliente no esté ya convertido en empresa (IDEmpresa)
		If Length(CurrentRow("IDEmpresa")) = 0 Then

			'Pregunta confirmar conversión
			If ExpertisApp.GenerateMessage("¿Desea convertir el cliente actual en Empresa (CRM)?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

				'Se ejecuta la conversión
				clieEmp = ExpertisApp.ExecuteTask(Of String, Business.CRM.Empresa.DataReturnConverClie)(AddressOf Business.CRM.Empresa.ConvertirClienteEmpresaCRM, CurrentRow("IDCliente"))

				'Comprueba la salida
				If Length(clieEmp.IDEmpresa) > 0 AndAlso Length(clieEmp.ErrorMessage) = 0 Then

					'Cuando la conversión es satisfactoria
					'Pegunta si desea abrir la empresa convertida
					If ExpertisApp.GenerateMessage("Cliente convertido en empresa: |.|¿Desea abrir la empresa creada?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, clieEmp.IDEmpresa, vbCrLf) = DialogResult.Yes Then
						' Opens the company form filtered to the IDEmpresa just created.
						ExpertisApp.OpenForm("MNTEMPRESA", New FilterItem("IDEmpresa", FilterOperator.Equal, clieEmp.IDEmpresa))
					End If
				Else

					'Cuando la conversión falla
					params = New Object() {vbCrLf, clieEmp.ErrorMessage}
					' The params fill the message's | placeholders in order: a line break first,
					' then the error text.
					ExpertisApp.GenerateMessage("No se ha podido convertir el Cliente en Empresa.|Error: |", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, params)
				End If

			Else
				' Declining the question returns without changing anything.
				Return
			End If
		Else
			' A filled IDEmpresa is taken to mean the customer is already linked to a company.
			ExpertisApp.GenerateMessage("El Cliente actual ya ha sido convertido a Empresa.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Return

		End If

	End Sub

	Private Sub GetDatosDireccion()

		With jngDirecciones

			' Row -1 puts the grid on its new-row position, so the SetValue calls below build a
			' new address from the header fields.
			.Row = -1

			.SetValue("RazonSocial", fwiRazonSocial.Text)

			' Flags the cell as changed so the grid registers the new row as edited.
			CType(.GetRow.Cells("RazonSocial"), Janus.Windows.GridEX.GridEXCell).DataChanged = True

			.SetValue("Envio", True)
			.SetValue("Factura", True)
			.SetValue("Giro", True)
			.SetValue("DomicilioFiscal", False)

			.SetValue("CifCliente", fwiCif.Text)
			.SetValue("Direccion", fwiDireccion.Text)
			.SetValue("CodPostal", FwiCodigoPostal.Text)
			.SetValue("Poblacion", TxtPoblacion.Text)
			.SetValue("Provincia", fwiProvincia.Text)
			.SetValue("IdPais", fwiIdPais.Text)
			.SetValue("DescPais", lblfwiIdPais.Text)
			.SetValue("Telefono", fwiTelefono.Text)
			.SetValue("Fax", fwiFax.Text)
			.SetValue("Email", FwiEmail.Text)
			.SetValue("IDCAE", fwiSYNOLOR.Text)
			' If the grid has no rows yet, this first address becomes the default for shipping,
			' invoicing and giro.
			If .RowCount = 0 Then
				.SetValue("PredeterminadaEnvio", True)
				.SetValue("PredeterminadaFactura", True)
				.SetValue("PredeterminadaGiro", True)
			End If
			' These columns are made visible every time an address is added this way.
			jngDirecciones.Columns("IDAlmacen").Visible = True
			jngDirecciones.Columns("DescAlmacen").Visible = True
			jngDirecciones.Columns("IDObra").Visible = True
			jngDirecciones.Columns("IDCAE").Visible = True

		End With

	End Sub

	Private Sub AbrirTarifa()
		' Opens the tarifa of the row selected in jngTarifas.
		ExpertisApp.OpenForm("MTAR", _
									New StringFilterItem("IDTarifa", Me.jngTarifas.GetValue("IDTarifa")))
	End Sub

	Private Sub AbrirArticulo()
		ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", Me.jngArticulos.GetValue("IDArticulo")))
	End Sub

	''' <summary>
	''' Closes any open copy and opens the form again with this customer's ID, passing Me as the
	''' last argument.
	''' </summary>
	Private Sub AccionAbrirClienteDistribuidor()
		Const strForm As String = "MNTOCLTDIS"
		Dim ht As Hashtable

		ht = New Hashtable
		ht("IDCliente") = Me.CurrentRow("IDCliente")

		If Engine.UI.ExpertisApp.IsFormOpen(strForm) Then
			Engine.UI.ExpertisApp.CloseForm(strForm)
		End If

		Engine.UI.ExpertisApp.OpenForm(strForm, , ht, Me)
	End Sub

#End Region

End Class
