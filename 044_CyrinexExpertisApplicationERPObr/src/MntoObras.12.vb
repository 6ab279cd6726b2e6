' Builds and maintains the tree of works (trabajos) for the current obra, along with the context
' menu and the add-work flow that edit it. ArbolTrabajos filters the root rows of dtTrabajos and
' calls PintarTrabajos, which calls PintarNodoTrabajo recursively to add each work's children with
' padded code columns and type icons. TvwTrabajos_AfterSelect and TvwTrabajos_MouseDown reload
' drTrabajos from the node Tag, and NuevoTrabajo appends rows to ndTrabajos.Data. The shared state
' is blnPintarTrabajos, blnVerTrabajo, drTrabajos, intTrabajoActual and dtTrabajos. Option Compare
' Text makes the tab-key and other string comparisons case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DirectoryServices
Imports Cyrinex.Expertis.Application.CommonClasses
Imports System.Data

Imports Cyrinex.Expertis.Business.Obras
Imports Cyrinex.Expertis.Application.ERP.GlobalActions.Mantenimiento
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Compras.Consultas
Imports Cyrinex.Expertis.Business.Produccion.Intrastat
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.SEPA
Imports Janus.Windows.UI


Partial Public Class MntoObras
	Inherits SimpleMnto

#Region "Metodos Arbol Trabajos"

	''' <summary>
	''' The tree is rebuilt only when blnPintarTrabajos is set, and the flag is cleared afterwards.
	''' Otherwise the work row is reloaded only when it no longer matches intTrabajoActual. In both
	''' cases the node for intTrabajoActual is selected at the end.
	''' </summary>
	Protected Overridable Sub ArbolTrabajos()

		Dim dvTrabajos As DataView
		Dim ftrTrabajos As Engine.Filter

		If blnPintarTrabajos Then

			' A monospaced font keeps the padded codes from FormatearLongitud lined up in columns,
			' so the descriptions start at the same position.
			TvwTrabajos.Font = New Font("Courier New", 10, FontStyle.Regular)
			If Not TvwTrabajos Is Nothing Then
				TvwTrabajos.Visible = False
				TvwTrabajos.Nodes.Clear()
			End If

			ftrTrabajos = New Engine.Filter
			' The filter applies only to root rows. PintarNodoTrabajo adds children from the whole
			' table without filtering by TipoLinea or Estado, so hidden types or states can still
			' appear below a visible parent.
			ftrTrabajos.Add(New IsNullFilterItem("IDTrabajoPadre"))
			If chkVerPorcentajes.Checked = False Then
				' Rows with TipoLinea 2 are shown only when chkVerPorcentajes is checked.
				ftrTrabajos.Add(New NumberFilterItem("TipoLinea", FilterOperator.NotEqual, 2))
			End If
			If Length(cbxEstadoDistintoDE.Value) > 0 Then
				ftrTrabajos.Add("Estado", FilterOperator.NotEqual, cbxEstadoDistintoDE.Value)
			End If

			dvTrabajos = New DataView(dtTrabajos)
			dvTrabajos.RowFilter = ftrTrabajos.Compose(New Engine.AdoFilterComposer)
			' Roots are sorted by Secuencia, the same key PintarNodoTrabajo uses to order
			' children.
			dvTrabajos.Sort = "Secuencia"


			PintarTrabajos(TvwTrabajos, dvTrabajos)

			blnPintarTrabajos = False

			TvwTrabajos.Visible = True
			' When blnVerTrabajo is set, drTrabajos was already chosen by the caller and is shown.
			' Otherwise the first root is shown, or the data is cleared with Nothing when no root
			' passes the filter.
			If blnVerTrabajo Then
				GetDatosTrabajo(drTrabajos)
				blnVerTrabajo = False
			Else
				If dvTrabajos.Count = 0 Then
					GetDatosTrabajo(Nothing)
				Else
					GetDatosTrabajo((dvTrabajos(0).Row))
				End If

			End If
		Else

			If drTrabajos Is Nothing OrElse drTrabajos("IDTrabajo") <> intTrabajoActual Then
				drTrabajos = GetdrTrabajos(intTrabajoActual)
				GetDatosTrabajo(drTrabajos)
			End If

		End If

		SeleccionarNodoTrabajo(intTrabajoActual)

	End Sub

	Protected Overridable Sub PintarTrabajos(ByVal tvwTreeViewObj As TreeView, ByVal dvTrabajos As DataView, _
		 Optional ByVal oNode As TreeNode = Nothing)
		Dim drTrabajo As DataRowView
		Dim maxLongitud As Integer
		Dim maxLongitudHijos As Integer

		If Not dvTrabajos Is Nothing AndAlso dvTrabajos.Count > 0 Then

			If Not tvwTreeViewObj.Enabled Then tvwTreeViewObj.Enabled = True
			tvwTreeViewObj.ImageList = ImageList1
			' Code widths are measured over all of dtTrabajos, not the filtered view, so column
			' widths do not change with the filter. Roots and children get separate widths. For
			' example, root codes "1", "10" and "100" give 3, and "1" is then drawn as "1  ".
			maxLongitud = dtTrabajos.AsEnumerable().Where(Function(r) CompareValue(r("IDTrabajoPadre"), Nothing)).Select(Function(r) CType(r("CodTrabajo"), String).Length).DefaultIfEmpty(0).Max()
			maxLongitudHijos = dtTrabajos.AsEnumerable().Where(Function(r) Not CompareValue(r("IDTrabajoPadre"), Nothing)).Select(Function(r) CType(r("CodTrabajo"), String).Length).DefaultIfEmpty(0).Max()
			For Each drTrabajo In dvTrabajos
				PintarNodoTrabajo(tvwTreeViewObj, drTrabajo.Row, dvTrabajos.Table, oNode, maxLongitud, maxLongitudHijos)
			Next

		End If

		' The whole tree is expanded when the maximized view is chosen or when the Estructura or
		' Coste tab is open.
		If rbtMaximizarTree.Checked OrElse TabObras.SelectedTab.Key = "Estructura" OrElse TabObras.SelectedTab.Key = "Coste" Then
			tvwTreeViewObj.ExpandAll()
		End If

		' The top node is selected only when no specific work is pending through blnVerTrabajo.
		If blnVerTrabajo = False Then
			tvwTreeViewObj.SelectedNode = tvwTreeViewObj.TopNode
		End If

		Me.Cursor = Cursors.Default

	End Sub

	''' <summary>
	''' Pads with spaces and then cuts to an exact width. For example, ("AB", 4) gives "AB  ",
	''' ("ABCDE", 3) gives "ABC", and a width of 0 gives an empty string.
	''' </summary>
	Public Function FormatearLongitud(ByVal texto As String, ByVal longitud As Integer) As String
		Return Strings.Left(texto & Space(longitud), longitud)
	End Function

	Protected Overridable Sub PintarNodoTrabajo(ByVal tvwTreeViewObj As TreeView, ByVal drTrabajo As DataRow, ByVal dtTrabajos As DataTable, ByVal oNode As TreeNode, ByVal maxLongitud As Integer, ByVal maxLongitudHijos As Integer)

		Dim drNuevoHijo As DataRow
		Dim strCadena As String
		Dim dtHijos As List(Of DataRow)

		' The label is the code padded to the root or child width, then two spaces, then the
		' description.
		If Length(drTrabajo("IDTrabajoPadre")) = 0 Then
			strCadena = FormatearLongitud(CStr(drTrabajo("CodTrabajo")), maxLongitud) & FormatearLongitud(String.Empty, 2) & drTrabajo("DescTrabajo") & String.Empty
		Else
			strCadena = FormatearLongitud(CStr(drTrabajo("CodTrabajo")), maxLongitudHijos) & FormatearLongitud(String.Empty, 2) & drTrabajo("DescTrabajo") & String.Empty
		End If

		If oNode Is Nothing Then
			oNode = tvwTreeViewObj.Nodes.Add(strCadena)
		Else
			oNode = oNode.Nodes.Add(strCadena)
		End If

		' AfterSelect and MouseDown read this Tag to find the work's row again.
		oNode.Tag = New TagTrabajo(drTrabajo("IDObra"), drTrabajo("IDTrabajo"))

		' An empty TipoLinea is written back into the DataRow as CeldaLibre, so later checks in
		' MouseDown see that value too.
		If Length(drTrabajo("TipoLinea")) = 0 Then
			drTrabajo("TipoLinea") = enumTipoLineaTrabajo.CeldaLibre
		End If

		' A CeldaLibre gets a different icon when ImpPrevQTrabajoA is non-zero. Any type not
		' listed here keeps the tree's default image.
		If drTrabajo("TipoLinea") = enumTipoLineaTrabajo.CeldaLibre Then
			If Nz(drTrabajo("ImpPrevQTrabajoA"), 0) = 0 Then
				oNode.ImageIndex = 0
			Else
				oNode.ImageIndex = 3
			End If
		ElseIf drTrabajo("TipoLinea") = enumTipoLineaTrabajo.Componente Then
			oNode.ImageIndex = 0
		ElseIf drTrabajo("TipoLinea") = enumTipoLineaTrabajo.Texto Then
			oNode.ImageIndex = 8
		ElseIf drTrabajo("TipoLinea") = enumTipoLineaTrabajo.Subtotal Then
			oNode.ImageIndex = 5
		End If
		oNode.SelectedImageIndex = 7

		If Length(drTrabajo("IDTrabajo")) > 0 Then

			' Children are taken from the full table in Secuencia order, and each one recurses
			' with the new node as parent, so nesting depth follows the IDTrabajoPadre chain.
			dtHijos = dtTrabajos.AsEnumerable().Where(Function(r) CompareValue(r("IDTrabajoPadre"), drTrabajo("IDTrabajo"))).OrderBy(Function(r) r("Secuencia")).ToList()

			For Each drNuevoHijo In dtHijos
				PintarNodoTrabajo(tvwTreeViewObj, drNuevoHijo, dtTrabajos, oNode, maxLongitud, maxLongitudHijos)
			Next

		End If

		oNode = Nothing

	End Sub

	Protected Overridable Sub TvwTrabajos_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TvwTrabajos.AfterSelect

		' With blnVerTrabajo set, the row is already loaded, so only the tab contents are
		' refreshed.
		If blnVerTrabajo Then
			'Cuando Blnvertrabajo es TRUE es porque es llamado desde la función SeleccionarNodoTrabajo
			TabTrabajos_Click(TabTrabajos, New System.EventArgs)
		Else
			If TypeOf e.Node.Tag Is TagTrabajo Then
				drTrabajos = GetdrTrabajos(CType(e.Node.Tag, TagTrabajo).IDTrabajo)
				GetDatosTrabajo(drTrabajos)
				' mSeleccionarNodoTrabajoDesdeGrid skips the tab refresh when the grid drives the
				' selection.
				If Not mSeleccionarNodoTrabajoDesdeGrid Then TabTrabajos_Click(TabTrabajos, New System.EventArgs)
			End If
		End If
		' intTrabajoActual is kept in step with drTrabajos. ArbolTrabajos compares the two to
		' decide whether the row must be reloaded.
		intTrabajoActual = 0
		If Not drTrabajos Is Nothing Then intTrabajoActual = drTrabajos("IDTrabajo")

	End Sub

	Protected Overridable Sub TvwTrabajos_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
	  Handles TvwTrabajos.MouseDown

		Dim oNode As TreeNode
		Dim blnMostrarDiseñoPersonalizado As InheritableBoolean
		Dim blnMostrarAltaOficio As InheritableBoolean
		Dim blnPestanyaAviso As InheritableBoolean
		Dim blnPestanyaPedido As InheritableBoolean
		Dim blnMostrarEliminarTrabajoPedido As InheritableBoolean
		Dim blnMostrarGeneraVtos As InheritableBoolean
		Dim blnMostrarGenerarTrabajosPeriodificados As InheritableBoolean
		Dim drTrabajo() As DataRow
		Dim strSelect As String
		Dim strPestanyaPrevistos As String

		' The menu opens only on a right click, only while the obra is not closed, and only when a
		' tipo de obra is chosen.
		If e.Button = MouseButtons.Right AndAlso cbxEstado.Value <> enumocEstado.ocEstadoCerrado Then

			If Length(AdvIDTipoObra.Value) <> 0 Then

				oNode = TvwTrabajos.GetNodeAt(e.X, e.Y)

				blnMostrarDiseñoPersonalizado = InheritableBoolean.False
				blnPestanyaPedido = InheritableBoolean.False
				blnMostrarAltaOficio = InheritableBoolean.False
				blnPestanyaAviso = InheritableBoolean.False
				blnMostrarEliminarTrabajoPedido = InheritableBoolean.False
				blnMostrarGenerarTrabajosPeriodificados = InheritableBoolean.False


				If Not IsNothing(oNode) Then

					' Setting SelectedNode raises AfterSelect, and drTrabajos is then reloaded
					' here for the clicked node.
					TvwTrabajos.SelectedNode = oNode
					drTrabajos = GetdrTrabajos(CType(oNode.Tag, TagTrabajo).IDTrabajo)

					If Not drTrabajos Is Nothing Then
						If Length(drTrabajos("IDTrabajo")) = 0 Then
							blnMostrarDiseñoPersonalizado = InheritableBoolean.False
						Else
							blnMostrarEliminarTrabajoPedido = InheritableBoolean.True
						End If

						' Only CeldaLibre and Componente works offer the progress entry. They also
						' offer a new-concept entry when a Previstos sub-tab or the Oficios tab is
						' open.
						If drTrabajos("TipoLinea") = enumTipoLineaTrabajo.CeldaLibre Or drTrabajos("TipoLinea") = enumTipoLineaTrabajo.Componente Then

							blnPestanyaAviso = InheritableBoolean.True

							If TabTrabajos.TabPages("Previstos").Selected Then

								strPestanyaPrevistos = TabPrevistos.SelectedTab.Key
								If strPestanyaPrevistos = "MaterialesPrev" OrElse strPestanyaPrevistos = "ModPrev" OrElse strPestanyaPrevistos = "CentrosPrev" OrElse strPestanyaPrevistos = "GastosPrev" OrElse strPestanyaPrevistos = "VariosPrev" OrElse strPestanyaPrevistos = "Mediciones" Then
									blnPestanyaPedido = InheritableBoolean.True
								End If

							ElseIf TabTrabajos.TabPages("Oficios").Selected Then
								blnMostrarAltaOficio = InheritableBoolean.True
							End If

						End If

						' A Subtotal work is handled as an incremento, which switches the menu to
						' the incremento items and the "Ver ficha incremento" text.
						If drTrabajos("TipoLinea") = enumTipoLineaTrabajo.Subtotal Then
							blnMostrarDiseñoPersonalizado = InheritableBoolean.True
						End If

						If CBool(drTrabajos("Periodificable")) Then
							blnMostrarGenerarTrabajosPeriodificados = InheritableBoolean.True
						End If

						' A work whose row in ndTrabajos.Data is still Added (not yet saved) loses
						' the progress entry and the entries tied to
						' blnMostrarEliminarTrabajoPedido.
						strSelect = New NumberFilterItem("IDTrabajo", drTrabajos("IDTrabajo")).Compose(New Engine.AdoFilterComposer)
						drTrabajo = ndTrabajos.Data.Select(strSelect)
						If Not (drTrabajo Is Nothing) AndAlso drTrabajo.Length = 1 Then
							If drTrabajo(0).RowState = DataRowState.Added Then
								blnPestanyaAviso = InheritableBoolean.False
								blnMostrarEliminarTrabajoPedido = InheritableBoolean.False
							End If
						End If
					End If
				Else
					drTrabajos = Nothing
				End If

				' MnuGuion's visibility is the reference that several later items copy. It is
				' shown only for a clicked node that is not a Subtotal.
				If Not IsNothing(oNode) And blnMostrarDiseñoPersonalizado = InheritableBoolean.False Then
					MnuGuion.Visible = InheritableBoolean.True
				Else
					MnuGuion.Visible = InheritableBoolean.False
				End If

				If Not IsNothing(oNode) Then
					MnuGuion1.Visible = InheritableBoolean.True
				Else
					MnuGuion1.Visible = InheritableBoolean.False
				End If

				MnuGuion5.Visible = MnuGuion.Visible

				MnuNuevoTrabajo.Visible = Not (blnMostrarDiseñoPersonalizado)
				' The new-incremento entry appears only when the click landed on empty space.
				If IsNothing(oNode) And MnuNuevoTrabajo.Visible Then
					MnuNuevoTrabajoIncremento.Visible = InheritableBoolean.True
				Else
					MnuNuevoTrabajoIncremento.Visible = InheritableBoolean.False
				End If

				MnuDeleteIncremento.Visible = blnMostrarDiseñoPersonalizado
				' Both delete entries are disabled while the form is in EditMode, and
				' MnuADDIncremento later copies this enabled state.
				If RecordsState <> RecordsState.EditMode Then
					MnuDeleteIncremento.Enabled = InheritableBoolean.True
					MnuDeleteTrabajo.Enabled = InheritableBoolean.True
				Else
					MnuDeleteIncremento.Enabled = InheritableBoolean.False
					MnuDeleteTrabajo.Enabled = InheritableBoolean.False
				End If

				MnuDeleteTrabajo.Visible = MnuGuion.Visible
				If Not oNode Is Nothing AndAlso drTrabajos("Estado") <> enumotEstado.ocEstadoCerrado Then
					mnuNuevaTarea.Visible = MnuGuion.Visible
				Else
					mnuNuevaTarea.Visible = InheritableBoolean.False
				End If

				MnuGeneraVtos.Visible = blnMostrarEliminarTrabajoPedido

				MnuVerFichaTrabajo.Visible = MnuGuion1.Visible
				If blnMostrarDiseñoPersonalizado = InheritableBoolean.True Then
					MnuVerFichaTrabajo.Text = "Ver ficha incremento"
				Else
					MnuVerFichaTrabajo.Text = "Ver ficha trabajo"
				End If

				MnuDesgloseTrabajo.Visible = MnuGuion.Visible

				If Not oNode Is Nothing AndAlso drTrabajos("Estado") <> enumotEstado.ocEstadoCerrado Then
					MnuTareasPred.Visible = MnuGuion.Visible
				Else
					MnuTareasPred.Visible = InheritableBoolean.False
				End If

				If Not IsNothing(oNode) And mblnAnalitica And blnMostrarDiseñoPersonalizado = InheritableBoolean.False Then
					MnuAnalitica.Visible = InheritableBoolean.True
				Else
					MnuAnalitica.Visible = InheritableBoolean.False
				End If
				MnuGuion2.Visible = MnuAnalitica.Visible

				MnuADDIncremento.Visible = MnuGuion1.Visible

				MnuADDIncremento.Enabled = MnuDeleteIncremento.Enabled

				If MnuADDIncremento.Visible And blnMostrarDiseñoPersonalizado = InheritableBoolean.False Then
					MnuGuion3.Visible = InheritableBoolean.True
				Else
					MnuGuion3.Visible = InheritableBoolean.False
				End If

				' The Previstos and Oficios cases cannot both hold, because they come from an
				' If/ElseIf. The entry's text is taken from whichever tab is open.
				If blnPestanyaPedido = InheritableBoolean.True Then
					MnuNuevoConcepto.Visible = blnPestanyaPedido
					MnuNuevoConcepto.Text = "Nuevo Concepto " & CType(TabPrevistos.SelectedTab, Control).Text
				End If
				If blnMostrarAltaOficio = InheritableBoolean.True Then
					MnuNuevoConcepto.Visible = blnMostrarAltaOficio
					MnuNuevoConcepto.Text = "Nuevo " & CType(TabTrabajos.TabPages("Oficios"), Control).Text
				End If
				If blnMostrarAltaOficio = InheritableBoolean.False And blnPestanyaPedido = InheritableBoolean.False Then
					MnuNuevoConcepto.Visible = InheritableBoolean.False
				End If

				MnuGuion4.Visible = MnuNuevoConcepto.Visible

				MnuGuion6.Visible = MnuGuion1.Visible
				mnuGenerarCompras.Visible = MnuGuion1.Visible
				mnuExpedir.Visible = MnuGuion1.Visible
				mnuFacturacion.Visible = MnuGuion1.Visible
				MnuGuion7.Visible = MnuGuion1.Visible
				mnuPlanificador.Visible = MnuGuion1.Visible

				' Generating due dates, shipping and invoicing are enabled only when the obra has
				' a client.
				blnMostrarGeneraVtos = CType(IIf(Length(CurrentRow.Item("IDCliente")) = 0, InheritableBoolean.False, InheritableBoolean.True), InheritableBoolean)
				MnuGeneraVtos.Enabled = blnMostrarGeneraVtos
				MnuPeriodificaciones.Visible = blnMostrarEliminarTrabajoPedido

				MnuGenerarTrabajosPeriodificados.Visible = blnMostrarGenerarTrabajosPeriodificados

				mnuExpedir.Enabled = blnMostrarGeneraVtos
				mnuFacturacion.Enabled = blnMostrarGeneraVtos

				If blnPestanyaAviso = InheritableBoolean.True And MnuGuion1.Visible = InheritableBoolean.True Then
					mnuAvanceTrabajo.Visible = InheritableBoolean.True
				Else
					mnuAvanceTrabajo.Visible = InheritableBoolean.False
				End If

				Me.MenuObras.Show()
			End If

		End If

	End Sub
	''' <summary>
	''' Gathers the context for the add-work dialogs, opens the incremento or normal dialog, and
	''' appends the returned row to ndTrabajos.Data.
	''' </summary>
	Protected Overridable Sub NuevoTrabajo( _
         ByVal intIDTrabajo As Integer, _
         ByVal strIDTipoTrabajo As String, _
         ByVal strIDSubTipoTrabajo As String, _
         ByVal strIDSubSubTipoTrabajo As String, _
	  Optional ByVal blnIncremento As Boolean = False, _
	  Optional ByVal FechaInicio As DateTime = Nothing, _
	  Optional ByVal FechaFin As DateTime = Nothing _
  )
		' Creación de trabajos temporales
		Dim drTrabajoNuevo As DataRow
		Dim DrTrabajo As DataRow
		Dim dtTrabajosTmp As DataTable
		Dim drTrabajoH As DataRow
		Dim strFiltro As String
		' Parámetros
		Dim parametros As New BusinessData()
		parametros("Facturable") = Length(CurrentRow("IDCliente")) > 0
		parametros("FechaIniCab") = CurrentRow("FechaInicio")
		parametros("FechaFinCab") = CurrentRow("FechaFin")

		FiltrarGridTrabajos()

		dtTrabajosTmp = New DataTable
		dtTrabajosTmp.Columns.Add("CodTrabajo", GetType(String))
		dtTrabajosTmp.Columns.Add("IDTrabajoPadre", GetType(Integer))
		strFiltro = String.Empty
		' A positive intIDTrabajo creates a child. The code is then generated by level from the
		' parent, and Facturable comes from the parent's billing type.
		If intIDTrabajo > 0 Then

			parametros("PorNivel") = True
			parametros("CodTrabajo") = GeneraCodTrabajo(True)
			parametros("Filtrar") = True
			parametros("IDTrabajoPadre") = intIDTrabajo
			parametros("CodTrabajoPadre") = drTrabajos("CodTrabajo")
			parametros("QPrevPadre") = drTrabajos("QPrev")
			strFiltro = "IDTrabajoPadre=" & CStr(intIDTrabajo)
			parametros("Facturable") = ValidarTipoFacturacionTrabajoConcepto(intIDTrabajo)

		End If

		' The grid's DataView is replaced by a DataTable copy so that Select can be called on it.
		If TypeOf GridTrabajos.DataSource Is DataView Then
			GridTrabajos.DataSource = CType(GridTrabajos.DataSource, DataView).ToTable
		End If

		' With an empty filter, Select returns every row, so the dialog receives all codes. With a
		' parent, it receives only that parent's children.
		For Each drTrabajoH In CType(GridTrabajos.DataSource, DataTable).Select(strFiltro)
			DrTrabajo = dtTrabajosTmp.NewRow
			DrTrabajo("CodTrabajo") = drTrabajoH("CodTrabajo")
			DrTrabajo("IDTrabajoPadre") = drTrabajoH("IDTrabajoPadre")
			dtTrabajosTmp.Rows.Add(DrTrabajo.ItemArray)
		Next

		parametros("dtTrabajos") = dtTrabajosTmp
		parametros("ViewName") = ndTrabajos.ViewName
		If blnIncremento Then
			' Guardo que es gestión de Constructoras para ver que proveedor se refacturará
			parametros("GestionConstructoras") = mblnGestionConstructoras

			Dim frmadd As frmAddTrabajosIncremento = New frmAddTrabajosIncremento
			drTrabajoNuevo = frmadd.AbrirAltaTrabajos(CurrentRow("IDObra"), CurrentRow("IDTipoObra"), mstrIDUDMedida, txtNumeroPedido.Text, strIDTipoTrabajo, strIDSubTipoTrabajo, strIDSubSubTipoTrabajo, intIDTrabajo, blnNoAcumular, AdvIDCliente.Text, parametros)

		Else
			Dim frmadd As FrmAddTrabajos = New FrmAddTrabajos()
			frmadd.chkFacturable.Enabled = Length(CurrentRow("IDCliente")) > 0
			drTrabajoNuevo = frmadd.AbrirAltaTrabajos(CurrentRow("IDObra"), CurrentRow("IDTipoObra"), mstrIDUDMedida, txtNumeroPedido.Text, strIDTipoTrabajo, strIDSubTipoTrabajo, strIDSubSubTipoTrabajo, intIDTrabajo, blnNoAcumular, mblnGestionConstructoras, parametros, AdvIDMoneda.Text, CBool(parametros("Facturable")), FechaInicio, FechaFin)
		End If
		strIDTipoTrabajo = String.Empty
		strIDSubTipoTrabajo = String.Empty
		intIDTrabajo = Nothing


		If Not drTrabajoNuevo Is Nothing Then

			' New rows go after existing ones by count. For example, with 7 rows the new Secuencia
			' is 80.
			drTrabajoNuevo("Secuencia") = (ndTrabajos.Data.Rows.Count + 1) * 10

			' ItemArray copies the values into a new row of ndTrabajos.Data, rather than adding
			' the dialog's DataRow object itself.
			ndTrabajos.Data.Rows.Add(drTrabajoNuevo.ItemArray)
			' EditMode also disables the delete entries in the context menu until the changes are
			' resolved.
			RecordsState = RecordsState.EditMode
			dtTrabajos = ndTrabajos.Data
			pnlFichaTrabajo.Enabled = True
			RefreshArbolTrabajos()
			FiltrarGridTrabajos()
			TotalTrabajos()
			' Setting this flag makes the next ArbolTrabajos call repaint the tree with the new
			' work.
			blnPintarTrabajos = True
		End If

	End Sub

#End Region

End Class
