' Builds the in-memory document for a construction work (obra) as a set of DataTables: one header
' table, many child tables, and grandchild tables keyed to their parents' rows. Each table is
' stored under its entity's type name through Me.Add, and the dt properties read it back through
' the default indexer under that same name. Loading runs in a fixed order: the header, then the
' base children, then the work-specific children, then the grandchildren, whose filters use ids
' collected from parent tables that must already be loaded. When an UpdatePackage is supplied,
' pending grandchild changes are merged into the freshly read rows and taken out of the package.
' Option Compare Text makes string comparisons here, such as entity-name matching,
' case-insensitive. ObraAnalitica is a separate helper bound to one fixed entity name.
Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class DocumentoObra
	Inherits DocumentoPrevistos


#Region "Cabeceras Hijos"
	''' <summary>
	''' Set from the header's TipoCertificacion only when that field is non-empty; otherwise it
	''' keeps the enum's default value.
	''' </summary>
	Public TipoCertificacionObra As enumTipoCertificacionCabecera

	''' <summary>
	''' Each Entidad function returns a class name, and that string is the key the matching table is
	''' stored and looked up under, so renaming one of these classes changes the key.
	''' </summary>
	Public Function EntidadMaterialControl() As String
		Return GetType(ObraMaterialControl).Name
	End Function
	Public Function EntidadModControl() As String
		Return GetType(ObraMODControl).Name
	End Function
	Public Function EntidadCentroControl() As String
		Return GetType(ObraCentroControl).Name
	End Function
	Public Function EntidadGastoControl() As String
		Return GetType(ObraGastoControl).Name
	End Function
	Public Function EntidadVariosControl() As String
		Return GetType(ObraVariosControl).Name
	End Function
	Public Function EntidadCertificacion() As String
		Return GetType(ObraCertificacion).Name
	End Function
	Public Function EntidadTareas() As String
		Return GetType(ObraTarea).Name
	End Function
	Public Function EntidadProveedores() As String
		Return GetType(ObraProveedor).Name
	End Function
	Public Function EntidadCoste() As String
		Return GetType(ObraCoste).Name
	End Function
	Public Function EntidadTramo() As String
		Return GetType(ObraTramo).Name
	End Function
	Public Function EntidadTrabajoAvance() As String
		Return GetType(ObraTrabajoAvance).Name
	End Function
	Public Function EntidadCertificacionTrabajo() As String
		Return GetType(ObraCertificacionTrabajo).Name
	End Function
	Public Function EntidadCertificacionMedicion() As String
		Return GetType(ObraCertificacionMedicion).Name
	End Function
	Public Function EntidadObraMaterialControlLote() As String
		Return GetType(ObraMaterialControlLote).Name
	End Function
#End Region

#Region "DataTables Hijos"
	''' <summary>
	''' These properties only read tables that LoadEntitiesChilds or the grandchild loaders have
	''' added under the matching entity name.
	''' </summary>
	Public ReadOnly Property dtMaterialControl() As DataTable
		Get
			Return Me(EntidadMaterialControl)
		End Get
	End Property
	Public ReadOnly Property dtModControl() As DataTable
		Get
			Return Me(EntidadModControl)
		End Get
	End Property
	Public ReadOnly Property dtCentroControl() As DataTable
		Get
			Return Me(EntidadCentroControl)
		End Get
	End Property
	Public ReadOnly Property dtGastoControl() As DataTable
		Get
			Return Me(EntidadGastoControl)
		End Get
	End Property
	Public ReadOnly Property dtVariosControl() As DataTable
		Get
			Return Me(EntidadVariosControl)
		End Get
	End Property
	Public ReadOnly Property dtCertificacion() As DataTable
		Get
			Return Me(EntidadCertificacion)
		End Get
	End Property

	Public ReadOnly Property dtTareas() As DataTable
		Get
			Return Me(EntidadTareas)
		End Get
	End Property
	Public ReadOnly Property dtProveedores() As DataTable
		Get
			Return Me(EntidadProveedores)
		End Get
	End Property
	Public ReadOnly Property dtCoste() As DataTable
		Get
			Return Me(EntidadCoste)
		End Get
	End Property
	Public ReadOnly Property dtTramos() As DataTable
		Get
			Return Me(EntidadTramo)
		End Get
	End Property
	Public ReadOnly Property dtAvance() As DataTable
		Get
			Return Me(EntidadTrabajoAvance)
		End Get
	End Property

	Public ReadOnly Property dtCertificacionTrabajo() As DataTable
		Get
			Return Me(EntidadCertificacionTrabajo)
		End Get
	End Property
	Public ReadOnly Property dtCertificacionMedicion() As DataTable
		Get
			Return Me(EntidadCertificacionMedicion)
		End Get
	End Property
	Public ReadOnly Property dtObraMaterialControlLote() As DataTable
		Get
			Return Me(EntidadObraMaterialControlLote)
		End Get
	End Property
