' Copies chosen source lines onto an existing destination header of the same document kind. Copiar
' reads the entity name in a dataCopiaLineas payload and hands that payload to one per-entity task
' through ProcessServer. Each task loads the source lines from a copy view and fills new rows in
' an empty line table. It first sets defaults taken from the destination header, then copies
' same-named columns, then sets new keys. It saves those rows in one UpdatePackage together with
' the destination header it loaded. Option Compare Text makes the string Select Case in Copiar
' ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL

Imports System
Imports System.Data.SqlTypes
Imports System.Collections.Generic

Public Class ProcesoCopiaLineas
	''' <summary>
	''' Entity names for the request path, which resolves generic business objects by name instead
	''' of using typed classes.
	''' </summary>
	Const cnENTITY_SOLICITUD_COMPRA_CAB As String = "SolicitudCompraCabecera"
	Const cnENTITY_SOLICITUD_COMPRA_LIN As String = "SolicitudCompraLinea"

	
''' <summary>
''' Serializable payload passed unchanged from Copiar to whichever copy task it selects.
''' </summary>
<Serializable()> _
Public Class dataCopiaLineas
	''' <summary>
	''' Source line IDs, sent as a numeric IN-list filter on the view's line key column, so each
	''' value must convert to a number.
	''' </summary>
	Public IDLineaOrigen As List(Of Object)
	Public IDCabeceraDestino As String
	''' <summary>
	''' Count of lines already on the destination; new lines are numbered from NumLineas + 1. The
	''' request task does not read it.
	''' </summary>
	Public NumLineas As Integer
	''' <summary>
	''' Compared case-insensitively against entity and type names to choose the copy task.
	''' </summary>
	Public EntityName As String
	Public Sub New(ByVal IDLineaOrigen As List(Of Object), _
				   ByVal IDCabeceraDestino As String, _
				   ByVal NumLineas As Integer, _
				   ByVal EntityName As String)

		Me.IDLineaOrigen = IDLineaOrigen
		Me.IDCabeceraDestino = IDCabeceraDestino
		Me.NumLineas = NumLineas
		Me.EntityName = EntityName
	End Sub
End Class


