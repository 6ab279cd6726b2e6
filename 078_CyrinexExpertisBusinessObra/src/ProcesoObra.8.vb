' Carries pending edits in a work document's measurement, material-control and labour-control
' tables into its work lines and its planned material and labour lines, then asks
' GeneralObras.ConfigurarRecalculoImportes to recalculate amounts for each affected work. Each
' Comprobar routine reads the table's change set and walks the rows that are Added, Deleted or in
' their original Modified version, deciding per row whether a value that matters actually moved.
' Only those rows reach the Actualizar tasks, which apply the difference between current and
' original values. The routines read DataRowVersion.Original, so they only work while the tables
' still hold their changes, before AcceptChanges.
Option Compare Text

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class ProcesoObra

#Region "Métodos Relacionados con LineasVB"

#Region "Medición"

#End Region

#Region "Materiales"

#Region "BringBack"

#End Region

#End Region

#Region "Conceptos Masa"

#Region "Copiar LeadTime"

#End Region

#End Region

#Region "Mano de obra"

#Region "BringBack"

#End Region

#End Region

    ''' <summary>
    ''' Finds the works whose measured quantity changed, or whose measurement lines were removed
    ''' through IDTrabajoMedicionBorrados, queues an amount recalculation for each, and finally
    ''' recomputes their quantities in one ActualizarMedicionEnTrabajo call.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesMedicion(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        Dim dtMedicionCambiada As DataTable

        dtMedicionCambiada = doc.dtMedicion.GetChanges
        Dim bModificacionesEnMedicion As Boolean = False
        Dim bTrabajosBajados As Boolean

        ' Removed measurement works count as a change even when the measurement table itself has
        ' no pending rows, so the outer check below still lets them through.
        bTrabajosBajados = doc.IDTrabajoMedicionBorrados IsNot Nothing AndAlso doc.IDTrabajoMedicionBorrados.Count > 0
        If bTrabajosBajados Then bModificacionesEnMedicion = True

        If (dtMedicionCambiada IsNot Nothing AndAlso dtMedicionCambiada.Rows.Count > 0) OrElse bModificacionesEnMedicion Then
            Dim lstIDTrabajo As New Dictionary(Of Integer, Integer)
            ' Deleted rows match neither branch below, so they never set the flag; removed works
            ' are picked up from IDTrabajoMedicionBorrados instead.
            For Each oRow As DataRow In doc.dtMedicion.Select(Nothing, Nothing, DataViewRowState.Deleted Or DataViewRowState.Added _
                                                             Or DataViewRowState.ModifiedOriginal)
                Dim bModifiedMedicion As Boolean = False
                If oRow.RowState = DataRowState.Added Then
                    ' A new line counts only when it brings a non-zero Total, so an added line
                    ' with a null or zero Total triggers nothing.
                    If Nz(oRow("Total"), 0) <> 0 Then
                        bModifiedMedicion = True
                    End If
                ElseIf oRow.RowState = DataRowState.Modified Then
                    ' A modified line counts only if Total differs from its original value, with a
                    ' null original treated as 0; edits to other columns are ignored.
                    If oRow("Total") <> Nz(oRow("Total", DataRowVersion.Original), 0) Then
                        bModifiedMedicion = True
                    End If
                End If

                If bModifiedMedicion Then
                    ' The dictionary works as a set keyed and valued by IDTrabajo, so a work
                    ' touched by several lines is updated once later. The recalculation below
                    ' still runs once per changed line.
                    If Not lstIDTrabajo.ContainsKey(oRow("IDTrabajo")) Then
                        lstIDTrabajo.Add(oRow("IDTrabajo"), oRow("IDTrabajo"))
                    End If

                    Dim oDatosRecalcularImportes As New GeneralObras.DatosRecalcularImportes(doc, doc.dtMedicion.TableName, CInt(oRow("IDTrabajo")))
                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, oDatosRecalcularImportes, services)
                End If
            Next

            If bTrabajosBajados Then
                For Each IDTrabajo As Integer In doc.IDTrabajoMedicionBorrados.Values
                    If Not lstIDTrabajo.ContainsKey(IDTrabajo) Then
                        lstIDTrabajo.Add(IDTrabajo, IDTrabajo)
                    End If
                    Dim oDatosRecalcularImportes As New GeneralObras.DatosRecalcularImportes(doc, doc.dtMedicion.TableName, IDTrabajo)
                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, oDatosRecalcularImportes, services)
                Next
            End If

            ' Quantities are recomputed only after every recalculation has been queued, and only
            ' when at least one work was collected.
            If lstIDTrabajo.Count > 0 Then
                Dim data As New dataActualizarMedicionEnTrabajo(doc, lstIDTrabajo)
                ProcessServer.ExecuteTask(Of dataActualizarMedicionEnTrabajo)(AddressOf ActualizarMedicionEnTrabajo, data, services)

            End If
        End If

    End Sub

    ''' <summary>
    ''' For each collected work, sets QUnidad to the sum of Total over its measurement lines and
    ''' derives QPrev from it. Works that are not found in dtTrabajos are skipped.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarMedicionEnTrabajo(ByVal data As dataActualizarMedicionEnTrabajo, ByVal services As ServiceProvider)
        For Each IDTrabajo As Integer In data.IDTrabajo.Values
            Dim sFilter As String = New NumberFilterItem("IDTrabajo", IDTrabajo).Compose(New AdoFilterComposer)
            Dim aRowTrabajo As DataRow() = data.doc.dtTrabajos.Select(sFilter)

            If aRowTrabajo.Length > 0 Then
                ' Compute returns DBNull when the work has no measurement lines left, so Nz makes
                ' QUnidad 1 in that case rather than 0. For example, lines with Totals of 2 and 3
                ' give a QUnidad of 5.
                aRowTrabajo(0)("QUnidad") = Nz(data.doc.dtMedicion.Compute("SUM(Total)", sFilter), 1)

                ' Lines brought down from the forecast take their parent's QPrev as a factor. With
                ' QUnidad 5 and a parent QPrev of 4, QPrev becomes 20. Any other line, or one
                ' whose parent row is not found, keeps the factor of 1, so QPrev equals QUnidad.
                Dim multiplicador As Double = 1
                ' Si es obra y es una línea que se ha bajado desde Previsión
                If aRowTrabajo(0)("TipoLinea") = enumTipoLineaTrabajo.BajarPrevisionesADirectivo _
                    Then

                    Dim oFilter As New Filter
                    oFilter.Add(New NumberFilterItem("IDTrabajo", aRowTrabajo(0)("IDTrabajoPadre")))

                    Dim aRowTrabajoPrevis() As DataRow = data.doc.dtTrabajos.Select(oFilter.Compose(New AdoFilterComposer))

                    If aRowTrabajoPrevis.Length > 0 Then
                        multiplicador = aRowTrabajoPrevis(0)("QPrev")
                    End If
                End If
                aRowTrabajo(0)("QPrev") = aRowTrabajo(0)("QUnidad") * multiplicador
            End If
        Next
    End Sub

    ''' <summary>
    ''' Walks the pending material-control rows and, for each row whose real material amount or work
    ''' changed, flags the whole work for recalculation, pushes the change into the planned material
    ''' line and recalculates the work's amounts.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesMaterialControl(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        Dim dtMaterialControlCambiada As DataTable

        dtMaterialControlCambiada = doc.dtMaterialControl.GetChanges
        If Not dtMaterialControlCambiada Is Nothing AndAlso dtMaterialControlCambiada.Rows.Count > 0 Then

            For Each oRow As DataRow In doc.dtMaterialControl.Select(Nothing, Nothing, _
                                                                          DataViewRowState.Deleted Or _
                                                                          DataViewRowState.Added Or _
                                                                          DataViewRowState.ModifiedOriginal)
                Dim m_modifiedImporteRealMaterial As Boolean = False

                If oRow.RowState = DataRowState.Added Then
                    ' An added row matters only with a non-zero ImpRealMatA. A modified row
                    ' matters if that amount changed or if it was moved to another work. Deleted
                    ' rows fall through both branches and trigger nothing here.
                    m_modifiedImporteRealMaterial = (Nz(oRow("ImpRealMatA"), 0) <> 0)

                ElseIf oRow.RowState = DataRowState.Modified Then
                    m_modifiedImporteRealMaterial = (oRow("ImpRealMatA") <> Nz(oRow("ImpRealMatA", DataRowVersion.Original), 0) OrElse _
                        Nz(oRow("IDTrabajo"), 0) <> Nz(oRow("IDTrabajo", DataRowVersion.Original), 0))

                End If


                If m_modifiedImporteRealMaterial Then
                    doc.RecalcularObra = True
                    ' RecalcularObra is set even when the row has no work; the per-work updates
                    ' below need an IDTrabajo.
                    If Length(oRow("IDTrabajo")) > 0 Then

                        Dim oData As New ActualizarImporteReal(doc, oRow, False)
                        ProcessServer.ExecuteTask(Of ActualizarImporteReal)(AddressOf ActualizarImporteRealObraMaterial, oData, services)

                        Dim m_datosRecalcularImportes As New GeneralObras.DatosRecalcularImportes(doc, doc.dtMaterialControl.TableName, CInt(oRow("IDTrabajo")))
                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, m_datosRecalcularImportes, services)

                        ' Si se ha cambiado el trabajo hay que actualizar también el antiguo 
                        If oRow.RowState = DataRowState.Modified AndAlso _
                        Nz(oRow("IDTrabajo"), 0) <> Nz(oRow("IDTrabajo", DataRowVersion.Original), 0) Then
                            ' When the row moved between works, the old work is recalculated too,
                            ' with a null original IDTrabajo turned into 0 by Nz.
                            m_datosRecalcularImportes = New GeneralObras.DatosRecalcularImportes(doc, doc.dtMaterialControl.TableName, Nz(oRow("IDTrabajo", DataRowVersion.Original), 0))
                            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, m_datosRecalcularImportes, services)

                        End If
                    End If
                End If
            Next

        End If
    End Sub
    ''' <summary>
    ''' Adds the control row's change in ImpRealMatA and QReal to its planned material line, then
    ''' resets that line's state from its real and planned quantities. It finds the line by
    ''' IDLineaMaterial, or failing that by IDTrabajo (when present) plus IDMaterial. Only the first
    ''' matching line is updated, and nothing happens when none matches.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarImporteRealObraMaterial(ByVal data As ActualizarImporteReal, ByVal services As ServiceProvider)
        Dim aRow() As DataRow
        Dim filter As New Filter
        If Length(data.Row("IDLineaMaterial")) > 0 Then
            filter.Add(New NumberFilterItem("IDLineaMaterial", data.Row("IDLineaMaterial")))
        Else
            If Length(data.Row("IDTrabajo")) > 0 Then
                filter.Add(New NumberFilterItem("IDTrabajo", data.Row("IDTrabajo")))
            End If
            filter.Add(New StringFilterItem("IDMaterial", data.Row("IDMaterial")))

        End If
        Dim sFilter As String = filter.Compose(New AdoFilterComposer)
        aRow = data.doc.dtMateriales.Select(sFilter)

        If aRow.Length > 0 Then
            Dim ImpRealMaterialAnterior As Double = 0
            Dim QRealAnterior As Double = 0

            ' Originals are subtracted only for modified rows or when the caller marks the row as
            ' deleted. A new row therefore adds its whole value.
            If data.Row.RowState = DataRowState.Modified Or data.Deleted Then
                ImpRealMaterialAnterior = Nz(data.Row("ImpRealMatA", DataRowVersion.Original), 0)
                QRealAnterior = Nz(data.Row("QReal", DataRowVersion.Original), 0)
            End If

            If data.Deleted Then
                aRow(0)("ImpRealMatA") = Nz(aRow(0)("ImpRealMatA"), 0) - ImpRealMaterialAnterior
                aRow(0)("QReal") = Nz(aRow(0)("QReal"), 0) - QRealAnterior
            Else
                ' Current minus original gives the delta. With a line at 100 and a control row
                ' edited from 30 to 50, the line becomes 100 + 50 - 30 = 120. A null QReal on the
                ' control row counts as 0, but ImpRealMatA is used without Nz.
                aRow(0)("ImpRealMatA") = Nz(aRow(0)("ImpRealMatA"), 0) + data.Row("ImpRealMatA") - ImpRealMaterialAnterior
                aRow(0)("QReal") = Nz(aRow(0)("QReal"), 0) + Nz(data.Row("QReal"), 0) - QRealAnterior
                ' Writing the found line's key back ties the control row to it, so later edits are
                ' matched by IDLineaMaterial instead of the work and material pair.
                data.Row("IDLineaMaterial") = aRow(0)("IDLineaMaterial")
            End If

            ' With QPrev 10, a QReal of 10 or more gives Consumido, 4 gives EnProceso, and 0 or a
            ' negative value gives NoConsumido. This is the case, for example, after a deletion
            ' subtracts the whole quantity.
            If aRow(0)("QReal") >= aRow(0)("QPrev") Then
                aRow(0)("Estado") = enumomEstado.omEstadoConsumido
            ElseIf aRow(0)("QReal") < aRow(0)("QPrev") And aRow(0)("QReal") > 0 Then
                aRow(0)("Estado") = enumomEstado.omEstadoEnProceso
            Else
                aRow(0)("Estado") = enumomEstado.omEstadoNoConsumido
            End If

            ' This recalculation is on top of the one the caller queues for the material-control
            ' table, and it names the materials table instead.
            If Length(data.Row("IDTrabajo")) > 0 Then
                Dim oDatosRecalcularImportes As New GeneralObras.DatosRecalcularImportes(data.doc, data.doc.dtMateriales.TableName, CInt(data.Row("IDTrabajo")))
                ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, oDatosRecalcularImportes, services)
            End If
        End If

    End Sub

