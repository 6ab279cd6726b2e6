' Copies material lines from one site job to another. The caller puts a filtered view of the
' source lines and a view of return rows into a dataCopiarMaterialesTraspaso.
' CopiarMaterialesTraspaso matches each return row to its source line by IDLineaMaterial, builds
' new ObraMaterial rows for the target IDObra and IDTrabajo, and saves them all with one Update.
' Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Business.BusinessEnum 
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.CRM


Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL


#End Region

Public Class TraspasoMaquina

#Region " Data para Traspaso a sí misma "
	''' <summary>
	''' Serializable holder for a transfer's outbound and return dates and times, the destination
	''' site, and an optional deposit amount and date.
	''' </summary>
	<Serializable()> Class dataTraspasoMaquina
		Public dtObraMaterial As DataTable
		Public dtRetornos As DataTable
		Public FechaRetorno As DateTime
		Public HoraRetorno As String
		Public FechaSalida As DateTime
		Public HoraSalida As String
		Public IDObraDestino As Integer
		Public Fianza As Nullable(Of Double)
		Public FechaFianza As Nullable(Of DateTime)

	End Class
	''' <summary>
	''' dvOM's RowFilter when passed in is the base filter that each return row's match is added to.
	''' Each dvRetornos row must have IDLineaMaterial, CantidadMarca1 and Lote columns.
	''' </summary>
	Class dataCopiarMaterialesTraspaso

		Public IDObra As Integer
		Public IDTrabajo As Integer
		Public dvOM As DataView
		Public dvRetornos As DataView
		Public FechaSalida As Date

		Sub New(ByVal IDObra As Integer, ByVal IDTrabajo As Integer, ByVal dvOM As DataView, ByVal dvRetornos As DataView, ByVal FechaSalida As Date)
			Me.IDObra = IDObra
			Me.IDTrabajo = IDTrabajo
			Me.dvOM = dvOM
			Me.dvRetornos = dvRetornos
			Me.FechaSalida = FechaSalida
		End Sub
	End Class
#End Region

	<Task()> Public Shared Function CopiarMaterialesTraspaso(ByVal data As dataCopiarMaterialesTraspaso, ByVal services As ServiceProvider) As DataTable
		Dim osb As New ObraMaterial
		Dim dt As DataTable
		Dim drAux As DataRow
		Dim drRowAux As DataRowView
		Dim drMatRet As DataRowView

		' AddNew returns an empty table with the ObraMaterial schema. It is returned empty when
		' there are no returns.
		dt = osb.AddNew
		If (Not data.dvRetornos Is Nothing AndAlso data.dvRetornos.Count > 0) Then


			' The base filter is kept so that each pass replaces only the IDLineaMaterial
			' condition instead of piling conditions up.
			Dim sfiltro As String = data.dvOM.RowFilter
			For Each drRowAux In data.dvRetornos

				data.dvOM.RowFilter = sfiltro & " AND IDLineaMaterial=" & drRowAux("IDLineaMaterial")

				If data.dvOM.Count > 0 Then
					For Each drMatRet In data.dvOM
						drAux = dt.NewRow

						' Each copied line gets a new identifier.
						drAux("IDLineaMaterial") = AdminData.GetAutoNumeric
						drAux("IDObra") = data.IDObra
						drAux("IDTrabajo") = data.IDTrabajo

						drAux("IDMaterial") = drMatRet("IDMaterial")
						drAux("DescMaterial") = drMatRet("DescMaterial")
						drAux("IDMaterialOrigen") = drMatRet("IDMaterial")

						drAux("CContable") = drMatRet("CContable")
						drAux("CCVenta") = drMatRet("CCVenta")
						drAux("CCCompra") = drMatRet("CCCompra")

						drAux("IDAlmacen") = drMatRet("IDAlmacen") 


						' Both quantities come from the return row, not from the source line. The
						' invoiced and returned quantities start at zero.
						drAux("QPrev") = drRowAux("CantidadMarca1")
						drAux("QFacturada") = 0
						drAux("QUnidad") = drRowAux("CantidadMarca1")
						drAux("FechaEntrega") = data.FechaSalida

						drAux("PrecioPrevMatA") = drMatRet("PrecioPrevMatA")
						drAux("UDValoracion") = drMatRet("UDValoracion")
						drAux("Dto1") = drMatRet("Dto1")
						drAux("Dto2") = drMatRet("Dto2")
						drAux("Dto3") = drMatRet("Dto3")
						drAux("ImpPrevMatA") = drMatRet("ImpPrevMatA")
						drAux("ImpPrevMatVentaA") = drMatRet("ImpPrevMatVentaA")
						drAux("ImpFactMatA") = drMatRet("ImpFactMatA")

						drAux("Facturable") = drMatRet("Facturable")
						drAux("TipoFacturacion") = drMatRet("TipoFacturacion")
						drAux("QRetornada") = 0
						drAux("Expedible") = drMatRet("Expedible")

						drAux("IdUDventa") = drMatRet("IDUDventa")
						drAux("IDUdCompra") = drMatRet("IDUdCompra")
						drAux("IDUDInterna") = drMatRet("IDUDInterna")

						' Every copied line is marked as a deposit.
						drAux("Deposito") = True

						drAux("TipoFactAlquiler") = drMatRet("TipoFactAlquiler")
						drAux("Lote") = drRowAux("Lote")
						drAux("SeguimientoTarifa") = drMatRet("SeguimientoTarifa")
						' This links the new line to the source line's IDLineaMaterial.
						drAux("IDLineaMaterialOrigen") = drMatRet("IDLineaMaterial")

						dt.Rows.Add(drAux)

					Next
				End If
			Next
			' All the built rows are saved in one call after both loops finish.
			osb.Update(dt)
		End If
		Return dt
	End Function


End Class