''' <summary>
''' An EntityName that matches no case falls through the Select Case, and nothing is copied.
''' </summary>
<Task()> Public Shared Sub Copiar(ByVal data As dataCopiaLineas, ByVal services As ServiceProvider)

	Select Case data.EntityName
		' The request case compares against the Entity of a business object built from the
		' constant, while every other case compares against a line class's type name.
		Case BusinessHelper.CreateBusinessObject(cnENTITY_SOLICITUD_COMPRA_LIN).Entity
			ProcessServer.ExecuteTask(Of dataCopiaLineas)(AddressOf CopiarSolicitudCompraLinea, data, services)

		Case GetType(PedidoCompraLinea).Name
			ProcessServer.ExecuteTask(Of dataCopiaLineas)(AddressOf CopiarPedidoCompraLinea, data, services)

		Case GetType(AlbaranCompraLinea).Name
			ProcessServer.ExecuteTask(Of dataCopiaLineas)(AddressOf CopiarAlbaranCompraLinea, data, services)

		Case GetType(FacturaCompraLinea).Name
			ProcessServer.ExecuteTask(Of dataCopiaLineas)(AddressOf CopiarFacturaCompraLinea, data, services)

		Case GetType(PedidoVentaLinea).Name
			ProcessServer.ExecuteTask(Of dataCopiaLineas)(AddressOf CopiarPedidoVentaLinea, data, services)

		Case GetType(AlbaranVentaLinea).Name
			ProcessServer.ExecuteTask(Of dataCopiaLineas)(AddressOf CopiarAlbaranVentaLinea, data, services)

		Case GetType(FacturaVentaLinea).Name
			ProcessServer.ExecuteTask(Of dataCopiaLineas)(AddressOf CopiarFacturaVentaLinea, data, services)
	End Select

End Sub

''' <summary>
''' The destination key is passed to SelOnPrimaryKey as the raw string, and no IDOrdenLinea is
''' assigned, so source ordering columns pass through the copy loop as they are.
''' </summary>
<Task()> Public Shared Sub CopiarSolicitudCompraLinea(ByVal data As dataCopiaLineas, ByVal services As ServiceProvider)

	Dim dtLineasOrigen As DataTable = New DataEngine().Filter("vNegDatosCopiaSolicitudCompraLinea", New InListFilterItem("IDLineaSolicitud", data.IDLineaOrigen.ToArray, FilterType.Numeric))

	' When no source rows match, no destination table is loaded and nothing is saved.
	If dtLineasOrigen.Rows.Count > 0 Then
		Dim bo As BusinessHelper = BusinessHelper.CreateBusinessObject(AdminData.GetEntityInfo(cnENTITY_SOLICITUD_COMPRA_CAB))
		Dim dtDestino As DataTable = bo.SelOnPrimaryKey(data.IDCabeceraDestino)

		Dim dtLineasDestino As DataTable = BusinessHelper.CreateBusinessObject(AdminData.GetEntityInfo(cnENTITY_SOLICITUD_COMPRA_LIN)).AddNew()

		Dim drAux As DataRow
		For Each dr As DataRow In dtLineasOrigen.Rows
			drAux = dtLineasDestino.NewRow()

			' Defaults are written before the column copy, so a view column with the same name
			' overrides them.
			drAux("Estado") = 0
			drAux("FechaEstado") = Date.Today

			Dim dc As DataColumn
			' Only columns present in both tables are copied; extra view columns are ignored.
			For Each dc In dtLineasOrigen.Columns
				If dtLineasDestino.Columns.Contains(dc.ColumnName) Then
					drAux(dc.ColumnName) = dr(dc.ColumnName)
				End If
			Next

			' Keys are set after the copy so the copied source ID and parent ID are always
			' replaced by a fresh ID and the destination header.
			drAux("IDLineaSolicitud") = AdminData.GetAutoNumeric
			drAux("IDSolicitud") = data.IDCabeceraDestino

			' Rows.Add with ItemArray adds a new row built from the values, and drAux itself stays
			' detached.
			dtLineasDestino.Rows.Add(drAux.ItemArray)
		Next

		' The header table goes in first and the new lines after it; both are handed to the header
		' business object's Update.
		Dim up As New UpdatePackage
		up.Add(dtDestino)
		up.Add(dtLineasDestino)
		bo.Update(up)
	End If

End Sub

<Task()> Public Shared Sub CopiarPedidoCompraLinea(ByVal data As dataCopiaLineas, ByVal services As ServiceProvider)

	Dim dtLineasOrigen As DataTable = New DataEngine().Filter("vNegDatosCopiaPedidoCompraLinea", New InListFilterItem("IDLineaPedido", data.IDLineaOrigen.ToArray, FilterType.Numeric))

	If dtLineasOrigen.Rows.Count > 0 Then
		Dim bo As New PedidoCompraCabecera
		' CType throws if IDCabeceraDestino is not numeric. The task reads Rows(0) later, so the
		' header must exist.
		Dim dtDestino As DataTable = bo.SelOnPrimaryKey(CType(data.IDCabeceraDestino, Integer))
		Dim dtLineasDestino As DataTable = New PedidoCompraLinea().AddNew()

		Dim drAux As DataRow
		' For example, with NumLineas = 3, two copied lines get IDOrdenLinea 4 and 5.
		Dim intOrdenLinea As Integer = data.NumLineas + 1

		For Each dr As DataRow In dtLineasOrigen.Rows
			drAux = dtLineasDestino.NewRow()

			drAux("Estado") = 0
			drAux("IDOrdenLinea") = intOrdenLinea
			' Operator, management centre and delivery date come from the destination header
			' unless the view supplies same-named columns.
			drAux("IDOperario") = dtDestino.Rows(0)("IDOperario")
			drAux("IDCentroGestion") = dtDestino.Rows(0)("IDCentroGestion")
			drAux("FechaEntrega") = dtDestino.Rows(0)("FechaEntrega")

			Dim dc As DataColumn
			For Each dc In dtLineasOrigen.Columns
				If dtLineasDestino.Columns.Contains(dc.ColumnName) Then
					drAux(dc.ColumnName) = dr(dc.ColumnName)
				End If
			Next

			drAux("IDLineaPedido") = AdminData.GetAutoNumeric
			drAux("IDPedido") = data.IDCabeceraDestino

			dtLineasDestino.Rows.Add(drAux.ItemArray)

			intOrdenLinea += 1
		Next

		Dim up As New UpdatePackage
		up.Add(dtDestino)
		up.Add(dtLineasDestino)
		bo.Update(up)
	End If

End Sub

<Task()> Public Shared Sub CopiarAlbaranCompraLinea(ByVal data As dataCopiaLineas, ByVal services As ServiceProvider)

	Dim dtLineasOrigen As DataTable = New DataEngine().Filter("vNegDatosCopiaAlbaranCompraLinea", New InListFilterItem("IDLineaAlbaran", data.IDLineaOrigen.ToArray, FilterType.Numeric))

	If dtLineasOrigen.Rows.Count > 0 Then
		Dim bo As New AlbaranCompraCabecera
		Dim dtDestino As DataTable = bo.SelOnPrimaryKey(CType(data.IDCabeceraDestino, Integer))
		' The prompt-payment discount comes from the payment condition on the destination header,
		' not from the header itself, and it is read once for all lines.
		Dim DtoProntoPago As Double = New CondicionPago().GetItemRow(dtDestino.Rows(0)("IDCondicionPago"))("DtoProntoPago")
		Dim intOrdenLinea As Integer = data.NumLineas + 1
		Dim dtLineasDestino As DataTable = New AlbaranCompraLinea().AddNew()

		Dim drAux As DataRow
		For Each dr As DataRow In dtLineasOrigen.Rows
			drAux = dtLineasDestino.NewRow()

			' Copied lines start with invoicing state 0 unless the view supplies EstadoFactura.
			drAux("EstadoFactura") = 0
			drAux("IDOrdenLinea") = intOrdenLinea
			drAux("IDCondicionPago") = dtDestino.Rows(0)("IDCondicionPago")
			drAux("IDFormaPago") = dtDestino.Rows(0)("IDFormaPago")
			drAux("Dto") = dtDestino.Rows(0)("Dto")
			drAux("DtoProntoPago") = DtoProntoPago

			Dim dc As DataColumn
			For Each dc In dtLineasOrigen.Columns
				If dtLineasDestino.Columns.Contains(dc.ColumnName) Then
					drAux(dc.ColumnName) = dr(dc.ColumnName)
				End If
			Next

			drAux("IDLineaAlbaran") = AdminData.GetAutoNumeric
			drAux("IDAlbaran") = data.IDCabeceraDestino
			' After the copy, any stock state except 2 is reset to 0. For example, a source value
			' of 1 becomes 0, and 2 is kept.
			If drAux("EstadoStock") <> 2 Then
				drAux("EstadoStock") = 0
			End If

			dtLineasDestino.Rows.Add(drAux.ItemArray)

			intOrdenLinea += 1
		Next

		Dim up As New UpdatePackage
		up.Add(dtDestino)
		up.Add(dtLineasDestino)
		bo.Update(up)
	End If

End Sub

<Task()> Public Shared Sub CopiarFacturaCompraLinea(ByVal data As dataCopiaLineas, ByVal services As ServiceProvider)

	Dim dtLineasOrigen As DataTable = New DataEngine().Filter("vNegDatosCopiaFacturaCompraLinea", New InListFilterItem("IDLineaFactura", data.IDLineaOrigen.ToArray, FilterType.Numeric))

	If dtLineasOrigen.Rows.Count > 0 Then
		Dim bo As New FacturaCompraCabecera
		Dim dtDestino As DataTable = bo.SelOnPrimaryKey(CType(data.IDCabeceraDestino, Integer))
		Dim dtLineasDestino As DataTable = New FacturaCompraLinea().AddNew()

		Dim drAux As DataRow
		Dim intOrdenLinea As Integer = data.NumLineas + 1

		For Each dr As DataRow In dtLineasOrigen.Rows
			drAux = dtLineasDestino.NewRow()

			' In the invoice tasks, the header's DtoFactura becomes the line Dto.
			drAux("IDOrdenLinea") = intOrdenLinea
			drAux("IDCentroGestion") = dtDestino.Rows(0)("IDCentroGestion")
			drAux("Dto") = dtDestino.Rows(0)("DtoFactura")
			drAux("DtoProntoPago") = dtDestino.Rows(0)("DtoProntoPago")

			Dim dc As DataColumn
			For Each dc In dtLineasOrigen.Columns
				' Every view column is written by name without a Contains check, so each column of
				' the view must also exist in the line table.
				drAux(dc.ColumnName) = dr(dc.ColumnName)
			Next

			drAux("IDLineaFactura") = AdminData.GetAutoNumeric
			drAux("IDFactura") = data.IDCabeceraDestino

			dtLineasDestino.Rows.Add(drAux.ItemArray)

			intOrdenLinea += 1
		Next

		Dim up As New UpdatePackage
		up.Add(dtDestino)
		up.Add(dtLineasDestino)
		bo.Update(up)
	End If

End Sub


<Task()> Public Shared Sub CopiarPedidoVentaLinea(ByVal data As dataCopiaLineas, ByVal services As ServiceProvider)

	Dim dtLineasOrigen As DataTable = New DataEngine().Filter("vNegDatosCopiaPedidoVentaLinea", New InListFilterItem("IDLineaPedido", data.IDLineaOrigen.ToArray, FilterType.Numeric))

	If dtLineasOrigen.Rows.Count > 0 Then
		Dim bo As New PedidoVentaCabecera
		Dim dtDestino As DataTable = bo.SelOnPrimaryKey(CType(data.IDCabeceraDestino, Integer))
		Dim dtLineasDestino As DataTable = New PedidoVentaLinea().AddNew()

		Dim drAux As DataRow
		' Loaded once before the loop, from the header's payment condition.
		Dim dbPP As Double = New CondicionPago().GetItemRow(dtDestino.Rows(0)("IDCondicionPago"))("DtoProntoPago")
		Dim intOrdenLinea As Integer = data.NumLineas + 1

		For Each dr As DataRow In dtLineasOrigen.Rows
			drAux = dtLineasDestino.NewRow()

			drAux("Estado") = 0
			drAux("IDOrdenLinea") = intOrdenLinea
			' The customer order reference, centre, discounts and priority are inherited from the
			' destination order header.
			drAux("PedidoCliente") = dtDestino.Rows(0)("PedidoCliente")
			drAux("IDCentroGestion") = dtDestino.Rows(0)("IDCentroGestion")
			drAux("Dto") = dtDestino.Rows(0)("DtoPedido")
			drAux("DtoProntoPago") = dtDestino.Rows(0)("DtoProntoPago")
			drAux("Prioridad") = dtDestino.Rows(0)("Prioridad")

			Dim dc As DataColumn
			For Each dc In dtLineasOrigen.Columns
				If dtLineasDestino.Columns.Contains(dc.ColumnName) Then
					drAux(dc.ColumnName) = dr(dc.ColumnName)
				End If
			Next

			drAux("IDLineaPedido") = AdminData.GetAutoNumeric
			drAux("IDPedido") = data.IDCabeceraDestino

			dtLineasDestino.Rows.Add(drAux.ItemArray)

			intOrdenLinea += 1
		Next

		Dim up As New UpdatePackage
		up.Add(dtDestino)
		up.Add(dtLineasDestino)
		bo.Update(up)
		' The order's header takes only its own table out of the package; the new lines left in it
		' are saved by their own business object.
		Call New PedidoVentaLinea().Update(up)
	End If

End Sub

<Task()> Public Shared Sub CopiarAlbaranVentaLinea(ByVal data As dataCopiaLineas, ByVal services As ServiceProvider)

	Dim dtLineasOrigen As DataTable = New DataEngine().Filter("vNegDatosCopiaAlbaranVentaLinea", New InListFilterItem("IDLineaAlbaran", data.IDLineaOrigen.ToArray, FilterType.Numeric))

	If dtLineasOrigen.Rows.Count > 0 Then
		Dim bo As New AlbaranVentaCabecera
		Dim dtDestino As DataTable = bo.SelOnPrimaryKey(CType(data.IDCabeceraDestino, Integer))
		Dim DtoProntoPago As Double = New CondicionPago().GetItemRow(dtDestino.Rows(0)("IDCondicionPago"))("DtoProntoPago")
		Dim intOrdenLinea As Integer = data.NumLineas + 1
		Dim dtLineasDestino As DataTable = New AlbaranVentaLinea().AddNew()

		Dim drAux As DataRow
		For Each dr As DataRow In dtLineasOrigen.Rows
			drAux = dtLineasDestino.NewRow()

			' Regalo is set to False before the copy, so it only stays False when the view has no
			' Regalo column.
			drAux("Regalo") = False
			drAux("EstadoFactura") = 0
			drAux("IDOrdenLinea") = intOrdenLinea
			drAux("PedidoCliente") = dtDestino.Rows(0)("PedidoCliente")
			drAux("IDCondicionPago") = dtDestino.Rows(0)("IDCondicionPago")
			drAux("IDFormaPago") = dtDestino.Rows(0)("IDFormaPago")
			drAux("Dto") = dtDestino.Rows(0)("DtoAlbaran")
			drAux("DtoProntoPago") = DtoProntoPago
			' The invoicing address comes from the destination delivery-note header.
			drAux("IDDireccionFra") = dtDestino.Rows(0)("IDDireccionFra")

			Dim dc As DataColumn
			For Each dc In dtLineasOrigen.Columns
				If dtLineasDestino.Columns.Contains(dc.ColumnName) Then
					drAux(dc.ColumnName) = dr(dc.ColumnName)
				End If
			Next

			drAux("IDLineaAlbaran") = AdminData.GetAutoNumeric
			drAux("IDAlbaran") = data.IDCabeceraDestino

			' Same stock-state rule as the purchase delivery note: only state 2 survives the copy.
			If drAux("EstadoStock") <> 2 Then
				drAux("EstadoStock") = 0
			End If

			dtLineasDestino.Rows.Add(drAux.ItemArray)

			intOrdenLinea += 1
		Next

		Dim up As New UpdatePackage
		up.Add(dtDestino)
		up.Add(dtLineasDestino)
		bo.Update(up)
	End If

End Sub

<Task()> Public Shared Sub CopiarFacturaVentaLinea(ByVal data As dataCopiaLineas, ByVal services As ServiceProvider)

	Dim dtLineasOrigen As DataTable = New DataEngine().Filter("vNegDatosCopiaFacturaVentaLinea", New InListFilterItem("IDLineaFactura", data.IDLineaOrigen.ToArray, FilterType.Numeric))

	If dtLineasOrigen.Rows.Count > 0 Then
		Dim bo As New FacturaVentaCabecera
		Dim dtDestino As DataTable = bo.SelOnPrimaryKey(CType(data.IDCabeceraDestino, Integer))
		Dim dtLineasDestino As DataTable = New FacturaVentaLinea().AddNew()

		Dim drAux As DataRow
		Dim intOrdenLinea As Integer = data.NumLineas + 1

		For Each dr As DataRow In dtLineasOrigen.Rows
			drAux = dtLineasDestino.NewRow()

			drAux("IDOrdenLinea") = intOrdenLinea
			drAux("IDCentroGestion") = dtDestino.Rows(0)("IDCentroGestion")
			drAux("Dto") = dtDestino.Rows(0)("DtoFactura")
			drAux("DtoProntoPago") = dtDestino.Rows(0)("DtoProntoPago")
			' Regalo is False unless the view supplies the column, which the unchecked copy below
			' would then overwrite.
			drAux("Regalo") = False

			Dim dc As DataColumn
			For Each dc In dtLineasOrigen.Columns
				drAux(dc.ColumnName) = dr(dc.ColumnName)
			Next

			drAux("IDLineaFactura") = AdminData.GetAutoNumeric
			drAux("IDFactura") = data.IDCabeceraDestino

			dtLineasDestino.Rows.Add(drAux.ItemArray)

			intOrdenLinea += 1
		Next

		Dim up As New UpdatePackage
		up.Add(dtDestino)
		up.Add(dtLineasDestino)
		' The header and new invoice lines are saved together through the invoice header's Update.
		bo.Update(up)
	End If

End Sub
End Class