#Region "Mano de obra"

    ''' <summary>
    ''' Handles the labour-control table the same way the material-control routine does, using
    ''' ImpRealModA and ActualizarImporteRealObraMOD. It sets RecalcularObra and recalculates the
    ''' affected work, plus the previous work when the row was moved.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesMODControl(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        Dim dtModControlCambiada As DataTable

        dtModControlCambiada = doc.dtModControl.GetChanges
        If Not dtModControlCambiada Is Nothing AndAlso dtModControlCambiada.Rows.Count > 0 Then

            For Each oRow As DataRow In doc.dtModControl.Select(Nothing, Nothing, _
                                                                          DataViewRowState.Deleted Or _
                                                                          DataViewRowState.Added Or _
                                                                          DataViewRowState.ModifiedOriginal)
                Dim m_modifiedImporteRealMod As Boolean = False

                If oRow.RowState = DataRowState.Added Then
                    ' As with materials, an added row needs a non-zero amount, a modified row
                    ' needs a changed amount or work, and deleted rows are not handled here.
                    m_modifiedImporteRealMod = (Nz(oRow("ImpRealModA"), 0) <> 0)

                ElseIf oRow.RowState = DataRowState.Modified Then
                    m_modifiedImporteRealMod = (oRow("ImpRealModA") <> Nz(oRow("ImpRealModA", DataRowVersion.Original), 0) OrElse _
                    Nz(oRow("IDTrabajo"), 0) <> Nz(oRow("IDTrabajo", DataRowVersion.Original), 0))

                End If


                If m_modifiedImporteRealMod Then
                    doc.RecalcularObra = True
                    If Length(oRow("IDTrabajo")) > 0 Then

                        Dim oData As New ActualizarImporteReal(doc, oRow, False)
                        ProcessServer.ExecuteTask(Of ActualizarImporteReal)(AddressOf ActualizarImporteRealObraMOD, oData, services)

                        Dim m_datosRecalcularImportes As New GeneralObras.DatosRecalcularImportes(doc, doc.dtModControl.TableName, CInt(oRow("IDTrabajo")))
                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, m_datosRecalcularImportes, services)

                        ' A row moved to another work also triggers a recalculation of its
                        ' original work, which is 0 if that value was null.
                        If oRow.RowState = DataRowState.Modified AndAlso Nz(oRow("IDTrabajo"), 0) <> Nz(oRow("IDTrabajo", DataRowVersion.Original), 0) Then
                            m_datosRecalcularImportes = New GeneralObras.DatosRecalcularImportes(doc, doc.dtModControl.TableName, Nz(oRow("IDTrabajo", DataRowVersion.Original), 0))
                            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, m_datosRecalcularImportes, services)

                        End If
                    End If
                End If
            Next

        End If
    End Sub
    ''' <summary>
    ''' Adds the control row's change in ImpRealModA and HorasRealMod to the planned labour line. It
    ''' finds that line by IDLineaMOD, or otherwise by whichever of IDTrabajo, IDCategoria and
    ''' IDHora are filled. Unlike materials, no state is recomputed.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarImporteRealObraMOD(ByVal data As ActualizarImporteReal, ByVal services As ServiceProvider)
        Dim aRow() As DataRow
        Dim filter As New Filter
        If Length(data.Row("IDLineaMOD")) > 0 Then
            filter.Add(New NumberFilterItem("IDLineaMOD", data.Row("IDLineaMOD")))
        Else
            If Length(data.Row("IDTrabajo")) > 0 Then
                filter.Add(New NumberFilterItem("IDTrabajo", data.Row("IDTrabajo")))
            End If
            If Length(data.Row("IDCategoria")) > 0 Then
                filter.Add(New StringFilterItem("IDCategoria", data.Row("IDCategoria")))
            End If

            If Length(data.Row("IDHora")) > 0 Then
                filter.Add(New StringFilterItem("IDHora", data.Row("IDHora")))
            End If

        End If
        Dim sFilter As String = filter.Compose(New AdoFilterComposer)
        aRow = data.doc.dtMod.Select(sFilter)

        If aRow.Length > 0 Then
            Dim ImpRealModAnterior As Double = 0
            Dim HorasRealModAnterior As Double = 0

            ' Only modified rows, or rows the caller marks as deleted, subtract their original
            ' amount and hours. An added row contributes its full values.
            If data.Row.RowState = DataRowState.Modified Or data.Deleted Then
                ImpRealModAnterior = Nz(data.Row("ImpRealModA", DataRowVersion.Original), 0)
                HorasRealModAnterior = Nz(data.Row("HorasRealMod", DataRowVersion.Original), 0)
            End If

            If data.Deleted Then
                aRow(0)("ImpRealModA") = Nz(aRow(0)("ImpRealModA"), 0) - ImpRealModAnterior
                aRow(0)("HorasRealMod") = Nz(aRow(0)("HorasRealMod"), 0) - HorasRealModAnterior
            Else
                ' With a labour line at 8 hours and a control row changed from 3 to 5 hours, the
                ' line goes to 8 + 5 - 3 = 10. The control row is then linked to the line through
                ' IDLineaMOD.
                aRow(0)("ImpRealModA") = Nz(aRow(0)("ImpRealModA"), 0) + data.Row("ImpRealModA") - ImpRealModAnterior
                aRow(0)("HorasRealMod") = Nz(aRow(0)("HorasRealMod"), 0) + Nz(data.Row("HorasRealMod"), 0) - HorasRealModAnterior
                data.Row("IDLineaMOD") = aRow(0)("IDLineaMOD")
            End If

            ' Queues a recalculation for the dtMod table of the control row's current work, in
            ' addition to the one the caller runs for the control table.
            If Length(data.Row("IDTrabajo")) > 0 Then
                Dim oDatosRecalcularImportes As New GeneralObras.DatosRecalcularImportes(data.doc, data.doc.dtMod.TableName, CInt(data.Row("IDTrabajo")))
                ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, oDatosRecalcularImportes, services)
            End If
        End If

    End Sub
#End Region

#Region "Conceptos Masa"
#End Region


#End Region

End Class
