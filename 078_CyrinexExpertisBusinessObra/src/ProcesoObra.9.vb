' Keeps a DocumentoObra's summary tables dtCentros, dtGastos and dtVarios in step with edits to
' their control tables dtCentroControl, dtGastoControl and dtVariosControl, and then has totals
' recomputed. Each ComprobarActualizaciones method scans the added, deleted and modified rows of
' one control table. For each row whose real amount or IDTrabajo changed, it sets
' doc.RecalcularObra. If the row has an IDTrabajo, it also runs the matching ActualizarImporteReal
' task, which moves the change onto the first matching summary row, and then
' GeneralObras.ConfigurarRecalculoImportes for the new and, when reassigned, the previous
' IDTrabajo. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Negocio.AccionesFichero
Imports Cyrinex.Expertis.Negocio.ObraEnum
Partial Public Class ProcesoObra

    ''' <summary>
    ''' Cost-centre pass: compares current and original row versions to decide what changed, pushes
    ''' amount and hours deltas into dtCentros, and queues importe recalculation per affected
    ''' IDTrabajo.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesCentroControl(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        ' DataTable.GetChanges returns Nothing when the table has no pending changes, so a table
        ' without edits skips all work here.
        If Not doc.dtCentroControl.GetChanges Is Nothing AndAlso doc.dtCentroControl.GetChanges.Rows.Count > 0 Then
            Dim blnCambios As Boolean
            ' The row-state filter returns deleted rows too, but only Added and Modified rows can
            ' set blnCambios below, so deleted rows trigger nothing in this loop.
            For Each dr As DataRow In doc.dtCentroControl.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.Deleted Or DataViewRowState.ModifiedOriginal)
                blnCambios = False
                If dr.RowState = DataRowState.Added Then
                    ' A new row matters only when it carries a nonzero real amount; a new row with
                    ' 0 or null amount is ignored.
                    blnCambios = CBool(Nz(dr("ImpRealCentroA"), 0) <> 0)
                ElseIf dr.RowState = DataRowState.Modified AndAlso (dr("ImpRealCentroA") <> Nz(dr("ImpRealCentroA", DataRowVersion.Original), 0) OrElse Nz(dr("IDTrabajo"), 0) <> Nz(dr("IDTrabajo", DataRowVersion.Original), 0)) Then
                    ' A modified row matters if its amount changed or it was moved to a different
                    ' IDTrabajo, even when the amount stayed the same.
                    blnCambios = True
                End If
                If blnCambios Then
                    ' The flag is set for every changed row, even one without IDTrabajo that gets
                    ' no per-row update below.
                    doc.RecalcularObra = True
                    'ACTUALIZAR IMPORTES
                    If Length(dr("IDTrabajo")) > 0 Then
                        ' Applies the row's delta to the dtCentros row first, so the recalculation
                        ' that follows sees updated summary values.
                        Dim dat As New ActualizarImporteReal(doc, dr, False)
                        ProcessServer.ExecuteTask(Of ActualizarImporteReal)(AddressOf ActualizarImporteRealObraCentro, dat, services)

                        ' Recalculation is requested under the control table's name here, while
                        ' ActualizarImporteRealObraCentro requests it again under dtCentros' name
                        ' for the same IDTrabajo.
                        Dim datr As New GeneralObras.DatosRecalcularImportes(doc, doc.dtCentroControl.TableName, dr("IDTrabajo"))
                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datr, services)

                        'PROBABLEMENTE HAYA QUE RECALCULAR TAMBIEN EL IMPORTE DEL TRABAJO ANTERIOR
                        If dr.RowState = DataRowState.Modified AndAlso Nz(dr("IDTrabajo"), 0) <> Nz(dr("IDTrabajo", DataRowVersion.Original), 0) Then
                            ' When a row moves, for example from IDTrabajo 7 to 9, trabajo 9 was
                            ' recalculated above and trabajo 7 is recalculated here so it no
                            ' longer counts the moved amount.
                            datr = New GeneralObras.DatosRecalcularImportes(doc, doc.dtCentroControl.TableName, Nz(dr("IDTrabajo", DataRowVersion.Original), 0))
                            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datr, services)
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Finds the summary row by IDLineaCentro when known, otherwise by IDTrabajo plus IDCentro, and
    ''' applies the difference between current and original values rather than a full total.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarImporteRealObraCentro(ByVal data As ActualizarImporteReal, ByVal services As ServiceProvider)
        Dim f As New Filter
        If Length(data.Row("IDLineaCentro")) > 0 Then
            f.Add(New NumberFilterItem("IDLineaCentro", data.Row("IDLineaCentro")))
        Else
            ' Each fallback criterion is added only if present, so a row lacking IDCentro matches
            ' on IDTrabajo alone.
            If Length(data.Row("IDTrabajo")) > 0 Then f.Add(New NumberFilterItem("IDTrabajo", data.Row("IDTrabajo")))
            If Length(data.Row("IDCentro")) > 0 Then f.Add(New StringFilterItem("IDCentro", data.Row("IDCentro")))
        End If
        Dim strF As String = f.Compose(New AdoFilterComposer)
        Dim drCent() As DataRow = data.doc.dtCentros.Select(strF)
        ' With no matching summary row nothing is changed and no recalculation is requested.
        If drCent.Length > 0 Then
            Dim dblImporteOld As Double = 0
            Dim dblHorasOld As Double = 0
            ' Original values are read only for modified or deleted rows; an added row has no
            ' original version, so its old values stay 0.
            If data.Row.RowState = DataRowState.Modified Or data.Deleted Then
                dblImporteOld = CDbl(Nz(data.Row("ImpRealCentroA", DataRowVersion.Original), 0))
                dblHorasOld = CDbl(Nz(data.Row("HorasRealCentro", DataRowVersion.Original), 0))
            End If
            If data.Deleted Then
                ' Deleted case removes the row's original contribution: summary 500 with original
                ' 120 becomes 380.
                drCent(0)("ImpRealCentroA") = Nz(drCent(0)("ImpRealCentroA"), 0) - dblImporteOld
                drCent(0)("HorasRealCentro") = Nz(drCent(0)("HorasRealCentro"), 0) - dblHorasOld
            Else
                ' Modified case adds new and removes old: summary 500, original 120, current 200
                ' gives 500 + 200 - 120 = 580; an added row with 200 gives 700.
                drCent(0)("ImpRealCentroA") = Nz(drCent(0)("ImpRealCentroA"), 0) + Nz(data.Row("ImpRealCentroA"), 0) - dblImporteOld
                drCent(0)("HorasRealCentro") = Nz(drCent(0)("HorasRealCentro"), 0) + Nz(data.Row("HorasRealCentro"), 0) - dblHorasOld
                ' Stamping the summary line id onto the control row makes later calls match by
                ' IDLineaCentro directly instead of by IDTrabajo and IDCentro.
                data.Row("IDLineaCentro") = drCent(0)("IDLineaCentro")
            End If


            ' Only the first matched summary row was updated above; the recalculation is keyed by
            ' the control row's current IDTrabajo.
            If Length(data.Row("IDTrabajo")) > 0 Then
                'ACTUALIZAR IMPORTE DE REALIZADO DEL TRABAJO
                Dim datr As New GeneralObras.DatosRecalcularImportes(data.doc, data.doc.dtCentros.TableName, data.Row("IDTrabajo"))
                ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datr, services)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Expense pass: same flow as the cost-centre pass, driven by ImpRealGastoA, with no hours
    ''' column.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesGastoControl(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        If Not doc.dtGastoControl.GetChanges Is Nothing AndAlso doc.dtGastoControl.GetChanges.Rows.Count > 0 Then
            Dim blnCambios As Boolean
            For Each dr As DataRow In doc.dtGastoControl.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.Deleted Or DataViewRowState.ModifiedOriginal)
                blnCambios = False
                If dr.RowState = DataRowState.Added Then
                    ' Only a nonzero amount makes a new expense row count.
                    blnCambios = CBool(Nz(dr("ImpRealGastoA"), 0) <> 0)
                ElseIf dr.RowState = DataRowState.Modified AndAlso (dr("ImpRealGastoA") <> Nz(dr("ImpRealGastoA", DataRowVersion.Original), 0) OrElse Nz(dr("IDTrabajo"), 0) <> Nz(dr("IDTrabajo", DataRowVersion.Original), 0)) Then
                    blnCambios = True
                End If
                If blnCambios Then
                    ' Set before the IDTrabajo check, so rows without a trabajo still mark the
                    ' obra for recalculation.
                    doc.RecalcularObra = True
                    'ACTUALIZAR IMPORTES
                    If Length(dr("IDTrabajo")) > 0 Then
                        Dim dat As New ActualizarImporteReal(doc, dr, False)
                        ProcessServer.ExecuteTask(Of ActualizarImporteReal)(AddressOf ActualizarImporteRealObraGasto, dat, services)

                        ' Runs after the dtGastos update so the recalculation reads the adjusted
                        ' summary amount.
                        Dim datr As New GeneralObras.DatosRecalcularImportes(doc, doc.dtGastoControl.TableName, dr("IDTrabajo"))
                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datr, services)

                        'PROBABLEMENTE HAYA QUE RECALCULAR TAMBIEN EL IMPORTE DEL TRABAJO ANTERIOR
                        If dr.RowState = DataRowState.Modified AndAlso Nz(dr("IDTrabajo"), 0) <> Nz(dr("IDTrabajo", DataRowVersion.Original), 0) Then
                            ' Recalculates the trabajo the row was moved away from; a null
                            ' original IDTrabajo becomes 0 through Nz.
                            datr = New GeneralObras.DatosRecalcularImportes(doc, doc.dtGastoControl.TableName, Nz(dr("IDTrabajo", DataRowVersion.Original), 0))
                            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datr, services)
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Applies an expense row's amount delta to the first dtGastos row matched by IDLineaGasto, or
    ''' by IDTrabajo and IDGasto.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarImporteRealObraGasto(ByVal data As ActualizarImporteReal, ByVal services As ServiceProvider)
        Dim f As New Filter
        If Length(data.Row("IDLineaGasto")) > 0 Then
            f.Add(New NumberFilterItem("IDLineaGasto", data.Row("IDLineaGasto")))
        Else
            If Length(data.Row("IDTrabajo")) > 0 Then f.Add(New NumberFilterItem("IDTrabajo", data.Row("IDTrabajo")))
            If Length(data.Row("IDGasto")) > 0 Then f.Add(New StringFilterItem("IDGasto", data.Row("IDGasto")))
        End If
        Dim strF As String = f.Compose(New AdoFilterComposer)
        Dim drGasts() As DataRow = data.doc.dtGastos.Select(strF)
        If drGasts.Length > 0 Then
            Dim dblImporteOld As Double = 0
            ' Original amount stays 0 for added rows, so their full current amount is added.
            If data.Row.RowState = DataRowState.Modified Or data.Deleted Then
                dblImporteOld = CDbl(Nz(data.Row("ImpRealGastoA", DataRowVersion.Original), 0))
            End If
            If data.Deleted Then
                drGasts(0)("ImpRealGastoA") = Nz(drGasts(0)("ImpRealGastoA"), 0) - dblImporteOld
            Else
                ' Example: summary 300, original 50, current 80 gives 330.
                drGasts(0)("ImpRealGastoA") = Nz(drGasts(0)("ImpRealGastoA"), 0) + Nz(data.Row("ImpRealGastoA"), 0) - dblImporteOld
                ' Links the control row to its summary line for later matching.
                data.Row("IDLineaGasto") = drGasts(0)("IDLineaGasto")
            End If

            If Length(data.Row("IDTrabajo")) > 0 Then
                'ACTUALIZAR IMPORTE DE REALIZADO DEL TRABAJO
                Dim datr As New GeneralObras.DatosRecalcularImportes(data.doc, data.doc.dtGastos.TableName, data.Row("IDTrabajo"))
                ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datr, services)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Miscellaneous pass: same flow again, driven by ImpRealVariosA and applied to dtVarios.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarActualizacionesVariosControl(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        If Not doc.dtVariosControl.GetChanges Is Nothing AndAlso doc.dtVariosControl.GetChanges.Rows.Count > 0 Then
            Dim blnCambios As Boolean
            For Each dr As DataRow In doc.dtVariosControl.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.Deleted Or DataViewRowState.ModifiedOriginal)
                blnCambios = False
                If dr.RowState = DataRowState.Added Then
                    blnCambios = CBool(Nz(dr("ImpRealVariosA"), 0) <> 0)
                ElseIf dr.RowState = DataRowState.Modified AndAlso (dr("ImpRealVariosA") <> Nz(dr("ImpRealVariosA", DataRowVersion.Original), 0) OrElse Nz(dr("IDTrabajo"), 0) <> Nz(dr("IDTrabajo", DataRowVersion.Original), 0)) Then
                    blnCambios = True
                End If
                If blnCambios Then
                    doc.RecalcularObra = True
                    'ACTUALIZAR IMPORTES
                    If Length(dr("IDTrabajo")) > 0 Then
                        Dim dat As New ActualizarImporteReal(doc, dr, False)
                        ' The delta is applied before recalculation is requested for the current
                        ' IDTrabajo.
                        ProcessServer.ExecuteTask(Of ActualizarImporteReal)(AddressOf ActualizarImporteRealObraVarios, dat, services)

                        Dim datr As New GeneralObras.DatosRecalcularImportes(doc, doc.dtVariosControl.TableName, dr("IDTrabajo"))
                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datr, services)

                        'PROBABLEMENTE HAYA QUE RECALCULAR TAMBIEN EL IMPORTE DEL TRABAJO ANTERIOR
                        If dr.RowState = DataRowState.Modified AndAlso Nz(dr("IDTrabajo"), 0) <> Nz(dr("IDTrabajo", DataRowVersion.Original), 0) Then
                            ' Recalculation for the previous trabajo runs only when a modified row
                            ' changed IDTrabajo.
                            datr = New GeneralObras.DatosRecalcularImportes(doc, doc.dtVariosControl.TableName, Nz(dr("IDTrabajo", DataRowVersion.Original), 0))
                            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datr, services)
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Applies a miscellaneous row's amount delta to the first dtVarios row matched by
    ''' IDLineaVarios, or by IDTrabajo and IDVarios.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarImporteRealObraVarios(ByVal data As ActualizarImporteReal, ByVal services As ServiceProvider)
        Dim f As New Filter
        If Length(data.Row("IDLineaVarios")) > 0 Then
            f.Add(New NumberFilterItem("IDLineaVarios", data.Row("IDLineaVarios")))
        Else
            If Length(data.Row("IDTrabajo")) > 0 Then f.Add(New NumberFilterItem("IDTrabajo", data.Row("IDTrabajo")))
            If Length(data.Row("IDVarios")) > 0 Then f.Add(New StringFilterItem("IDVarios", data.Row("IDVarios")))
        End If
        Dim strF As String = f.Compose(New AdoFilterComposer)
        Dim drVarios() As DataRow = data.doc.dtVarios.Select(strF)
        If drVarios.Length > 0 Then
            Dim dblImporteOld As Double = 0
            ' Deleted or modified rows subtract their original amount; added rows subtract
            ' nothing.
            If data.Row.RowState = DataRowState.Modified Or data.Deleted Then
                dblImporteOld = CDbl(Nz(data.Row("ImpRealVariosA", DataRowVersion.Original), 0))
            End If
            If data.Deleted Then
                ' Removing a deleted row: summary 90 with original 40 becomes 50.
                drVarios(0)("ImpRealVariosA") = Nz(drVarios(0)("ImpRealVariosA"), 0) - dblImporteOld
            Else
                drVarios(0)("ImpRealVariosA") = Nz(drVarios(0)("ImpRealVariosA"), 0) + Nz(data.Row("ImpRealVariosA"), 0) - dblImporteOld
                ' Writing IDLineaVarios back happens only for non-deleted rows.
                data.Row("IDLineaVarios") = drVarios(0)("IDLineaVarios")
            End If

            If Length(data.Row("IDTrabajo")) > 0 Then
                'ACTUALIZAR IMPORTE DE REALIZADO DEL TRABAJO
                Dim datr As New GeneralObras.DatosRecalcularImportes(data.doc, data.doc.dtVarios.TableName, data.Row("IDTrabajo"))
                ' Recomputes the trabajo's importes under dtVarios' table name after its summary
                ' changed.
                ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datr, services)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the measurement-certification check before the work-certification check, each as its
    ''' own task on the same document.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularCertificaciones(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ComprobarActualizacionesCertificacionMedicion, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ComprobarActualizacionesCertificacionTrabajo, doc, services)
    End Sub

End Class