#End Region

	''' <summary>
	''' Overrides that point the base document's shared entity kinds at the work-specific classes.
	''' </summary>
	Public Overrides Function EntidadCabecera() As String
		Return GetType(ObraCabecera).Name
	End Function
	Public Overrides Function EntidadCaracteristicas() As String
		Return GetType(ObraCaracteristica).Name
	End Function
	Public Overrides Function EntidadCentros() As String
		Return GetType(ObraCentro).Name
	End Function
	Public Overrides Function EntidadGastos() As String
		Return GetType(ObraGasto).Name
	End Function
	Public Overrides Function EntidadMateriales() As String
		Return GetType(ObraMaterial).Name
	End Function
	Public Overrides Function EntidadMedicion() As String
		Return GetType(ObraMedicion).Name
	End Function
	Public Overrides Function EntidadMOD() As String
		Return GetType(ObraMOD).Name
	End Function
	Public Overrides Function EntidadVarios() As String
		Return GetType(ObraVarios).Name
	End Function
	Public Overrides Function EntidadTrabajos() As String
		Return GetType(ObraTrabajo).Name
	End Function
	Public Overrides Function EntidadTrabajoFacturacion() As String
		Return GetType(ObraTrabajoFacturacion).Name
	End Function
	Public Overrides Function EntidadTrabajoOperario() As String
		Return GetType(ObraTrabajoOperario).Name
	End Function
	Public Overrides Function EntidadOperario() As String
		Return GetType(ObraOperario).Name
	End Function

	''' <summary>
	''' Each key function returns a single column name, and the grandchild loaders use only its
	''' first element.
	''' </summary>
	Public Overrides Function PrimaryKeyCab() As String()
		Return New String() {"IDObra"}
	End Function
	Public Overrides Function PrimaryKeyTrabajos() As String()
		Return New String() {"IDTrabajo"}
	End Function
	Public Function PrimaryKeyCertificacionTrabajo() As String()
		Return New String() {"IDLineaCertificacionTrabajo"}
	End Function
	Public Function PrimaryKeyMaterialControl() As String()
		Return New String() {"IDLineaMaterialControl"}
	End Function

	Public Sub New(ByVal UpdtPkg As UpdatePackage)
		MyBase.New(UpdtPkg)
	End Sub

	Public Sub New(ByVal ParamArray PrimaryKey As Object())
		MyBase.New(PrimaryKey)
	End Sub
	''' <summary>
	''' After the base load, Alquiler is set only when TipoMnto is non-empty: for example, TipoMnto
	''' equal to enumTipoObra.Alquiler gives True. A null or blank TipoMnto leaves Alquiler as it
	''' was.
	''' </summary>
	Protected Overrides Sub LoadEntityHeader(ByVal AddNew As Boolean, Optional ByVal Cab As Cabecera = Nothing, Optional ByVal UpdtPkg As UpdatePackage = Nothing, Optional ByVal PrimaryKey() As Object = Nothing)
		MyBase.LoadEntityHeader(AddNew, Cab, UpdtPkg, PrimaryKey)
		Me.cabecera = Cab

		If Length(HeaderRow("TipoMnto")) > 0 Then
			Me.Alquiler = (HeaderRow("TipoMnto") = enumTipoObra.Alquiler)
		End If

		If Length(HeaderRow("TipoCertificacion")) > 0 Then
			Me.TipoCertificacionObra = CInt(HeaderRow("TipoCertificacion"))
		End If
	End Sub

	''' <summary>
	''' Order matters here. LoadEntitiesGrandChilds reads dtTrabajos, so it runs after the base
	''' call, and the two grandchild loaders at the end collect ids from the MaterialControl and
	''' CertificacionTrabajo tables loaded above them.
	''' </summary>
	Protected Overrides Sub LoadEntitiesChilds(ByVal AddNew As Boolean, Optional ByVal UpdtPkg As UpdatePackage = Nothing)
		MyBase.LoadEntitiesChilds(AddNew, UpdtPkg)

		Me.LoadEntityChild(AddNew, EntidadMaterialControl, UpdtPkg)
		Me.LoadEntityChild(AddNew, EntidadModControl, UpdtPkg)
		Me.LoadEntityChild(AddNew, EntidadCentroControl, UpdtPkg)
		Me.LoadEntityChild(AddNew, EntidadGastoControl, UpdtPkg)
		Me.LoadEntityChild(AddNew, EntidadVariosControl, UpdtPkg)

		Me.LoadEntityChild(AddNew, EntidadCertificacion, UpdtPkg)
		Me.LoadEntityChild(AddNew, EntidadCertificacionTrabajo, UpdtPkg)

		Me.LoadEntityChild(AddNew, EntidadTrabajoFacturacion, UpdtPkg)

		Me.LoadEntityChild(AddNew, EntidadTareas, UpdtPkg)
		Me.LoadEntityChild(AddNew, EntidadTrabajoOperario, UpdtPkg)
		Me.LoadEntityChild(AddNew, EntidadOperario, UpdtPkg)
		Me.LoadEntityChild(AddNew, EntidadProveedores, UpdtPkg)
		Me.LoadEntityChild(AddNew, EntidadCoste, UpdtPkg)
		Me.LoadEntityChild(AddNew, EntidadTramo, UpdtPkg)

		Me.LoadEntitiesGrandChilds(AddNew)

		Me.LoadEntityGrandChildCertificacion(AddNew, UpdtPkg)
		Me.LoadEntityGrandChildMaterialControlLote(AddNew, UpdtPkg)
	End Sub

	''' <summary>
	''' Gathers IDTrabajo from every work row to filter work progress (avance) rows. With no work
	''' rows the array is empty and is replaced by {0}, so the IN filter always gets at least one
	''' value: for example, an empty obra filters IDTrabajo IN (0).
	''' </summary>
	Protected Overridable Sub LoadEntitiesGrandChilds(ByVal AddNew As Boolean)
		Dim PkTrabajos() As String = Me.PrimaryKeyTrabajos
		Dim ids(Me.dtTrabajos.Rows.Count - 1) As Object
		Dim i As Integer

		For i = 0 To Me.dtTrabajos.Rows.Count - 1
			ids(i) = Me.dtTrabajos.Rows(i)(PkTrabajos(0))
		Next
		If ids.Length = 0 Then
			ids = New Object() {0}
		End If

		Me.LoadEntityGrandChild(PkTrabajos, ids, AddNew, EntidadTrabajoAvance)
	End Sub

	Protected Overridable Sub LoadEntityGrandChildCertificacion(ByVal AddNew As Boolean, ByVal Optional UpdtCtx As UpdatePackage = Nothing)
		Dim dtHijo As DataTable
		Dim PkPadre() As String = Me.PrimaryKeyCertificacionTrabajo

		' Starts as an empty array, so a missing parent table leads to the NoRowsFilterItem branch
		' rather than an empty IN list.
		Dim ids(-1) As Object
		If Not Me.dtCertificacionTrabajo Is Nothing Then
			ReDim ids(Me.dtCertificacionTrabajo.Rows.Count - 1)
			Dim i As Integer

			For i = 0 To Me.dtCertificacionTrabajo.Rows.Count - 1
				ids(i) = Me.dtCertificacionTrabajo.Rows(i)(PkPadre(0))
			Next
		End If

		Dim bH As BusinessHelper = BusinessHelper.CreateBusinessObject(Me.EntidadCertificacionMedicion)
		If AddNew Then
			dtHijo = bH.AddNew
		ElseIf UpdtCtx Is Nothing Then
			If ids.Length > 0 Then
				Dim flt As Filter
				flt = New Filter
				flt.Add(New InListFilterItem(PkPadre(0), ids, FilterType.Numeric))
				dtHijo = bH.Filter(flt)
			Else
				dtHijo = bH.Filter(New NoRowsFilterItem)
			End If
		Else
			' PkPadre is passed as both the parent and the child field, so the child table must
			' carry the parent key under the same column name.
			dtHijo = MergeDataGrandChild(UpdtCtx, Me.EntidadCertificacionMedicion, PkPadre, PkPadre, True, Me.dtCertificacionTrabajo)
		End If

		Me.Add(bH.GetType.Name, dtHijo)
	End Sub

	''' <summary>
	''' Follows the same three-path pattern as the certification loader, but for lots under material
	''' control lines, keyed by IDLineaMaterialControl.
	''' </summary>
	Protected Overridable Sub LoadEntityGrandChildMaterialControlLote(ByVal AddNew As Boolean, ByVal Optional UpdtCtx As UpdatePackage = Nothing)
		Dim dtHijo As DataTable
		Dim PkPadre() As String = Me.PrimaryKeyMaterialControl

		Dim ids(-1) As Object
		If Not Me.dtMaterialControl Is Nothing Then
			ReDim ids(Me.dtMaterialControl.Rows.Count - 1)
			Dim i As Integer

			For i = 0 To Me.dtMaterialControl.Rows.Count - 1
				ids(i) = Me.dtMaterialControl.Rows(i)(PkPadre(0))
			Next
		End If

		Dim bH As BusinessHelper = BusinessHelper.CreateBusinessObject(Me.EntidadObraMaterialControlLote)
		If AddNew Then
			dtHijo = bH.AddNew
		ElseIf UpdtCtx Is Nothing Then
			If ids.Length > 0 Then
				Dim flt As Filter
				flt = New Filter
				flt.Add(New InListFilterItem(PkPadre(0), ids, FilterType.Numeric))
				dtHijo = bH.Filter(flt)
			Else
				dtHijo = bH.Filter(New NoRowsFilterItem)
			End If
		Else
			dtHijo = MergeDataGrandChild(UpdtCtx, Me.EntidadObraMaterialControlLote, PkPadre, PkPadre, True, Me.dtMaterialControl)
		End If

		Me.Add(bH.GetType.Name, dtHijo)
	End Sub

	''' <summary>
	''' Reads the stored rows for all parent ids, then applies the package's pending rows for this
	''' entity on top of them. The loop runs backwards because matching entries are removed from
	''' updtCtx inside it, and a forward walk would skip the entry after each removal.
	''' </summary>
	Private Function MergeDataGrandChild(ByVal updtCtx As UpdatePackage, ByVal businessEntity As String, ByVal primaryFields() As String, ByVal secondaryFields() As String, ByVal autonumeric As Boolean, ByVal dtPadre As DataTable) As DataTable
		Dim helper As BusinessHelper = BusinessHelper.CreateBusinessObject(businessEntity)
		Dim dtResul As DataTable = helper.Filter(CreateFilter(primaryFields, secondaryFields, dtPadre))
		Dim i As Integer
		Dim pkTable As DataTable
		Dim pk As String()
		Dim idx As Integer
		Dim row As DataRow
		Dim dv As DataView
		Dim indexRow As Integer
		For i = updtCtx.Count - 1 To 0 Step -1
			With updtCtx(i)
				If .EntityName = helper.GetType.Name Then
					pkTable = helper.PrimaryKeyTable
					ReDim pk(pkTable.Columns.Count - 1)
					For idx = 0 To pkTable.Columns.Count - 1
						pk(idx) = pkTable.Columns(idx).ColumnName
					Next
					' The view is sorted on every primary key column in order, so Find below needs
					' the key values in that same order.
					dv = New DataView(dtResul, Nothing, Join(pk, ", "), DataViewRowState.CurrentRows)
					For Each row In .Data.Rows
						' A Modified row replaces the stored row with the same key. If no stored
						' row matches, the change is dropped from the result. Rows in any state
						' other than Modified or Added are ignored.
						If row.RowState = DataRowState.Modified Then
							Dim curId(pk.Length - 1) As Object
							For idx = 0 To curId.Length - 1
								curId(idx) = row(pk(idx))
							Next
							indexRow = dv.Find(curId)
							If indexRow >= 0 Then
								dtResul.Rows.Remove(dv.Item(indexRow).Row)
								dtResul.ImportRow(row)
							End If
						ElseIf row.RowState = DataRowState.Added Then
							If autonumeric Then
								' A new key is written into the package's own row before it is
								' imported, and only the first key column gets one.
								row(pk(0)) = Cyrinex.Expertis.Engine.DAL.AdminData.GetAutoNumeric
							End If
							dtResul.ImportRow(row)
						End If
					Next

					' Removing the entry means the caller's package no longer holds these rows
					' once they are merged here.
					updtCtx.Remove(updtCtx(i))
				End If
			End With
		Next
		Return dtResul
	End Function

	''' <summary>
	''' Pools the non-empty values of every primary field across all parent rows into one list,
	''' matched against only secondaryFields(0). For example, parent ids 3, blank and 8 give IN (3,
	''' 8). No parent rows, or only blank values, give a NoRowsFilterItem, and the Or union only
	''' ever holds one item.
	''' </summary>
	Private Function CreateFilter(ByVal primaryFields() As String, ByVal secondaryFields() As String, ByVal dtPadre As DataTable) As IFilter
		Dim ids(-1) As Object
		Dim row As DataRow
		Dim i As Integer
		Dim flt As New Filter(FilterUnionOperator.Or)
		If Not dtPadre Is Nothing AndAlso dtPadre.Rows.Count > 0 Then
			For Each row In dtPadre.Rows
				For i = 0 To primaryFields.Length - 1
					If Length(row(primaryFields(i))) > 0 Then
						' Grows the array by one slot for each value found, keeping the earlier
						' values.
						ReDim Preserve ids(UBound(ids) + 1)
						ids(UBound(ids)) = row(primaryFields(i))
					End If
				Next
			Next

			If ids.Length > 0 Then
				flt.Add(New InListFilterItem(secondaryFields(0), ids, FilterType.Numeric))
			Else
				flt.Add(New NoRowsFilterItem)
			End If
		Else
			flt.Add(New NoRowsFilterItem)
		End If
		Return flt
	End Function

	''' <summary>
	''' The IN filter is built on every call but used only when AddNew is False. Ids is used as
	''' given, so callers decide what an empty parent set should become.
	''' </summary>
	Protected Overridable Sub LoadEntityGrandChild(ByVal PKLineas() As String, ByVal Ids() As Object, ByVal AddNew As Boolean, ByVal Entidad As String)
		Dim dtHijo As DataTable
		Dim flt As Filter
		flt = New Filter
		flt.Add(New InListFilterItem(PKLineas(0), Ids, FilterType.Numeric))
		Dim bh As BusinessHelper = BusinessHelper.CreateBusinessObject(Entidad)
		If AddNew Then
			dtHijo = bh.AddNew
		Else
			dtHijo = bh.Filter(flt)
		End If
		Me.Add(bh.GetType.Name, dtHijo)
	End Sub

	''' <summary>
	''' Runs the base handling first, then the work-specific control and certification tables. These
	''' deleted-row calls cover the control children and the certification work and measurement
	''' tables, but not the other work-specific children or the lot table.
	''' </summary>
	Protected Overrides Sub LoadRegistrosBorrados(ByVal UpdtPkg As UpdatePackage)
		MyBase.LoadRegistrosBorrados(UpdtPkg)

		'Master-Details
		Me.TratarRegistrosBorrados(UpdtPkg, Me.EntidadMaterialControl)
		Me.TratarRegistrosBorrados(UpdtPkg, Me.EntidadModControl)
		Me.TratarRegistrosBorrados(UpdtPkg, Me.EntidadCentroControl)
		Me.TratarRegistrosBorrados(UpdtPkg, Me.EntidadGastoControl)
		Me.TratarRegistrosBorrados(UpdtPkg, Me.EntidadVariosControl)

		Me.TratarRegistrosBorrados(UpdtPkg, Me.EntidadCertificacionTrabajo)
		Me.TratarRegistrosBorrados(UpdtPkg, Me.EntidadCertificacionMedicion)

	End Sub
End Class

''' <summary>
''' A business helper bound to one fixed entity name, which the constructor passes to the base
''' class.
''' </summary>
Public Class ObraAnalitica
	Inherits BusinessHelper

	Private Const cnEntidad As String = "tbObraAnalitica"

	Public Sub New()
		MyBase.New(ObraAnalitica.cnEntidad)
	End Sub

End Class
