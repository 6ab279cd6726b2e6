' Lets the user open the master record behind the current row of each result grid, and rearranges
' the search-criteria panel whenever the results tab changes. Each "Desde" handler reads one
' column of its grid's current row and passes it to a typed opener. The opener rejects empty, zero
' or Guid.Empty keys and hands a program code plus a filter to CargarMantenimiento. On a tab
' change the stored where clause is reset, the tab's grid becomes the primary object, and
' MostrarOcultarFiltros shows the filters that tab uses while clearing the hidden ones. Option
' Compare Text makes string comparisons case-insensitive, including the Select Case on tab keys.
Option Compare Text

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI.WinControls
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Bodega

Partial Public Class BdgGeneracionCuaderno
	Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region "Abrir maestros"
	Protected Overridable Sub AbrirFincaPadreDesdeOperario()
		' The text-length check keeps empty cells out, and AbrirFinca also skips Guid.Empty, so a
		' row without a parent farm opens nothing.
		If Length(GridOperarios.GetValue("IDFincaPadre").ToString) > 0 Then
			AbrirFinca(GridOperarios.GetValue("IDFincaPadre"))
		End If
	End Sub

	Protected Overridable Sub AbrirObraDesdeOperario()
		' Nz turns a null cell into 0, and AbrirObra only opens ids above 0, so a row without a
		' work order is ignored.
		AbrirObra(Nz(GridOperarios.GetValue("IDObra"), 0))
	End Sub

	Protected Overridable Sub AbrirOperarioDesdeOperario()
		' Concatenating with String.Empty turns a null or DBNull cell into "", and AbrirOperario
		' ignores "".
		AbrirOperario(GridOperarios.GetValue("IDOperario") & String.Empty)
	End Sub

	Protected Overridable Sub AbrirParteAgrupadoDesdeOperario()
		' Only non-empty values reach AbrirParteAgrupado, which also skips Guid.Empty.
		If Length(GridOperarios.GetValue("IDParteAgrupado").ToString) > 0 Then
			AbrirParteAgrupado(Nz(GridOperarios.GetValue("IDParteAgrupado"), 0))
		End If
	End Sub


	Protected Overridable Sub AbrirFincaTrabajoDesdeCentros()
		If Length(GridCentros.GetValue("IDFinca").ToString) > 0 Then
			AbrirFinca(GridCentros.GetValue("IDFinca"))
		End If
	End Sub

	Protected Overridable Sub AbrirFincaPadreDesdeCentros()
		If Length(GridCentros.GetValue("IDFincaPadre").ToString) > 0 Then
			AbrirFinca(GridCentros.GetValue("IDFincaPadre"))
		End If
	End Sub

	Protected Overridable Sub AbrirObraDesdeCentros()
		AbrirObra(Nz(GridCentros.GetValue("IDObra"), 0))
	End Sub

	Protected Overridable Sub AbrirCentroDesdeCentros()
		AbrirCentro(GridCentros.GetValue("IDCentro") & String.Empty)
	End Sub

	Protected Overridable Sub AbrirParteAgrupadoDesdeCentros()
		If Length(GridCentros.GetValue("IDParteAgrupado").ToString) > 0 Then
			AbrirParteAgrupado(Nz(GridCentros.GetValue("IDParteAgrupado"), 0))
		End If
	End Sub


	Protected Overridable Sub AbrirFincaTrabajoDesdeMateriales()
		If Length(GridMateriales.GetValue("IDFinca").ToString) > 0 Then
			AbrirFinca(GridMateriales.GetValue("IDFinca"))
		End If
	End Sub

	Protected Overridable Sub AbrirFincaPadreDesdeMateriales()
		If Length(GridMateriales.GetValue("IDFincaPadre").ToString) > 0 Then
			AbrirFinca(GridMateriales.GetValue("IDFincaPadre"))
		End If
	End Sub

	Protected Overridable Sub AbrirObraDesdeMateriales()
		AbrirObra(Nz(GridMateriales.GetValue("IDObra"), 0))
	End Sub

	Protected Overridable Sub AbrirArticuloDesdeMateriales()
		AbrirArticulo(GridMateriales.GetValue("IDMaterial") & String.Empty)
	End Sub

	Protected Overridable Sub AbrirParteAgrupadoDesdeMateriales()
		If Length(GridMateriales.GetValue("IDParteAgrupado").ToString) > 0 Then
			AbrirParteAgrupado(Nz(GridMateriales.GetValue("IDParteAgrupado"), 0))
		End If
	End Sub


	Protected Overridable Sub AbrirFincaTrabajoDesdeAnalisis()
		If Length(GridAnalisis.GetValue("IDFinca").ToString) > 0 Then
			AbrirFinca(GridAnalisis.GetValue("IDFinca"))
		End If
	End Sub

	Protected Overridable Sub AbrirFincaPadreDesdeAnalisis()
		If Length(GridAnalisis.GetValue("IDFincaPadre").ToString) > 0 Then
			AbrirFinca(GridAnalisis.GetValue("IDFincaPadre"))
		End If
	End Sub

	''' <summary>
	''' The analysis form is keyed by farm and date rather than by an id, so both values are
	''' required and passed as named parameters with no filter.
	''' </summary>
	Protected Overridable Sub AbrirAnalisisDesdeAnalisis()
		If Length(GridAnalisis.GetValue("IDFinca").ToString) > 0 Then
			' A row whose farm is Guid.Empty or whose date is blank opens nothing.
			If Not GridAnalisis.GetValue("IDFinca").Equals(Guid.Empty) AndAlso Length(GridAnalisis.GetValue("Fecha")) > 0 Then
				Dim parametros As Hashtable = New Hashtable
				parametros.Add("IDFinca", GridAnalisis.GetValue("IDFinca"))
				parametros.Add("Fecha", GridAnalisis.GetValue("Fecha"))

				' Passing Nothing as the filter leaves the hashtable as the only data the opened
				' form receives.
				CargarMantenimiento("BDGAN", Nothing, parametros)
			End If
		End If
	End Sub

	Protected Overridable Sub AbrirParteAgrupadoDesdeAnalisis()
		If Length(GridAnalisis.GetValue("IDParteAgrupado").ToString) > 0 Then
			AbrirParteAgrupado(Nz(GridAnalisis.GetValue("IDParteAgrupado"), 0))
		End If
	End Sub

	Protected Overridable Sub AbrirFincaTrabajoDesdeVentas()
		If Length(GridVentas.GetValue("IDFinca").ToString) > 0 Then
			AbrirFinca(GridVentas.GetValue("IDFinca"))
		End If
	End Sub

	Protected Overridable Sub AbrirFincaPadreDesdeVentas()
		If Length(GridVentas.GetValue("IDFincaPadre").ToString) > 0 Then
			AbrirFinca(GridVentas.GetValue("IDFincaPadre"))
		End If
	End Sub

	Protected Overridable Sub AbrirObraDesdeVentas()
		AbrirObra(Nz(GridVentas.GetValue("IDObra"), 0))
	End Sub

	Protected Overridable Sub AbrirArticuloDesdeVentas()
		AbrirArticulo(GridVentas.GetValue("IDMaterial") & String.Empty)
	End Sub

	Protected Overridable Sub AbrirClienteDesdeVentas()
		AbrirCliente(GridVentas.GetValue("IDCliente") & String.Empty)
	End Sub

	Protected Overridable Sub AbrirAlbaranVentaDesdeVentas()
		AbrirAlbaranVenta(Nz(GridVentas.GetValue("IDAlbaran"), 0))
	End Sub

	Protected Overridable Sub AbrirCliente(ByVal IDCliente As String)
		If Length(IDCliente) > 0 Then
			CargarMantenimiento("MCLIENTE", New FilterItem("IDCliente", FilterOperator.Equal, IDCliente, FilterType.String))
		End If
	End Sub

	Protected Overridable Sub AbrirArticulo(ByVal IDArticulo As String)
		If Length(IDArticulo) > 0 Then
			CargarMantenimiento("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, IDArticulo, FilterType.String))
		End If
	End Sub

	''' <summary>
	''' Guid.Empty stands for "no farm", so nothing is opened for it.
	''' </summary>
	Protected Overridable Sub AbrirFinca(ByVal IDFinca As Guid)
		If Not IDFinca.Equals(Guid.Empty) Then
			CargarMantenimiento("MntoFinca", New FilterItem("IDFinca", FilterOperator.Equal, IDFinca, FilterType.Guid))
		End If
	End Sub

       ''' <summary>
       ''' Any id of 0 or below, including the 0 that Nz substitutes for null, opens nothing.
       ''' </summary>
       Protected Overridable Sub AbrirObra(ByVal IDObra As Long)
           If IDObra > 0 Then
               CargarMantenimiento("OBRAFINCA", New FilterItem("IDObra", FilterOperator.Equal, IDObra, FilterType.Numeric))
           End If
       End Sub

       ''' <summary>
       ''' Same rule as AbrirObra: only positive delivery-note ids open the form.
       ''' </summary>
       Protected Overridable Sub AbrirAlbaranVenta(ByVal IDAlbaran As Long)
           If IDAlbaran > 0 Then
               CargarMantenimiento("MALB", New FilterItem("IDAlbaran", FilterOperator.Equal, IDAlbaran, FilterType.Numeric))
           End If
       End Sub

	Protected Overridable Sub AbrirOperario(ByVal IDOperario As String)
		If Length(IDOperario) > 0 Then
			CargarMantenimiento("MNTOOPER", New FilterItem("IDOperario", FilterOperator.Equal, IDOperario, FilterType.String))
		End If
	End Sub

	Protected Overridable Sub AbrirCentro(ByVal IDCentro As String)
		If Length(IDCentro) > 0 Then
			CargarMantenimiento("MC", New FilterItem("IDCentro", FilterOperator.Equal, IDCentro, FilterType.String))
		End If
	End Sub

	''' <summary>
	''' Guid.Empty means the row has no grouped part, so nothing is opened.
	''' </summary>
	Protected Overridable Sub AbrirParteAgrupado(ByVal IDParteAgrupado As Guid)
		If Not IDParteAgrupado.Equals(Guid.Empty) Then
			CargarMantenimiento("OPARTRA", New FilterItem("IDParteAgrupado", FilterOperator.Equal, IDParteAgrupado, FilterType.Guid))
		End If
	End Sub
	''' <summary>
	''' All openers funnel through here. If the program is already open it is closed first, so the
	''' reopened form always applies the new filter or parameters instead of keeping the old record.
	''' </summary>
	Overridable Sub CargarMantenimiento(ByVal strIDPrograma As String, Optional ByVal ofilter As Engine.IFilter = Nothing, Optional ByVal parametros As Hashtable = Nothing)
		If ExpertisApp.IsFormOpen(strIDPrograma) Then ExpertisApp.CloseForm(strIDPrograma)
		ExpertisApp.OpenForm(strIDPrograma, ofilter, parametros, Nothing)
	End Sub

#End Region

	''' <summary>
	''' Runs on every tab switch. It repoints the primary grid and then refreshes which criteria are
	''' visible.
	''' </summary>
	Protected Overridable Sub TabDatos_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabDatos.SelectedTabChanged
		' With no records loaded the grid is not reassigned, but the filter panel below is still
		' refreshed.
		If (Me.RecordsState <> Engine.UI.RecordsState.Nothing) Then
			' Clears the previous tab's stored query text so it is not applied to the newly
			' selected grid.
			mstrWhereConsulta = String.Empty
			AllowUpdate = False
			Select Case e.Page.Key
				Case "FincasSigpac"
					SetCIPrimaryObject(GridFincasSigpac, False)
				Case "Operarios"
					SetCIPrimaryObject(GridOperarios, False)
				Case "Centros"
					SetCIPrimaryObject(GridCentros, False)
				Case "Materiales"
					SetCIPrimaryObject(GridMateriales, False)
				Case "Analisis"
					SetCIPrimaryObject(GridAnalisis, False)
				Case "Ventas"
					SetCIPrimaryObject(GridVentas, False)
					' Ventas is the only tab whose grid allows updates; every other tab leaves
					' AllowUpdate False.
					AllowUpdate = True
			End Select
		End If
		' Falls back to the general criteria page, since the advanced page may hold criteria that
		' do not fit the new tab.
		If TabCriterios.TabPages("Avanzados").Selected Then
			TabCriterios.TabPages("Generales").Selected = True
		End If
		MostrarOcultarFiltros()

	End Sub

#Region "WhereCriterios"
	''' <summary>
	''' Each call first resets the four advanced buttons to a default (farm and work order on,
	''' operator and centre off), then each tab changes only what it needs. Example: on Centros only
	''' btnAdvCentro is switched on.
	''' </summary>
	Protected Overridable Sub MostrarOcultarFiltros()
		btnAdvFinca.Enabled = True
		btnAdvObra.Enabled = True
		btnAdvOperario.Enabled = False
		btnAdvCentro.Enabled = False
		Select Case TabDatos.SelectedTab.Key
			Case "FincasSigpac"
				MostrarFiltroFincaSigpac(True)
				MostrarFiltroOperario(False)
				MostrarFiltroCentro(False)
				MostrarFiltroFecha(False)
				MostrarFiltroMaterial(False, False, False)
				MostrarFiltroAnalisis(False)
			Case "Operarios"
				btnAdvOperario.Enabled = True
				MostrarFiltroFincaSigpac(False)
				MostrarFiltroOperario(True)
				MostrarFiltroCentro(False)
				MostrarFiltroFecha(True)
				MostrarFiltroMaterial(False, False, True)
				' MostrarFiltroMaterial has just set this combo to No, so the All value must be
				' assigned after that call.
				cbxTieneRegistroFitosanitario.Value = enumBoolean.All
				MostrarFiltroAnalisis(False)
			Case "Centros"
				btnAdvCentro.Enabled = True
				MostrarFiltroFincaSigpac(False)
				MostrarFiltroOperario(False)
				MostrarFiltroCentro(True)
				MostrarFiltroFecha(True)
				MostrarFiltroMaterial(False, False, False)
				MostrarFiltroAnalisis(False)
			Case "Materiales"
				MostrarFiltroFincaSigpac(False)
				MostrarFiltroOperario(False)
				MostrarFiltroCentro(False)
				MostrarFiltroFecha(True)
				MostrarFiltroMaterial(True, True, True)
				MostrarFiltroAnalisis(False)
                   ' Materiales reuses the ROMA label and combo as a fertilisation filter. This
                   ' must follow MostrarFiltroCentro(False), which hides them and resets the label
                   ' text to "ROMA".
                   lblTieneROMA.Visible = True
                   lblTieneROMA.Text = "Tiene Fertilizacion"
                   cbxTieneROMA.Visible = True
			Case "Analisis"
				' The work-order search is disabled only on the analysis tab.
				btnAdvObra.Enabled = False
				MostrarFiltroFincaSigpac(False)
				MostrarFiltroOperario(False)
				MostrarFiltroCentro(False)
				MostrarFiltroFecha(True)
				MostrarFiltroMaterial(False, False, False)
				MostrarFiltroAnalisis(True)
			Case "Ventas"
				MostrarFiltroFincaSigpac(False)
				MostrarFiltroOperario(False)
				MostrarFiltroCentro(False)
				MostrarFiltroFecha(True)
				MostrarFiltroMaterial(True, False, False)
				MostrarFiltroAnalisis(False)
                   ' Ventas reuses the phytosanitary-register combo as an "assigned work order"
                   ' filter. It must come after MostrarFiltroMaterial, which resets this label's
                   ' text and visibility; the combo value stays at No.
                   lblTieneRegistroFitosanitario.Visible = True
                   lblTieneRegistroFitosanitario.Text = "Obra Asignada"
                   cbxTieneRegistroFitosanitario.Visible = True
		End Select
	End Sub

	''' <summary>
	''' Hiding a filter also clears its value and text, so an invisible control never narrows the
	''' query.
	''' </summary>
	Protected Overridable Sub MostrarFiltroFincaSigpac(ByVal blnMostrar As Boolean)
		Me.AdvFincaSigpac.Visible = blnMostrar
		Me.lblFincaSigpac.Visible = blnMostrar
		If Not blnMostrar Then
			AdvFincaSigpac.Value = System.DBNull.Value
			AdvFincaSigpac.Text = String.Empty
		End If
	End Sub

	Protected Overridable Sub MostrarFiltroOperario(ByVal blnMostrar As Boolean)
		Me.lblNumeroIncripcionROPO.Visible = blnMostrar
		Me.txtNumeroIncripcionROPO.Visible = blnMostrar
		Me.lblTieneROPO.Visible = blnMostrar
		Me.cbxTieneROPO.Visible = blnMostrar
		If Not blnMostrar Then
			Me.txtNumeroIncripcionROPO.Text = String.Empty
			' A hidden ROPO combo is reset to No rather than left at whatever the user chose.
			Me.cbxTieneROPO.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.No
		End If
	End Sub

	Protected Overridable Sub MostrarFiltroCentro(ByVal blnMostrar As Boolean)
		Me.lblNumeroIncripcionROMA.Visible = blnMostrar
		Me.txtNumeroIncripcionROMA.Visible = blnMostrar
		' The label text is reset on every call, undoing the "Tiene Fertilizacion" caption that
		' the Materiales tab sets.
		Me.lblTieneROMA.Text = "ROMA"
		Me.lblTieneROMA.Visible = blnMostrar
		Me.cbxTieneROMA.Visible = blnMostrar
		If Not blnMostrar Then
			Me.txtNumeroIncripcionROMA.Text = String.Empty
			Me.cbxTieneROMA.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.No
		End If
	End Sub

	Protected Overridable Sub MostrarFiltroFecha(ByVal blnMostrar As Boolean)
		Me.clbFechaDesde.Visible = blnMostrar
		Me.LblFechaDesde.Visible = blnMostrar
		Me.clbFechaHasta.Visible = blnMostrar
		Me.LblFechaHasta.Visible = blnMostrar
		If Not blnMostrar Then
			Me.clbFechaDesde.Value = System.DBNull.Value
			Me.clbFechaDesde.Text = String.Empty
			Me.clbFechaHasta.Value = System.DBNull.Value
			Me.clbFechaHasta.Text = String.Empty
		End If
	End Sub

	''' <summary>
	''' The three flags work independently. For example, Operarios passes (False, False, True):
	''' article and register-id filters are hidden and cleared, but the has-register combo stays
	''' visible.
	''' </summary>
	Protected Overridable Sub MostrarFiltroMaterial(ByVal blnMostrarArticulo As Boolean, ByVal blnMostrarRegistroFitosanitario As Boolean, ByVal blnMostrarTieneRegistroFitosanitario As Boolean)
		Me.lblTipo.Visible = blnMostrarArticulo
		Me.AdvTipo.Visible = blnMostrarArticulo
		Me.lblFamilia.Visible = blnMostrarArticulo
		Me.AdvFamilia.Visible = blnMostrarArticulo
		Me.lblSubFamilia.Visible = blnMostrarArticulo
		Me.advSubFamilia.Visible = blnMostrarArticulo
		Me.lblIDMaterial.Visible = blnMostrarArticulo
		Me.AdvIDMaterial.Visible = blnMostrarArticulo
		If Not blnMostrarArticulo Then
			Me.AdvTipo.Value = System.DBNull.Value
			Me.AdvTipo.Text = String.Empty
			Me.AdvFamilia.Value = System.DBNull.Value
			Me.AdvFamilia.Text = String.Empty
			Me.advSubFamilia.Value = System.DBNull.Value
			Me.advSubFamilia.Text = String.Empty
			Me.AdvIDMaterial.Value = System.DBNull.Value
			Me.AdvIDMaterial.Text = String.Empty
		End If

		Me.lblIDRegistroFitosanitario.Visible = blnMostrarRegistroFitosanitario
		Me.AdvIDRegistroFitosanitario.Visible = blnMostrarRegistroFitosanitario
		' The caption is restored on every call, undoing the "Obra Asignada" caption that the
		' Ventas tab sets.
		Me.lblTieneRegistroFitosanitario.Text = "Reg. Fitosanit."
		Me.lblTieneRegistroFitosanitario.Visible = blnMostrarTieneRegistroFitosanitario
		Me.cbxTieneRegistroFitosanitario.Visible = blnMostrarTieneRegistroFitosanitario
		' The register-id lookup is cleared only when it is hidden. The has-register combo is
		' handled separately below.
		If Not blnMostrarRegistroFitosanitario Then
			Me.AdvIDRegistroFitosanitario.Value = System.DBNull.Value
			Me.AdvIDRegistroFitosanitario.Text = String.Empty
		End If

		' Runs whatever the flags are, so callers that want another value, like Operarios with
		' All, must set it after this call.
		Me.cbxTieneRegistroFitosanitario.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.No
	End Sub

	''' <summary>
	''' Hiding the analysis filter clears its value and text, so it is dropped from the criteria.
	''' </summary>
	Protected Overridable Sub MostrarFiltroAnalisis(ByVal blnMostrar As Boolean)
		Me.lblIDAnalisis.Visible = blnMostrar
		AdvIDAnalisis.Visible = blnMostrar
		If Not blnMostrar Then
			AdvIDAnalisis.Value = System.DBNull.Value
			AdvIDAnalisis.Text = String.Empty
		End If
	End Sub

	''' <summary>
	''' Searches the control tree depth-first and returns the first AdvancedSearchCtr found, in the
	''' collection's order. If none exists anywhere below, the function reaches its end without a
	''' Return and yields Nothing.
	''' </summary>
	Protected Overridable Function GetAdvControl(ByVal controls As control.ControlCollection) As Engine.UI.AdvancedSearchCtr
		For Each cntrl As Control In controls
			If TypeOf cntrl Is Engine.UI.AdvancedSearchCtr Then
				Return CType(cntrl, Engine.UI.AdvancedSearchCtr)
			Else
				' Recurses into containers such as panels and tab pages, and stops at the first
				' nested match.
				Dim advancedSearchCtr As Cyrinex.Expertis.Engine.UI.AdvancedSearchCtr = GetAdvControl(cntrl.Controls)
				If Not advancedSearchCtr Is Nothing Then
					Return advancedSearchCtr
				End If
			End If
		Next
	End Function

#End Region

End Class
