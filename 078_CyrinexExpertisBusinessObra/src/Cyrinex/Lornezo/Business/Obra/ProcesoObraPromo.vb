' Fills in keys and derived sale values on a sales document's unit, unit-type and maturity tables,
' and keeps the storerooms and garages linked to each sold unit in step with it. AsignarValores
' runs the header task and then four table tasks in a fixed order. The unit task then runs four
' steps on each added or modified unit: it stamps the sale date, updates the status and the type's
' sold count, rebuilds the buyer rows and links the storeroom and garage slots. Rows inside the
' document are edited in place. Linked units and their type counts are loaded by primary key and
' written straight to the database through BusinessHelper.UpdateTable.
Option Compare Text
Option Strict Off

Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Message
Imports Cyrinex.Expertis.Engine.Remoting

Namespace Global.Cyrinex.Expertis.Business.Obra
    Public Class ProcesoObraPromo

        ''' <summary>
        ''' The order is needed. Unit types get their IDTipoLocal before the unit pass, because
        ''' TratarEstadoLocal looks each unit's type up by IDTipoLocal in dtModeloLocal.
        ''' </summary>
        <Task()> Public Shared Sub AsignarValores(ByVal doc As DocumentoObraPromo, ByVal services As ServiceProvider)

            ProcessServer.ExecuteTask(Of DocumentoObraPromo)(AddressOf ProcesoObra.AsignarValoresObraCabecera, doc, services)
            ProcessServer.ExecuteTask(Of DocumentoObraPromo)(AddressOf AsignarValoresObraPromoTipoLocal, doc, services)
            ProcessServer.ExecuteTask(Of DocumentoObraPromo)(AddressOf AsignarValoresObraPromoTipoVencimiento, doc, services)
            ProcessServer.ExecuteTask(Of DocumentoObraPromo)(AddressOf AsignarValoresObraPromoLocal, doc, services)
            ProcessServer.ExecuteTask(Of DocumentoObraPromo)(AddressOf AsignarValoresObraPromoVencimiento, doc, services)

        End Sub

        ''' <summary>
        ''' GetChanges only serves as a test that anything changed. The rows edited come from Select
        ''' on the live table, so new keys land in doc.dtModeloLocal itself. Added rows and modified
        ''' rows are visited, while unchanged and deleted rows are skipped.
        ''' </summary>
        <Task()> Public Shared Sub AsignarValoresObraPromoTipoLocal(ByVal doc As DocumentoObraPromo, ByVal services As ServiceProvider)

            Dim dtPromoTipoLocal As DataTable
            dtPromoTipoLocal = doc.dtModeloLocal.GetChanges()
            If Not dtPromoTipoLocal Is Nothing AndAlso dtPromoTipoLocal.Rows.Count > 0 Then
                Dim dr As DataRow
                Dim drModLocal() As DataRow = doc.dtModeloLocal.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                For Each dr In drModLocal
                    ' An existing key is kept. Only a row whose IDTipoLocal has zero length gets a
                    ' new number from AdminData.GetAutoNumeric.
                    If Length(dr("IDTipoLocal")) = 0 Then
                        dr("IDTipoLocal") = AdminData.GetAutoNumeric
                    End If
                Next
            End If

        End Sub

        ''' <summary>
        ''' Follows the same pattern as the unit-type pass, giving new or modified rows of
        ''' dtVentaTiposVto an IDPromoVencimiento where it is empty.
        ''' </summary>
        <Task()> Public Shared Sub AsignarValoresObraPromoVencimiento(ByVal doc As DocumentoObraPromo, ByVal services As ServiceProvider)

            Dim dtVTiposVencimiento As DataTable
            dtVTiposVencimiento = doc.dtVentaTiposVto.GetChanges()
            If Not dtVTiposVencimiento Is Nothing AndAlso dtVTiposVencimiento.Rows.Count > 0 Then

                Dim dr As DataRow
                Dim drVenTiposVto() As DataRow = doc.dtVentaTiposVto.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)

                For Each dr In drVenTiposVto
                    If Length(dr("IDPromoVencimiento")) = 0 Then
                        dr("IDPromoVencimiento") = AdminData.GetAutoNumeric
                    End If
                Next

            End If
        End Sub

        ''' <summary>
        ''' Follows the same pattern for dtModeloTiposVto and its IDPromoTipoVencimiento key.
        ''' </summary>
        <Task()> Public Shared Sub AsignarValoresObraPromoTipoVencimiento(ByVal doc As DocumentoObraPromo, ByVal services As ServiceProvider)

            Dim dtPromoTipoVencimiento As DataTable
            dtPromoTipoVencimiento = doc.dtModeloTiposVto.GetChanges()
            If Not dtPromoTipoVencimiento Is Nothing AndAlso dtPromoTipoVencimiento.Rows.Count > 0 Then

                Dim dr As DataRow
                Dim drModeloVto() As DataRow = doc.dtModeloTiposVto.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)

                For Each dr In drModeloVto
                    If Length(dr("IDPromoTipoVencimiento")) = 0 Then
                        dr("IDPromoTipoVencimiento") = AdminData.GetAutoNumeric
                    End If
                Next

            End If
        End Sub

        <Task()> Public Shared Sub AsignarValoresObraPromoLocal(ByVal doc As DocumentoObraPromo, ByVal services As ServiceProvider)

            Dim dtVentaLocal As DataTable
            dtVentaLocal = doc.dtVentaLocal.GetChanges()
            If Not dtVentaLocal Is Nothing AndAlso dtVentaLocal.Rows.Count > 0 Then
                Dim dr As DataRow
                Dim drVentaLocal() As DataRow = doc.dtVentaLocal.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                Dim ddr As DataDocRow

                ' Each unit runs its steps in order. IDLocal is filled first because
                ' GenerarContratantes filters and creates buyer rows by it. FechaVenta is stamped
                ' before VinculacionGarajesTrasteros, so a linked unit can receive the new date.
                For Each dr In drVentaLocal
                    If Length(dr("IDLocal")) = 0 Then
                        dr("IDLocal") = AdminData.GetAutoNumeric
                    End If

                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarFechaVenta, dr, services)

                    ' The wrapper pairs the row with its document, so the later steps can reach
                    ' sibling tables such as dtModeloLocal and dtVentaClienteComprador through
                    ' data.Doc.
                    ddr = New DataDocRow(doc, dr)

                    ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf TratarEstadoLocal, ddr, services)
                    ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf GenerarContratantes, ddr, services)
                    ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf VinculacionGarajesTrasteros, ddr, services)
                Next

            End If
        End Sub

        ''' <summary>
        ''' Only acts on modified rows. Example: IDCliente changes from "C1" to "C2" and FechaVenta
        ''' is empty, so FechaVenta becomes today. If FechaVenta already holds a date, or the client
        ''' did not change, nothing is written. Added rows are never stamped here.
        ''' </summary>
        <Task()> Public Shared Sub AsignarFechaVenta(ByVal data As DataRow, ByVal services As ServiceProvider)

            If data.RowState = DataRowState.Modified Then
                If (Length(data("IDCliente")) > 0) AndAlso ((Nz(data("IDCliente"), Nothing) <> Nz(data("IDCliente", DataRowVersion.Original), Nothing)) _
                                                                    And (Length(data("FechaVenta")) = 0)) _
                Then
                    data("FechaVenta") = Date.Today
                End If
            End If

        End Sub

        ''' <summary>
        ''' Keeps the in-document QVendida of the unit's type consistent with Vendido. Example: the
        ''' type row has QVendida 3 and a unit gets a client while Vendido is False. Vendido becomes
        ''' True and QVendida becomes 4. Clearing the client later reverses both. A unit whose type
        ''' is not found in dtModeloLocal is left unchanged.
        ''' </summary>
        <Task()> Public Shared Sub TratarEstadoLocal(ByVal data As DataDocRow, ByVal services As ServiceProvider)

            If Length(data.Row("IDTipoLocal")) > 0 Then
                Dim Criterio As String
                Dim dvPromoTipoLocal As DataRow()

                Criterio = New NumberFilterItem("IDTipoLocal", data.Row("IDTipoLocal")).Compose(New AdoFilterComposer)

                'Incrementamos/decrementamos el valor de campo calculado QVendida de PromoTipoLocal en funcion del valor del campo Vendido del PromoLocal
                dvPromoTipoLocal = CType(data.Doc, DocumentoObraPromo).dtModeloLocal.Select(Criterio)
                If dvPromoTipoLocal.Length > 0 Then
                    If Length(data.Row("IDCliente")) > 0 And Not Nz(data.Row("Vendido"), False) Then
                        data.Row("Vendido") = True
                        dvPromoTipoLocal(0)("QVendida") += 1
                    ElseIf Length(data.Row("IDCliente")) = 0 And Nz(data.Row("Vendido"), False) Then
                        data.Row("Vendido") = False
                        dvPromoTipoLocal(0)("QVendida") -= 1
                    End If
                End If
            End If

            ' An empty Estado starts as Disponible, even when Vendido was just set. A blocked unit
            ' keeps its state. Any other state is recomputed from Vendido as either Vendido or
            ' Disponible.
            If Length(data.Row("Estado")) = 0 Then
                data.Row("Estado") = enumoplEstado.oplDisponible
            ElseIf Nz(data.Row("Estado"), Nothing) <> enumoplEstado.oplbloqueado Then
                data.Row("Estado") = IIf(CBool(data.Row("Vendido")), enumoplEstado.oplVendido, enumoplEstado.oplDisponible)
            End If

        End Sub

        <Task()> Public Shared Sub GenerarContratantes(ByVal data As DataDocRow, ByVal services As ServiceProvider)

            ' Runs only when the unit has a client and is new, or its client differs from the
            ' original value as text. Removing the client does not enter here, so the buyer rows
            ' stay as they are.
            If Length(data.Row("IDCliente")) > 0 AndAlso (data.Row.RowState = DataRowState.Added OrElse data.Row("IDCliente") <> data.Row("IDCliente", DataRowVersion.Original) & String.Empty) Then
                Dim criterio As String = New NumberFilterItem("IDLocal", data.Row("IDLocal")).Compose(New AdoFilterComposer)
                Dim drComprador() As DataRow
                Dim drContComp As DataRow
                Dim i As Integer
                Dim dtLocalComp As DataTable

                drComprador = CType(data.Doc, DocumentoObraPromo).dtVentaClienteComprador.Select(criterio)

                ' Every buyer row of this unit is deleted first, so the rebuild below replaces
                ' them rather than adding duplicates.
                For i = 0 To drComprador.Length - 1

                    drContComp = drComprador(i)
                    drContComp.Delete()

                Next

                If Length(data.Row("IDCliente")) > 0 Then
                    ' The buyers are read from the database for the current client, not from the
                    ' document.
                    dtLocalComp = New ObraPromoClienteComprador().Filter(New StringFilterItem("IDCliente", data.Row("IDCliente")), Nothing, Nothing)

                    If Not dtLocalComp Is Nothing AndAlso dtLocalComp.Rows.Count > 0 Then
                        Dim drLocComp() As DataRow
                        Dim Drcomp, drNewContComp As DataRow
                        Dim k As Integer

                        i = 1
                        drLocComp = dtLocalComp.Select
                        For k = 0 To drLocComp.Length - 1

                            Drcomp = drLocComp(k)
                            drNewContComp = CType(data.Doc, DocumentoObraPromo).dtVentaClienteComprador.NewRow
                            drNewContComp("IDLocalClienteComprador") = AdminData.GetAutoNumeric
                            drNewContComp("IDLocal") = data.Row("IDLocal")
                            drNewContComp("IDComprador") = Drcomp("IDComprador")
                            ' OrdenContrato numbers the copied buyers from 1 in the order they
                            ' were read. A client with two buyers yields rows with orders 1 and 2,
                            ' each with its own new IDLocalClienteComprador.
                            drNewContComp("OrdenContrato") = i
                            CType(data.Doc, DocumentoObraPromo).dtVentaClienteComprador.Rows.Add(drNewContComp)
                            i += 1
                        Next
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Handles four slots: two storerooms and two garages. A slot is processed when its ID
        ''' changed or the unit's client changed, so a client change re-links all filled slots to
        ''' the new client.
        ''' </summary>
        <Task()> Public Shared Sub VinculacionGarajesTrasteros(ByVal data As DataDocRow, ByVal services As ServiceProvider)

            Dim IDCliente As String
            IDCliente = String.Empty

            Dim IDTrastero1 As Integer = -1
            Dim IDTrastero2 As Integer = -1
            Dim IDGaraje1 As Integer = -1
            Dim IDGaraje2 As Integer = -1

            ' An added row has no original version, so the baseline stays as an empty client and
            ' -1 for each slot. Any filled slot on a new unit then counts as changed.
            If data.Row.RowState = DataRowState.Modified Then
                IDCliente = data.Row("IDCliente", DataRowVersion.Original) & String.Empty
                IDTrastero1 = CInt(Nz(data.Row("IDTrastero1", DataRowVersion.Original), -1))
                IDTrastero2 = CInt(Nz(data.Row("IDTrastero2", DataRowVersion.Original), -1))
                IDGaraje1 = CInt(Nz(data.Row("IDGaraje1", DataRowVersion.Original), -1))
                IDGaraje2 = CInt(Nz(data.Row("IDGaraje2", DataRowVersion.Original), -1))
            End If

            If (Nz(data.Row("IDTrastero1"), -1) <> IDTrastero1) Or (data.Row("IDCliente") & String.Empty <> IDCliente) Then
                Dim dtPromoLocal As ProcesoObraPromo.dataInfoVinculacionLocal
                ' When the slot is filled, that unit is linked to the current client and sale
                ' date. When the slot is now empty, the original unit ID is passed with Vincular
                ' False, which releases it. A null FechaVenta becomes the default Date, which
                ' VincularDesvinculaLocal treats as "no date".
                If Length(data.Row("IDTrastero1")) > 0 Then
                    dtPromoLocal = New ProcesoObraPromo.dataInfoVinculacionLocal(CInt(data.Row("IDTrastero1")), data.Row("IDCliente") & String.Empty, CDate(Nz(data.Row("FechaVenta"), Nothing)), True)
                Else
                    dtPromoLocal = New ProcesoObraPromo.dataInfoVinculacionLocal(IDTrastero1, data.Row("IDCliente") & String.Empty, CDate(Nz(data.Row("FechaVenta"), Nothing)))
                End If

                ProcessServer.ExecuteTask(Of dataInfoVinculacionLocal)(AddressOf VincularDesvinculaLocal, dtPromoLocal, services)
            End If

            If (Nz(data.Row("IDTrastero2"), -1) <> IDTrastero2) Or (data.Row("IDCliente") & String.Empty <> IDCliente) Then
                Dim dtPromoLocal As ProcesoObraPromo.dataInfoVinculacionLocal
                If Length(data.Row("IDTrastero2")) > 0 Then
                    dtPromoLocal = New ProcesoObraPromo.dataInfoVinculacionLocal(CInt(data.Row("IDTrastero2")), data.Row("IDCliente") & String.Empty, CDate(Nz(data.Row("FechaVenta"), Nothing)), True)
                Else
                    dtPromoLocal = New ProcesoObraPromo.dataInfoVinculacionLocal(IDTrastero2, data.Row("IDCliente") & String.Empty, CDate(Nz(data.Row("FechaVenta"), Nothing)))
                End If

                ProcessServer.ExecuteTask(Of dataInfoVinculacionLocal)(AddressOf VincularDesvinculaLocal, dtPromoLocal, services)
            End If

            If (Nz(data.Row("IDGaraje1"), -1) <> IDGaraje1) Or (data.Row("IDCliente") & String.Empty <> IDCliente) Then
                Dim dtPromoLocal As ProcesoObraPromo.dataInfoVinculacionLocal
                If Length(data.Row("IDGaraje1")) > 0 Then
                    dtPromoLocal = New ProcesoObraPromo.dataInfoVinculacionLocal(CInt(data.Row("IDGaraje1")), data.Row("IDCliente") & String.Empty, CDate(Nz(data.Row("FechaVenta"), Nothing)), True)
                Else
                    dtPromoLocal = New ProcesoObraPromo.dataInfoVinculacionLocal(IDGaraje1, data.Row("IDCliente") & String.Empty, CDate(Nz(data.Row("FechaVenta"), Nothing)))
                End If

                ProcessServer.ExecuteTask(Of dataInfoVinculacionLocal)(AddressOf VincularDesvinculaLocal, dtPromoLocal, services)
            End If

            If (Nz(data.Row("IDGaraje2"), -1) <> IDGaraje2) Or (data.Row("IDCliente") & String.Empty <> IDCliente) Then
                Dim dtPromoLocal As ProcesoObraPromo.dataInfoVinculacionLocal
                If Length(data.Row("IDGaraje2")) > 0 Then
                    dtPromoLocal = New ProcesoObraPromo.dataInfoVinculacionLocal(CInt(data.Row("IDGaraje2")), data.Row("IDCliente") & String.Empty, CDate(Nz(data.Row("FechaVenta"), Nothing)), True)
                Else
                    dtPromoLocal = New ProcesoObraPromo.dataInfoVinculacionLocal(IDGaraje2, data.Row("IDCliente") & String.Empty, CDate(Nz(data.Row("FechaVenta"), Nothing)))
                End If

                ProcessServer.ExecuteTask(Of dataInfoVinculacionLocal)(AddressOf VincularDesvinculaLocal, dtPromoLocal, services)
            End If

        End Sub

        ''' <summary>
        ''' Carries one link or release request to VincularDesvinculaLocal. Vincular defaults to
        ''' False, which means release.
        ''' </summary>
        <Serializable()> Public Class dataInfoVinculacionLocal
            Public IDLocal As Integer
            Public IDCliente As String
            Public FechaVenta As Date
            Public Vincular As Boolean
            ''' <summary>
            ''' Left unset by the constructor. VincularDesvinculaLocal fills it from the loaded unit
            ''' before calling ActualizarQVendidaLocal.
            ''' </summary>
            Friend IDTipoLocal As Integer

            Public Sub New(ByVal IDLocal As Integer, ByVal IDCliente As String, ByVal FechaVenta As Date, Optional ByVal Vincular As Boolean = False)
                Me.IDLocal = IDLocal
                Me.IDCliente = IDCliente
                Me.FechaVenta = FechaVenta
                Me.Vincular = Vincular
            End Sub
        End Class

        ''' <summary>
        ''' Loads the target unit by primary key and saves it on its own, outside the document's
        ''' tables. If no row is found for IDLocal, nothing happens.
        ''' </summary>
        <Task()> Public Shared Sub VincularDesvinculaLocal(ByVal data As dataInfoVinculacionLocal, ByVal services As ServiceProvider)

            Dim dtLocal As DataTable
            dtLocal = (New ObraPromoLocal).SelOnPrimaryKey(data.IDLocal)

            If Not dtLocal Is Nothing AndAlso dtLocal.Rows.Count > 0 Then

                If data.Vincular Then
                    dtLocal.Rows(0)("Estado") = enumoplEstado.oplVinculado
                    dtLocal.Rows(0)("IDCliente") = data.IDCliente
                    ' A default Date means no sale date was given, so the unit keeps its stored
                    ' FechaVenta.
                    If Not data.FechaVenta = Nothing Then dtLocal.Rows(0)("FechaVenta") = data.FechaVenta
                Else
                    ' A release always resets the unit to Disponible and clears its client and
                    ' sale date.
                    dtLocal.Rows(0)("Estado") = enumoplEstado.oplDisponible
                    dtLocal.Rows(0)("IDCliente") = DBNull.Value
                    dtLocal.Rows(0)("FechaVenta") = DBNull.Value
                End If

                dtLocal.Rows(0)("Vendido") = data.Vincular

                ' A call moves the type's QVendida by one in the database only when Vendido
                ' on the unit actually changes.
                If Length(dtLocal.Rows(0)("IDTipoLocal")) > 0 AndAlso CBool(Nz(dtLocal.Rows(0)("Vendido", DataRowVersion.Original), False)) <> data.Vincular Then
                    data.IDTipoLocal = dtLocal.Rows(0)("IDTipoLocal")
                    ProcessServer.ExecuteTask(Of dataInfoVinculacionLocal)(AddressOf ActualizarQVendidaLocal, data, services)
                End If

                ' The type's count has already been saved by this point. The unit row is written
                ' afterwards.
                BusinessHelper.UpdateTable(dtLocal)
            End If
        End Sub

        ''' <summary>
        ''' Adjusts QVendida on the database row of the type, not on the document's dtModeloLocal.
        ''' Example: if QVendida is 5 and Vincular is False, 4 is saved. A missing type row is
        ''' ignored.
        ''' </summary>
        <Task()> Public Shared Sub ActualizarQVendidaLocal(ByVal data As dataInfoVinculacionLocal, ByVal services As ServiceProvider)

            Dim dtTipoLocal As DataTable
            dtTipoLocal = New ObraPromoTipoLocal().SelOnPrimaryKey(data.IDTipoLocal)

            If Not dtTipoLocal Is Nothing AndAlso dtTipoLocal.Rows.Count > 0 Then
                If data.Vincular Then
                    dtTipoLocal.Rows(0)("QVendida") = dtTipoLocal.Rows(0)("QVendida") + 1
                Else
                    dtTipoLocal.Rows(0)("QVendida") = dtTipoLocal.Rows(0)("QVendida") - 1
                End If

                BusinessHelper.UpdateTable(dtTipoLocal)
            End If

        End Sub

    End Class

End Namespace
